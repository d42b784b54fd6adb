''' <summary>Projects (.termst): save, save as, open, templates and the menu's new projects.</summary>
Public Class ProjectTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder, named with a fresh GUID, so projects saved by
    ''' different tests never share a path.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(WorkFolder, "projects-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub NewProjectSaveAsksNameAndStartWindowOpensIt()
        Dim project = IO.Path.Combine(folder, "tube.termst")
        ' This answer goes to the dialog that EKRFileSave shows for a project with no name yet.
        ' The later enqueue answers the start window's open dialog.
        FileAnswers.Enqueue(project)
        Run(Sub()
                OpenNew("Button3")
                Nagrev.ComboBox1.SelectedIndex = 2
                Nagrev.TextBox9.Text = "120.0"
                Nagrev.EKRFileSave.PerformClick()
                Assert.Equal(UCase("ПРОГРАММА TERMST - [" & project & "]"), Nagrev.Text)
            End Sub)
        ' Forms are closed between saving and opening. The second Run therefore checks only what
        ' is read back from the file: kind 2, profile 2, TextBox9 and the fields that profile
        ' shows.
        CloseAll()

        FileAnswers.Enqueue(project)
        Run(Sub()
                StartForm.Show()
                StartForm.Button4.PerformClick()
                Assert.Equal(UCase("ПРОГРАММА TERMST - [" & project & "]"), Nagrev.Text)
                Assert.Equal(2, Nagrev.ToolStripComboBox1.SelectedIndex)
                Assert.Equal(2, Nagrev.ComboBox1.SelectedIndex)
                Assert.Equal("120.0", Nagrev.TextBox9.Text)
                Assert.True(Nagrev.TextBox9.Visible)
                Assert.False(Nagrev.TextBox12.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub SavedAsProjectSavesAgainToThePathInTheTitle()
        Dim project = IO.Path.Combine(folder, "copper.termst")
        FileAnswers.Enqueue(project)
        Run(Sub()
                OpenNew("Button1")
                Nagrev.Combo4.SelectedIndex = 2
                Nagrev.EKRFileSaveAs.PerformClick()
                Assert.Equal(UCase("ПРОГРАММА TERMST - [" & project & "]"), Nagrev.Text)
                ' No name is asked now: the title's (upper-cased) path is written.
                Nagrev.TextBox19.Text = "2.5"
                Nagrev.SaveToolStripButton.PerformClick()
            End Sub)
        ' Element 20 of the saved lines holds TextBox19. Element 1 reads 3 for alloy index 2, so
        ' the toolbar save wrote to the path taken from the title.
        Assert.Equal("2.5", IO.File.ReadAllLines(project)(20))
        Assert.Equal(3, Val(IO.File.ReadAllLines(project)(1)))
        CloseAll()

        FileAnswers.Enqueue(project)
        Run(Sub()
                OpenNew("Button5")
                ' Opening from a Button5 project must restore kind 0, and alloy 2 with its
                ' resistivity loaded and its box locked, not just the raw lines.
                Nagrev.OpenToolStripButton.PerformClick()
                Assert.Equal(0, Nagrev.ToolStripComboBox1.SelectedIndex)
                Assert.Equal(2, Nagrev.Combo4.SelectedIndex)
                Assert.Equal("0.0000000178", Nagrev.Text1.Text)
                Assert.False(Nagrev.Text1.Enabled)
                Assert.Equal("2.5", Nagrev.TextBox19.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShortProjectFileDoesNotStopLaterOpens()
        Dim template = IO.File.ReadAllLines(ProgramFile("TERMST_Resource/IshDan/NewPr2.termst"))
        template(20) = "7.0"
        Dim good = IO.Path.Combine(folder, "good.termst"), broken = IO.Path.Combine(folder, "short.termst")
        IO.File.WriteAllLines(good, template)
        ' The good file is the NewPr2 template with element 20 set to 7.0; the short file keeps
        ' only its first ten lines. The short one is queued first, so the second open must still
        ' load kind 1 and 7.0.
        IO.File.WriteAllLines(broken, template.Take(10))
        FileAnswers.Enqueue(broken)
        FileAnswers.Enqueue(good)
        Run(Sub()
                OpenNew("Button1")
                Nagrev.OpenToolStripButton.PerformClick()
                Nagrev.OpenToolStripButton.PerformClick()
                Assert.Equal(1, Nagrev.ToolStripComboBox1.SelectedIndex)
                Assert.Equal("7.0", Nagrev.TextBox19.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveThatCannotWriteIsReported()
        Dim gone = IO.Path.Combine(folder, "gone")
        IO.Directory.CreateDirectory(gone)
        FileAnswers.Enqueue(IO.Path.Combine(gone, "p.termst"))
        Run(Sub()
                OpenNew("Button1")
                Nagrev.EKRFileSaveAs.PerformClick()
                ' The folder is deleted after save-as, so the toolbar save and the menu save both
                ' fail. Each failure shows one message, hence the count of two, and the title
                ' keeps the saved-as path.
                IO.Directory.Delete(gone, True)
                Nagrev.SaveToolStripButton.PerformClick()
                Nagrev.EKRFileSave.PerformClick()
                Assert.Equal(UCase("ПРОГРАММА TERMST - [" & gone & "/p.termst]"), Nagrev.Text)
            End Sub)
        Assert.Equal(2, Messages.Count)
    End Sub

    <Fact>
    Public Sub CancelledOpenLoadsNothing()
        ' An empty answer presses the dialog's cancel button. The title must stay on the new
        ' project, and TextBox6 must keep 40.0.
        FileAnswers.Enqueue("")
        Run(Sub()
                OpenNew("Button2")
                Nagrev.TextBox6.Text = "40.0"
                Nagrev.EKRFileOpen.PerformClick()
                Assert.Equal("ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]", Nagrev.Text)
                Assert.Equal("40.0", Nagrev.TextBox6.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsTemplateChangesTheNewProjectOfThatKind()
        Dim template = ProgramFile("TERMST_Resource/IshDan/NewPr4.termst")
        ' ToolStripButton1 writes the current inputs over the NewPr4 template, so the next Button5
        ' project opens with 4.0. The template's text is put back in Finally whether or not the
        ' assertion passes.
        Dim original = IO.File.ReadAllText(template)
        Try
            Run(Sub()
                    OpenNew("Button5")
                    Nagrev.TextBox19.Text = "4.0"
                    Nagrev.ToolStripButton1.PerformClick()
                End Sub)
            CloseAll()
            Run(Sub()
                    OpenNew("Button5")
                    Assert.Equal("4.0", Nagrev.TextBox19.Text)
                End Sub)
        Finally
            IO.File.WriteAllText(template, original)
        End Try
    End Sub

    <Fact>
    Public Sub MenuOpensNewProjectOfEachKind()
        Dim items = {"РасчетТемпературыШиныПриКЗToolStripMenuItem", "РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem",
                     "РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem", "РасчетИнтегралаДжоуляToolStripMenuItem"}
        Dim project = IO.Path.Combine(folder, "other.termst")
        ' Save-as first gives the project a name, so each menu item is seen to return the title to
        ' a new project instead of keeping that name.
        FileAnswers.Enqueue(project)
        Run(Sub()
                OpenNew("Button2")
                Nagrev.EKRFileSaveAs.PerformClick()
                For kind = 0 To 3
                    Nagrev.TextBox19.Text = "9.0"
                    ' The menu items are found by name through reflection, public or not, and
                    ' clicked in kind order 0 to 3. TextBox19 is set to 9.0 before each click, so
                    ' its return to "1.0" shows the kind's template was loaded.
                    CType(Nagrev.GetType().GetProperty(items(kind), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(Nagrev), ToolStripMenuItem).PerformClick()
                    Assert.Equal("ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]", Nagrev.Text)
                    Assert.Equal(kind, Nagrev.ToolStripComboBox1.SelectedIndex)
                    Assert.Equal("1.0", Nagrev.TextBox19.Text)
                    ' The demo settings apply: the allowed-current kind takes the demo alloy.
                    Assert.Equal(If(kind = 2, 13, 0), Nagrev.Combo4.SelectedIndex)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub MenuNewProjectWithoutItsTemplateKeepsTheInputs()
        ' With NewPr3 moved away, the menu item still resets the title, but TextBox19 keeps 9.0
        ' because no template is read.
        WithoutFile("TERMST_Resource/IshDan/NewPr3.termst",
                    Sub() Run(Sub()
                                  OpenNew("Button1")
                                  Nagrev.TextBox19.Text = "9.0"
                                  Nagrev.РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem.PerformClick()
                                  Assert.Equal("ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]", Nagrev.Text)
                                  Assert.Equal("9.0", Nagrev.TextBox19.Text)
                              End Sub))
    End Sub
End Class
