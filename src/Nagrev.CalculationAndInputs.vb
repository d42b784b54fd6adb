' Runs one calculation from the form. Command2 copies the mode and unit selections and every input
' field into shared globals, then calls CFFN. It reads six result lines back from c:\nall.txt,
' scales them into the result boxes, and shows only the boxes that belong to the selected mode.
' Command1 hides the result area again, and Command2 calls it when the result file cannot be read.
' Validating handlers turn each numeric field into a period decimal and put in defaults where a
' value must be positive, while TextChanged handlers hide the toolbar drop-down until the next
' run. OpenFileProc fills the same controls from a project file, in the order Command2 copies
' them.
Partial Class Nagrev
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gets its result in a fixed order. First comes the external call and DemoMode, then the copy
    ''' of all selections and fields into the il and vl globals, then CFFN, then the read of
    ''' c:\nall.txt. Last, the is1 branches decide which result boxes appear. is1 is the 1-based
    ''' position chosen in ToolStripComboBox1.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click 'ОК
        ' On Error Resume Next covers the whole handler. A missing file, a short file or a bad
        ' conversion never stops it. Each later statement runs with whatever values are already
        ' there; a result file that cannot be read is reported and the results are hidden, so
        ' text from an earlier run is not shown as this run's.
        On Error Resume Next
        Dim resultName As String
        Dim power As Short = 0
        Dim kodd, ValCapt, nlamp, nlamb, ipr As Object
        Dim rettt As Short
        kodd = 0
        ValCapt = 0
        nlamp = 0
        nlamb = 0
        ipr = 0
        rettt = 0
        kodd = power
        rettt = NOVEXSTL32("QU7&UCB", kodd, ValCapt, nlamp, nlamb, ipr)

        If Err.Number <> 0 Then
        End If

        If ValCapt <> 0 Then
        End If
        Call DemoMode()

        ' Each combo index is shifted to 1-based, which is the numbering OpenFileProc stores. With
        ' no selection SelectedIndex is -1 and the global gets 0. In that case none of the is1
        ' branches below runs, and the result fields keep whatever visibility they had before.
        is1 = ToolStripComboBox1.SelectedIndex + 1
        il1 = Combo4.SelectedIndex + 1
        il2 = ComboBox1.SelectedIndex + 1
        il3 = ComboBox2.SelectedIndex + 1
        il4 = ComboBox3.SelectedIndex + 1

        ' Text that OpenFileProc put into a box never passed through a Validating handler unless
        ' focus later left that box. Such text reaches these globals exactly as stored in the
        ' project file, commas included.
        vl511 = Text1.Text
        vl512 = Text2.Text
        vl513 = TextBox2.Text
        vl514 = TextBox1.Text
        vl515 = TextBox3.Text
        vl516 = TextBox5.Text
        vl517 = TextBox4.Text
        vl31 = TextBox12.Text
        vl32 = TextBox11.Text
        vl33 = TextBox10.Text
        vl34 = TextBox9.Text
        vl35 = TextBox8.Text
        vl36 = TextBox7.Text
        vl37 = TextBox6.Text
        vl38 = TextBox13.Text
        vl61 = TextBox19.Text
        vl62 = TextBox18.Text
        vl63 = TextBox17.Text
        vl64 = TextBox16.Text
        vl65 = TextBox15.Text
        vl66 = TextBox14.Text
        vl67 = TextBox20.Text

        ' CFFN is called only after every il and vl global has been refreshed, so anything it
        ' takes from them belongs to this run and not an earlier one.
        Call CFFN()
        ' The results group and toolbar items are shown before the file is read. If anything below
        ' fails, the error branch calls Command1_Click, which hides them again.
        GB_res.Visible = True
        Command1.Visible = True
        ToolStripDropDownButton1.Visible = True
        ToolStripSeparator5.Visible = True
        GB_res.Visible = True
        Command1.Visible = True
        ' The result file is expected in the root of C: after CFFN. If it is absent, CFFN runs
        ' once more with no further retry. A second miss makes every read below fail.
        resultName = Dir("c:\nall.txt")
        If resultName = "" Then
            Err.Clear()
            Call CFFN()
        End If
        ' File number 1 is hard-coded. It must not already be open anywhere else when this runs,
        ' or the open fails and none of the reads below replace the old results.
        FileOpen(1, "c:\nall.txt", OpenMode.Input)
        ' The six lines are read in a fixed order. The first is divided by 1,000,000, so 2500000
        ' shows as 2.5, and the third by 1000, so 1500 shows as 1.5. The second, fourth and sixth
        ' are shown as Val returns them.
        wstr = LineInput(1)
        Text3.Text = Val(wstr) / 1000000.0#
        wstr = LineInput(1)
        Text4.Text = Val(wstr)
        wstr = LineInput(1)
        Text5.Text = Val(wstr) / 1000
        wstr = LineInput(1)
        Text6.Text = Val(wstr)
        wstr = LineInput(1)
        ' deltaT is not displayed. In mode 1 only its sign is used, to choose between Label1 and
        ' Label22.
        deltaT = Val(wstr)
        wstr = LineInput(1)
        TextBox22.Text = Val(wstr)
        FileClose(1)
        ' Deleting the file after reading means the Dir check on the next run cannot find a stale
        ' result. Without it, that check would skip the CFFN retry and the old numbers would be
        ' shown again.
        Kill("c:\nall.txt")
        ' Err here holds any error not yet cleared, including a failed open, a LineInput past the
        ' end of a short file, or the Kill. Command1_Click is called with the same sender and e to
        ' hide the partly filled results before leaving.
        If Err.Number <> 0 Then MsgBox(ErrorToString(), MsgBoxStyle.Exclamation, My.Application.Info.Title) : Call Command1_Click(sender, e) : Exit Sub

        ' Mode 1 shows Text3, Text6, TextBox22 and TextBox21 with their labels. Text4 and Text5
        ' stay hidden.
        If is1 = 1 Then
            Label41.Visible = True
            Text3.Visible = True
            Label42.Visible = False
            Text4.Visible = False
            Label45.Visible = False
            Text5.Visible = False
            Label46.Visible = True
            Text6.Visible = True
            Label5.Visible = True
            TextBox22.Visible = True
            Label2.Visible = True
            TextBox21.Visible = True
            ' When deltaT is exactly 0, neither line fires, so Label1 and Label22 keep whatever
            ' visibility they had from an earlier run.
            If Val(deltaT) > 0.0# Then Label1.Visible = False : Label22.Visible = True
            If Val(deltaT) < 0.0# Then Label1.Visible = True : Label22.Visible = False
        End If

        ' Mode 2 shows only the first two results, Text3 and Text4, and hides the deltaT labels.
        If is1 = 2 Then
            Label41.Visible = True
            Text3.Visible = True
            Label42.Visible = True
            Text4.Visible = True
            Label45.Visible = False
            Text5.Visible = False
            Label46.Visible = False
            Text6.Visible = False
            Label5.Visible = False
            TextBox22.Visible = False
            Label2.Visible = False
            TextBox21.Visible = False
            Label1.Visible = False
            Label22.Visible = False
        End If

        ' Mode 3 shows only Text5, the third result divided by 1000, together with TextBox21.
        If is1 = 3 Then
            Label41.Visible = False
            Text3.Visible = False
            Label42.Visible = False
            Text4.Visible = False
            Label45.Visible = True
            Text5.Visible = True
            Label46.Visible = False
            Text6.Visible = False
            Label5.Visible = False
            TextBox22.Visible = False
            Label2.Visible = True
            TextBox21.Visible = True
            Label1.Visible = False
            Label22.Visible = False
        End If

        ' Mode 4 shows only Text3, the first result divided by 1,000,000.
        If is1 = 4 Then
            Label41.Visible = True
            Text3.Visible = True
            Label42.Visible = False
            Text4.Visible = False
            Label45.Visible = False
            Text5.Visible = False
            Label46.Visible = False
            Text6.Visible = False
            Label5.Visible = False
            TextBox22.Visible = False
            Label2.Visible = False
            TextBox21.Visible = False
            Label1.Visible = False
            Label22.Visible = False
        End If
        ' This runs in every mode, even when TextBox21 is hidden. Index 3 is the fourth unit
        ' entry, stored as il2 = 4. That entry copies the TextBox7 text unchanged, and any other
        ' unit calls Sechenie instead.
        If ComboBox1.SelectedIndex = 3 Then 'вариант если ед. измерения сечения - мм2
            TextBox21.Text = TextBox7.Text
        Else
            Call Sechenie()
        End If

    End Sub

    ''' <summary>
    ''' Hides the results group, the toolbar drop-down and separator, and each result label and box
    ''' that the mode branches in Command2 switch on. Their text is left in place, so a later
    ''' successful run simply overwrites it.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click 'Отмена
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
        GB_res.Visible = False
        Command1.Visible = False
        Label41.Visible = False
        Text3.Visible = False
        Label42.Visible = False
        Text4.Visible = False
        Label45.Visible = False
        Text5.Visible = False
        Label46.Visible = False
        Text6.Visible = False
        Label5.Visible = False
        TextBox22.Visible = False
        Label2.Visible = False
        TextBox21.Visible = False
        Label1.Visible = False
        Label22.Visible = False
    End Sub


    ''' <summary>
    ''' The file name follows the 1-based mode, so mode 3 writes NewPr3.termst, the same file the
    ''' menu item below loads through OpenFileProc. With no mode selected the index is -1 and
    ''' nothing is saved.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If ToolStripComboBox1.SelectedIndex + 1 = 1 Then SaveFileProc(My.Application.Info.DirectoryPath + "\TERMST_Resource\IshDan\NewPr1.termst")
        If ToolStripComboBox1.SelectedIndex + 1 = 2 Then SaveFileProc(My.Application.Info.DirectoryPath + "\TERMST_Resource\IshDan\NewPr2.termst")
        If ToolStripComboBox1.SelectedIndex + 1 = 3 Then SaveFileProc(My.Application.Info.DirectoryPath + "\TERMST_Resource\IshDan\NewPr3.termst")
        If ToolStripComboBox1.SelectedIndex + 1 = 4 Then SaveFileProc(My.Application.Info.DirectoryPath + "\TERMST_Resource\IshDan\NewPr4.termst")
    End Sub


    ''' <summary>
    ''' Every Validating handler below appends ".0" when the text has no period. Val only takes "."
    ''' as the decimal point, so "5" becomes "5.0". A comma is first turned into a period, so "2,5"
    ''' becomes "2.5". An empty box becomes ".0", Val gives 0, and the positive-value check then
    ''' puts in the default.
    ''' </summary>
    Private Sub Textbox19_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox19.Validating
        ' Cancel is read and written back unchanged, so a bad entry never holds focus. It is
        ' replaced by a default after the message instead.
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox19.Text = Replace(TextBox19.Text, ",", ".")
        If InStr(TextBox19.Text, ".") = 0 Then TextBox19.Text = TextBox19.Text + ".0"
        ' For example, "-2" becomes "-2.0", Val gives -2, and the box is reset to "3.0" after the
        ' warning.
        If Val(TextBox19.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Продолжительность КЗ меньше или равна 0") : TextBox19.Text = "3.0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox18_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox18.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox18.Text = Replace(TextBox18.Text, ",", ".")
        If InStr(TextBox18.Text, ".") = 0 Then TextBox18.Text = TextBox18.Text + ".0"
        If Val(TextBox18.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Ток КЗ меньше или равен 0") : TextBox18.Text = "10.0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox17_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox17.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox17.Text = Replace(TextBox17.Text, ",", ".")
        If InStr(TextBox17.Text, ".") = 0 Then TextBox17.Text = TextBox17.Text + ".0"
        If Val(TextBox17.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Постоянная времени затухания апериод. сост.тока КЗ меньше или равна 0") : TextBox17.Text = "0.05"
        eventArgs.Cancel = Cancel
    End Sub


    ''' <summary>
    ''' There is no positive-value check here, so 0 or a negative number is kept as typed, only with
    ''' ".0" added. TextBox2, 6, 1, 3, 5 and 4 below behave the same way.
    ''' </summary>
    Private Sub Textbox13_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox13.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox13.Text = Replace(TextBox13.Text, ",", ".")
        ' Only the presence of a period is tested, so "1.2.3" is left as it is, and Val later
        ' reads it as 1.2.
        If InStr(TextBox13.Text, ".") = 0 Then TextBox13.Text = TextBox13.Text + ".0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox2_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox2.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox2.Text = Replace(TextBox2.Text, ",", ".")
        ' A typed "7" is stored as "7.0". Rewriting the Text raises TextChanged, which hides the
        ' toolbar drop-down.
        If InStr(TextBox2.Text, ".") = 0 Then TextBox2.Text = TextBox2.Text + ".0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox6_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox6.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox6.Text = Replace(TextBox6.Text, ",", ".")
        If InStr(TextBox6.Text, ".") = 0 Then TextBox6.Text = TextBox6.Text + ".0"
        eventArgs.Cancel = Cancel
    End Sub

    Private Sub Textbox1_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox1.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        ' A comma used as a thousands separator is also turned into a period, so "1,500" becomes
        ' "1.500", and Val reads it as 1.5.
        TextBox1.Text = Replace(TextBox1.Text, ",", ".")
        If InStr(TextBox1.Text, ".") = 0 Then TextBox1.Text = TextBox1.Text + ".0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox3_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox3.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox3.Text = Replace(TextBox3.Text, ",", ".")
        If InStr(TextBox3.Text, ".") = 0 Then TextBox3.Text = TextBox3.Text + ".0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox5_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox5.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox5.Text = Replace(TextBox5.Text, ",", ".")
        If InStr(TextBox5.Text, ".") = 0 Then TextBox5.Text = TextBox5.Text + ".0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox4_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox4.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox4.Text = Replace(TextBox4.Text, ",", ".")
        If InStr(TextBox4.Text, ".") = 0 Then TextBox4.Text = TextBox4.Text + ".0"
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Each checked field has its own default. This one resets to 100.0, TextBox11 to 10.0,
    ''' TextBox8 to 5.0 and TextBox7 to 1000.0.
    ''' </summary>
    Private Sub Textbox12_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox12.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox12.Text = Replace(TextBox12.Text, ",", ".")
        If InStr(TextBox12.Text, ".") = 0 Then TextBox12.Text = TextBox12.Text + ".0"
        If Val(TextBox12.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Ширина шины меньше или равна 0") : TextBox12.Text = "100.0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox11_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox11.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox11.Text = Replace(TextBox11.Text, ",", ".")
        If InStr(TextBox11.Text, ".") = 0 Then TextBox11.Text = TextBox11.Text + ".0"
        If Val(TextBox11.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Толщина шины меньше или равна 0") : TextBox11.Text = "10.0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox10_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox10.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox10.Text = Replace(TextBox10.Text, ",", ".")
        If InStr(TextBox10.Text, ".") = 0 Then TextBox10.Text = TextBox10.Text + ".0"
        If Val(TextBox10.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Внешний диаметр шины меньше или равен 0") : TextBox10.Text = "100.0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox9_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox9.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox9.Text = Replace(TextBox9.Text, ",", ".")
        If InStr(TextBox9.Text, ".") = 0 Then TextBox9.Text = TextBox9.Text + ".0"
        If Val(TextBox9.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Высота стенки шины меньше или равна 0") : TextBox9.Text = "100.0"
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub Textbox8_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox8.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox8.Text = Replace(TextBox8.Text, ",", ".")
        If InStr(TextBox8.Text, ".") = 0 Then TextBox8.Text = TextBox8.Text + ".0"
        If Val(TextBox8.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Толщина стенки шины меньше или равна 0") : TextBox8.Text = "5.0"
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Command2 copies this box into TextBox21 when the fourth unit entry is chosen. Once the box
    ''' has been validated, the copied value is always positive.
    ''' </summary>
    Private Sub Textbox7_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TextBox7.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        prov = 0
        TextBox7.Text = Replace(TextBox7.Text, ",", ".")
        If InStr(TextBox7.Text, ".") = 0 Then TextBox7.Text = TextBox7.Text + ".0"
        If Val(TextBox7.Text) <= 0 Then MsgBox("ВНИМАНИЕ ОШИБКА!!! Площадь поперечного сечения шины меньше или равна 0") : TextBox7.Text = "1000.0"
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Every edit, and also each rewrite by a Validating handler or by OpenFileProc, hides
    ''' ToolStripDropDownButton1 and its separator. They appear again only when Command2 runs.
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    ''' <summary>
    ''' Loads the NewPr3 template into the form, so the mode and fields come from that file's first
    ''' line and following lines. Only after that are ViborRasShemi and DemoMode called, so they see
    ''' the loaded selections.
    ''' </summary>
    Private Sub РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem.Click
        Me.Text = UCase("Программа TERMST - [Новый проект]")
        Call OpenFileProc(My.Application.Info.DirectoryPath + "\TERMST_Resource\IshDan\NewPr3.termst")
        Call ViborRasShemi()
        Call DemoMode()
    End Sub

    ''' <summary>
    ''' Same sequence as the item above, but it loads NewPr4.termst. That is the file
    ''' ToolStripButton1 writes when mode 4 is selected.
    ''' </summary>
    Private Sub РасчетИнтегралаДжоуляToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles РасчетИнтегралаДжоуляToolStripMenuItem.Click
        Me.Text = UCase("Программа TERMST - [Новый проект]")
        Call OpenFileProc(My.Application.Info.DirectoryPath + "\TERMST_Resource\IshDan\NewPr4.termst")
        Call ViborRasShemi()
        Call DemoMode()
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        ToolStripDropDownButton1.Visible = False
        ToolStripSeparator5.Visible = False
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Shell starts notepad and returns at once; the handler does not wait for it.
        Shell("notepad " + My.Application.Info.DirectoryPath + "\TERMST_Resource\Помощь.txt", AppWinStyle.NormalFocus)
    End Sub
End Class

''' <summary>
''' Nagrev in this module refers to the form's default instance, so the loaded values go to that
''' instance's controls.
''' </summary>
Module OpenFile
    ''' <summary>
    ''' The file must contain 27 lines. The first five are 1-based combo indices and the next 22 are
    ''' field texts, in the same order Command2 copies the fields into the vl globals. A shorter
    ''' file makes LineInput fail past its end. Errors are passed over, so file number 4 is always
    ''' closed again, and Err tells the caller that the load failed.
    ''' </summary>
    Public Sub OpenFileProc(ByVal FileName)
        Dim datach As String
        On Error Resume Next
        ' If the open fails, every read is skipped and the form keeps its current values. Nothing
        ' was opened, so jumping past FileClose leaves no file number in use.
        FileOpen(4, FileName, OpenMode.Input)
        If Err.Number <> 0 Then
            GoTo Prov
        End If
        datach = LineInput(4)
        ' is1 takes the stored number even if the SelectedIndex assignment below fails. The global
        ' and the combo can therefore disagree after loading a bad file.
        is1 = Val(datach)
        ' A stored 0 gives index -1, which clears the selection. A number past the last item makes
        ' the assignment fail, and the selection stays.
        Nagrev.ToolStripComboBox1.SelectedIndex = Val(datach) - 1
        datach = LineInput(4)
        ' The il globals are set the same way from lines two to five, each before its combo is
        ' moved.
        il1 = Val(datach)
        Nagrev.Combo4.SelectedIndex = Val(datach) - 1
        datach = LineInput(4)
        il2 = Val(datach)
        Nagrev.ComboBox1.SelectedIndex = Val(datach) - 1
        datach = LineInput(4)
        il3 = Val(datach)
        Nagrev.ComboBox2.SelectedIndex = Val(datach) - 1
        datach = LineInput(4)
        il4 = Val(datach)
        Nagrev.ComboBox3.SelectedIndex = Val(datach) - 1
        datach = LineInput(4)
        ' Field texts are assigned as stored, without running the Validating handlers. A stored
        ' "5" stays "5" until that box loses focus.
        Nagrev.Text1.Text = datach
        datach = LineInput(4)
        Nagrev.Text2.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox2.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox1.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox3.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox5.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox4.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox12.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox11.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox10.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox9.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox8.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox7.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox6.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox13.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox19.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox18.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox17.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox16.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox15.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox14.Text = datach
        datach = LineInput(4)
        Nagrev.TextBox20.Text = datach
        ' Under Resume Next this line is reached even when a read ran past the end of the file, so
        ' file number 4 is freed for the next load.
        FileClose(4)
' The jump target is reached directly only when FileOpen fails. In every other case control falls
' through after FileClose.
Prov:
    End Sub
End Module
