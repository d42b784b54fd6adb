''' <summary>
''' Checks the start window. The application's non-public OnCreateMainForm, reached by reflection,
''' must make StartForm the main form, with its title, five buttons, picture and icon. Exit from the
''' main window must dispose both windows. Each of the four new-project buttons must hide the start
''' window and open a new project whose kind index matches the button's position.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub ApplicationOpensStartWindowAsMainForm()
        Run(Sub()
                Dim app As New WindowsApplication1.My.MyApplication()
                Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                GetType(WindowsApplication1.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
                Dim main = GetType(WindowsApplication1.My.MyApplication).GetProperty("MainForm", flags).GetValue(app)
                Assert.Same(StartForm, main)
                Assert.Equal("EKRAN_EDS - [Стартовая страница]", StartForm.Text)
                Assert.Equal(5, StartForm.Controls.OfType(Of Button)().Count())
                Assert.NotNull(StartForm.PictureBox1.BackgroundImage)
                Assert.NotNull(StartForm.Icon)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesMainAndStartWindows()
        Run(Sub()
                OpenNew("Button1")
                Dim start = StartForm
                Dim main = Nagrev
                main.EKRclose.PerformClick()
                Assert.True(main.IsDisposed)
                Assert.True(start.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub EachStartButtonOpensItsKindAsNewProject()
        ' Button4 is left out because it opens a saved project through a file dialog instead of
        ' starting a new one.
        Dim buttons = {"Button1", "Button2", "Button3", "Button5"}
        For kind = 0 To 3
            Run(Sub()
                    OpenNew(buttons(kind))
                    Assert.False(StartForm.Visible)
                    Assert.True(Nagrev.Visible)
                    Assert.Equal("ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]", Nagrev.Text)
                    Assert.Equal(kind, Nagrev.ToolStripComboBox1.SelectedIndex)
                End Sub)
            CloseAll()
        Next
    End Sub
End Class
