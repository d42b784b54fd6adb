''' <summary>The reports after a calculation, and the help text, through the program's own handlers.</summary>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly folder As String = IO.Path.Combine(WorkFolder, "reports-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly notepadArgs As String

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
        ' A recorder in front of PATH notes what the program hands to notepad.
        notepadArgs = IO.Path.Combine(folder, "notepad.args")
        Dim recorder = IO.Path.Combine(folder, "notepad")
        ' The recorder is a shell script named notepad that writes its arguments to notepad.args.
        ' It is made executable and its folder put first on PATH, so a call to notepad reaches it
        ' before any other program of that name.
        IO.File.WriteAllText(recorder, "#!/bin/sh" & vbLf & "printf '%s' ""$*"" > """ & notepadArgs & """" & vbLf)
        Shell("chmod +x " & recorder, AppWinStyle.Hide, True)
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
        ' The folder is taken off PATH again, so later tests do not reach the recorder.
        Environment.SetEnvironmentVariable("PATH", Environment.GetEnvironmentVariable("PATH").Replace(folder & ":", ""))
    End Sub

    Private Function ShownInNotepad() As String
        ' The recorder may finish after the click returns, so the file is polled up to 50 times at
        ' 100 ms, about five seconds, before Nothing is returned. Backslashes become slashes so
        ' the path compares with those built here.
        For i = 1 To 50
            If IO.File.Exists(notepadArgs) Then Return IO.File.ReadAllText(notepadArgs).Replace("\", "/")
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub TextReportOfCrossSectionIsShownInNotepad()
        Dim report = IO.Path.Combine(folder, "section.txt")
        CalculationTests.Calculate("Button2")
        FileAnswers.Enqueue(report)
        Run(Sub() Nagrev.ВNotePadToolStripMenuItem.PerformClick())
        Dim lines = IO.File.ReadAllLines(report)
        Assert.Contains("ВИД РАСЧЕТА: Расчет термически стойкого сечения шины", lines)
        ' The cross-section report must list the area as 506.58, the value the calculation test
        ' expects, and must leave out the bus temperature line.
        Assert.Contains(lines, Function(l) l.StartsWith("Площадь термически стойкого сечения шины....") AndAlso l.Contains(" 506.58"))
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("Температура шины при КЗ"))
        Assert.Equal(report, ShownInNotepad())
    End Sub

    <Fact>
    Public Sub ReportAndProjectUnderOneName()
        Dim report = IO.Path.Combine(folder, "both.txt")
        CalculationTests.Calculate("Button1")
        FileAnswers.Enqueue(report)
        Run(Sub()
                Nagrev.СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem.PerformClick()
                ' The project takes the report's name with .termst in place of .txt. The file has
                ' 27 lines, with Text1's resistivity at element 5.
                Assert.Equal(UCase("ПРОГРАММА TERMST - [" & folder & "/both.termst]"), Nagrev.Text)
            End Sub)
        Assert.Contains("Температура шины не превышает допустимого значения", IO.File.ReadAllLines(report))
        Dim project = IO.File.ReadAllLines(IO.Path.Combine(folder, "both.termst"))
        Assert.Equal(27, project.Length)
        Assert.Equal("0.0000000571", project(5))
        Assert.Equal(report, ShownInNotepad())
    End Sub

    <Fact>
    Public Sub WordReportRunsMacrosOfKindProfileAndVerdict()
        Dim document = IO.Path.Combine(folder, "report.doc")
        CalculationTests.Calculate("Button3", Sub() Nagrev.ComboBox1.SelectedIndex = 1)
        FileAnswers.Enqueue(document)
        Run(Sub() Nagrev.ВMicrosoftWordToolStripMenuItem.PerformClick())
        ' Kind Button3 with profile index 1 must run exactly these six macros in this order. Each
        ' Run adds the macro's name to the document, which is saved under the chosen name.
        Assert.Equal({"макрос1", "макрос_Заголовок", "макрос_Система2", "макрос_Сплав", "макрос_ТрубаКруг", "Макрос_РезультатыТок"},
                     IO.File.ReadAllLines(document))
        ' The temporary data file and picture under "c:" must be gone once the Word report is
        ' done.
        Assert.False(IO.File.Exists(IO.Path.Combine(WorkFolder, "c:", "PromWordTemp.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(WorkFolder, "c:", "эдс2.jpg")))
    End Sub

    <Fact>
    Public Sub WordReportThatCannotWriteItsDataIsReported()
        Dim data = IO.Path.Combine(WorkFolder, "c:", "PromWordTemp.txt")
        CalculationTests.Calculate("Button1")
        ' A folder with the data file's name makes writing that file fail, and the report must
        ' then show exactly one message. The folder is removed in Finally.
        IO.Directory.CreateDirectory(data)
        Try
            Run(Sub() Nagrev.ВMicrosoftWordToolStripMenuItem.PerformClick())
        Finally
            IO.Directory.Delete(data)
        End Try
        Assert.Single(Messages)
    End Sub

    <Fact>
    Public Sub HelpShowsHelpTextInNotepad()
        Run(Sub()
                OpenNew("Button1")
                Nagrev.HelpToolStripButton.PerformClick()
            End Sub)
        Dim shown = ShownInNotepad()
        ' The name is looked up as a case-sensitive file system does.
        Assert.Contains(IO.Path.GetFileName(shown), IO.Directory.GetFiles(IO.Path.GetDirectoryName(shown)).Select(Function(f) IO.Path.GetFileName(f)))
        Assert.EndsWith("/TERMST_Resource/Помощь.txt", shown)
    End Sub
End Class
