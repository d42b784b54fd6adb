Imports System.Reflection

''' <summary>
''' Runs the program's forms on one thread with a message loop, as the program does, in a
''' working folder that holds "c:" (drive C), and answers the modal message boxes and file
''' dialogs that the program shows.
''' </summary>
Friend Module Ui
    ''' <summary>Texts of the message boxes answered so far.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Names to give the next file dialogs, in order; an empty name cancels.</summary>
    Public ReadOnly FileAnswers As New Queue(Of String)
    Private work As String
    Private pump As Form

    ''' <summary>The working folder, whose "c:" stands for drive C.</summary>
    Public ReadOnly Property WorkFolder As String
        Get
            If pump Is Nothing Then Start()
            Return work
        End Get
    End Property

    Private Sub Start()
        work = IO.Path.Combine(IO.Path.GetTempPath(), "termst-tests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(work, "c:"))
        Environment.CurrentDirectory = work
        Dim ready As New Threading.ManualResetEvent(False)
        Dim t As New Threading.Thread(
            Sub()
                pump = New Form()
                Dim h = pump.Handle
                Dim answerer As New Timer() With {.Interval = 50}
                AddHandler answerer.Tick, AddressOf AnswerDialogs
                answerer.Start()
                ready.Set()
                Application.Run()
            End Sub)
        t.IsBackground = True
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs action on the forms' thread and hands back its exception.</summary>
    Public Sub Run(ByVal action As Action)
        If pump Is Nothing Then Start()
        Dim failure As Exception = Nothing
        pump.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Closes every form of the program, so that the next test starts anew.</summary>
    Public Sub CloseAll()
        Run(Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If f IsNot pump Then f.Close()
                Next
            End Sub)
        Messages.Clear()
        FileAnswers.Clear()
    End Sub

    Private Function Field(ByVal owner As Object, ByVal type As Type, ByVal name As String) As Object
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Messages.Add(Field(f, f.GetType(), "msgbox_text"))
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" AndAlso f.Visible AndAlso FileAnswers.Count > 0 Then
                Dim dialog = Field(f, f.GetType(), "owner")
                Dim answer = FileAnswers.Dequeue()
                If answer = "" Then
                    CType(Field(dialog, GetType(FileDialog), "cancelButton"), Button).PerformClick()
                Else
                    CType(Field(dialog, GetType(FileDialog), "fileNameComboBox"), ComboBox).Text = answer
                    CType(Field(dialog, GetType(FileDialog), "openSaveButton"), Button).PerformClick()
                End If
            End If
        Next
    End Sub

    ''' <summary>A file of the program's folder, by its path below that folder.</summary>
    Public Function ProgramFile(ByVal relativePath As String) As String
        Return IO.Path.Combine(IO.Path.GetDirectoryName(GetType(WindowsApplication1.StartForm).Assembly.Location), relativePath)
    End Function

    ''' <summary>Runs action while a file of the program's folder (a path below it) is moved away.</summary>
    Public Sub WithoutFile(ByVal relativePath As String, ByVal action As Action)
        Dim file = ProgramFile(relativePath)
        IO.File.Move(file, file & ".away")
        Try
            action()
        Finally
            IO.File.Move(file & ".away", file)
        End Try
    End Sub

    ''' <summary>Shows the start window and presses one of its new-calculation buttons.</summary>
    Public Sub OpenNew(ByVal startButton As String)
        StartForm.Show()
        CType(StartForm.Controls(startButton), Button).PerformClick()
    End Sub

    Public ReadOnly Property StartForm As WindowsApplication1.StartForm
        Get
            Return WindowsApplication1.My.MyProject.Forms.StartForm
        End Get
    End Property

    Public ReadOnly Property Nagrev As WindowsApplication1.Nagrev
        Get
            Return WindowsApplication1.My.MyProject.Forms.Nagrev
        End Get
    End Property
End Module
