' Drives the main calculation form: the mode chosen in ToolStripComboBox1 and the cross-section
' shape chosen in ComboBox1 decide which input fields ViborRasShemi shows, and DemoMode then locks
' or fills inputs for that mode. On load the form fills the selector lists, reads alloy names into
' Combo4, sets default material values, loads the start project through OpenFile.OpenFileProc and
' sets the title. The window title also holds the project's file path: Save reads the path back
' out of it, and the new-project title makes Save ask for a name instead. Load, Open and the
' new-project menu items each call OpenFileProc, then ViborRasShemi, then DemoMode, so the layout
' and locks follow the loaded mode. The validating handlers on Text1 and Text2 replace
' out-of-range values with the nearest limit rather than holding focus.
Partial Friend Class Nagrev
	Inherits System.Windows.Forms.Form

    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The first item is the manual-entry choice; Form1_Load adds one more item for each line of
    ''' the alloy file after it.
    ''' </summary>
    Public WithEvents Combo4 As System.Windows.Forms.ComboBox
    Public WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' The open and save dialogs share one file name and filter; each file handler copies the
    ''' chosen name from one dialog to the other.
    ''' </summary>
    Friend WithEvents CMDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CMDialog1Save As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Item order 0 to 3 is fixed by the Add calls in Form1_Load, and ViborRasShemi and DemoMode
    ''' branch on these indexes.
    ''' </summary>
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents Label45 As System.Windows.Forms.Label
    Public WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Command1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TextBox4 As System.Windows.Forms.TextBox
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox
    Public WithEvents TextBox3 As System.Windows.Forms.TextBox
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox

	'Выводит-убирает компоненты для того или иного выводимого изображения
	'расчетной схемы одиночной полосы.
	Private Sub ViborRasShemi()

		' Each of the four mode blocks sets the same 22 controls, so the result does not depend on
		' what was visible before; the shape blocks below then narrow the dimension fields.
		If ToolStripComboBox1.SelectedIndex = 0 Then
			GroupBox2.Visible = True
			GroupBox1.Visible = True
			ComboBox1.Visible = True
			Label36.Visible = True
			Label34.Visible = True
			TextBox12.Visible = True
			Label35.Visible = True
			TextBox11.Visible = True
			Label31.Visible = True
			TextBox10.Visible = True
            Label32.Visible = True
            TextBox9.Visible = True
            Label17.Visible = True
            TextBox8.Visible = True
            Label16.Visible = True
            TextBox7.Visible = True
            Label15.Visible = True
            TextBox6.Visible = True
            Label18.Visible = True
            TextBox13.Visible = True
            Label28.Visible = True
            TextBox18.Visible = True
        End If

		If ToolStripComboBox1.SelectedIndex = 1 Then
			GroupBox2.Visible = True
			GroupBox1.Visible = True
			ComboBox1.Visible = False
			Label36.Visible = False
			Label34.Visible = False
			TextBox12.Visible = False
			Label35.Visible = False
			TextBox11.Visible = False
			Label31.Visible = False
			TextBox10.Visible = False
            Label32.Visible = False
            TextBox9.Visible = False
            Label17.Visible = False
            TextBox8.Visible = False
            Label16.Visible = False
            TextBox7.Visible = False
            Label15.Visible = True
            TextBox6.Visible = True
            Label18.Visible = True
            TextBox13.Visible = True
            Label28.Visible = True
            TextBox18.Visible = True
        End If

		If ToolStripComboBox1.SelectedIndex = 2 Then
			GroupBox2.Visible = True
			GroupBox1.Visible = True
			ComboBox1.Visible = True
			Label36.Visible = True
			Label34.Visible = True
			TextBox12.Visible = True
			Label35.Visible = True
			TextBox11.Visible = True
			Label31.Visible = True
			TextBox10.Visible = True
            Label32.Visible = True
            TextBox9.Visible = True
            Label17.Visible = True
            TextBox8.Visible = True
            Label16.Visible = True
            TextBox7.Visible = True
            Label15.Visible = True
            TextBox6.Visible = True
            Label18.Visible = True
            TextBox13.Visible = True
            Label28.Visible = False
            TextBox18.Visible = False
        End If

		If ToolStripComboBox1.SelectedIndex = 3 Then
			GroupBox2.Visible = False
			GroupBox1.Visible = False
			ComboBox1.Visible = True
			Label36.Visible = True
			Label34.Visible = False
			TextBox12.Visible = False
			Label35.Visible = False
			TextBox11.Visible = False
			Label31.Visible = False
			TextBox10.Visible = False
            Label32.Visible = False
            TextBox9.Visible = False
            Label17.Visible = False
            TextBox8.Visible = False
            Label16.Visible = False
            TextBox7.Visible = False
            Label15.Visible = True
            TextBox6.Visible = True
            Label18.Visible = True
            TextBox13.Visible = True
            Label28.Visible = True
            TextBox18.Visible = True
        End If

		' The shape blocks run in every mode, so in modes 0, 2 and 3 only the chosen shape's
		' dimension fields stay visible: shape 0 shows TextBox12 and TextBox11, shape 1 TextBox10
		' and TextBox8, shape 2 TextBox9 and TextBox8, shape 3 only TextBox7.
		If ComboBox1.SelectedIndex = 0 Then
			Label34.Visible = True
			TextBox12.Visible = True
			Label35.Visible = True
			TextBox11.Visible = True
			Label31.Visible = False
			TextBox10.Visible = False
            Label32.Visible = False
            TextBox9.Visible = False
            Label17.Visible = False
            TextBox8.Visible = False
            Label16.Visible = False
            TextBox7.Visible = False
        End If

		If ComboBox1.SelectedIndex = 1 Then
			Label34.Visible = False
			TextBox12.Visible = False
			Label35.Visible = False
			TextBox11.Visible = False
			Label31.Visible = True
			TextBox10.Visible = True
            Label32.Visible = False
            TextBox9.Visible = False
            Label17.Visible = True
            TextBox8.Visible = True
            Label16.Visible = False
            TextBox7.Visible = False
        End If

		If ComboBox1.SelectedIndex = 2 Then
			Label34.Visible = False
			TextBox12.Visible = False
			Label35.Visible = False
			TextBox11.Visible = False
			Label31.Visible = False
			TextBox10.Visible = False
            Label32.Visible = True
            TextBox9.Visible = True
            Label17.Visible = True
            TextBox8.Visible = True
            Label16.Visible = False
            TextBox7.Visible = False
        End If

		If ComboBox1.SelectedIndex = 3 Then
			Label34.Visible = False
			TextBox12.Visible = False
			Label35.Visible = False
			TextBox11.Visible = False
			Label31.Visible = False
			TextBox10.Visible = False
            Label32.Visible = False
            TextBox9.Visible = False
            Label17.Visible = False
            TextBox8.Visible = False
            Label16.Visible = True
            TextBox7.Visible = True
        End If

		' The mode 1 block is repeated because the shape blocks above run regardless of mode and
		' would show dimension fields again; this pass hides them, so mode 1 shows none of them.
		If ToolStripComboBox1.SelectedIndex = 1 Then
			GroupBox2.Visible = True
			GroupBox1.Visible = True
			ComboBox1.Visible = False
			Label36.Visible = False
			Label34.Visible = False
			TextBox12.Visible = False
			Label35.Visible = False
			TextBox11.Visible = False
			Label31.Visible = False
			TextBox10.Visible = False
            Label32.Visible = False
            TextBox9.Visible = False
            Label17.Visible = False
            TextBox8.Visible = False
            Label16.Visible = False
            TextBox7.Visible = False
            Label15.Visible = True
            TextBox6.Visible = True
            Label18.Visible = True
            TextBox13.Visible = True
            Label28.Visible = True
            TextBox18.Visible = True
        End If

	End Sub

	''' <summary>
	''' Puts the cross-section area in TextBox21 from the dimensions of the shape chosen in
	''' ComboBox1, then rewrites TextBox7 with a dot as the decimal separator. Shape 3 computes no
	''' area and leaves TextBox21 as it was.
	''' </summary>
	Private Sub Sechenie()
		If ComboBox1.SelectedIndex = 0 Then
			' The area is the product of the two side values, so 10 and 100 give 1000. Val stops
			' at the first character it cannot read, so "10,5" counts as 10.
			TextBox21.Text = Val(TextBox12.Text) * Val(TextBox11.Text)
		End If

		If ComboBox1.SelectedIndex = 1 Then
			D = TextBox10.Text
			' The inner diameter is the outer one minus two wall thicknesses. With D = 100 and a
			' wall of 10, DM = 80 and the area is 3.1416 * (10000 - 6400) / 4 = 2827.44.
			DM = Val(D) - Val(TextBox8.Text) * 2
			TextBox21.Text = (3.1416 * (Val(D) ^ 2 - Val(DM) ^ 2)) / 4
		End If

		If ComboBox1.SelectedIndex = 2 Then
			H = TextBox9.Text
			T = TextBox8.Text
			' Two full sides plus two sides shortened by both walls. With H = 100 and T = 10: 2000
			' + 2 * 80 * 10 = 3600, the same as 100² - 80².
			TextBox21.Text = 2 * Val(H) * Val(T) + 2 * (Val(H) - 2 * Val(T)) * Val(T)
		End If

		' The comma position is taken before ".0" is appended. The append only happens when there
		' is no comma, so nomz still matches the text that the comma branch rewrites.
		nomz = InStr(TextBox7.Text, ",")

		If InStr(TextBox7.Text, ",") = 0 And InStr(TextBox7.Text, ".") = 0 Then
			TextBox7.Text = TextBox7.Text & ".0"
		End If

		If Not InStr(TextBox7.Text, ",") = 0 Then
			' poz works out to nomz - 1, the count of characters before the comma. For "1,5", nomz
			' = 2 and poz = 1, giving "1" & "." & "5" = "1.5".
			poz = Len(TextBox7.Text) - (Len(TextBox7.Text) - nomz + 1)
			TextBox7.Text = Strings.Left(TextBox7.Text, poz) & "." & Mid(TextBox7.Text, Val(nomz) + 1)
		End If
	End Sub

	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		StartForm.Visible = False

		Me.Text = "ПРОГРАММА TERMST - [СТАРТОВАЯ СТРАНИЦА]"

		ToolStripComboBox1.Items.Add("Расчет температуры шины при КЗ")
		ToolStripComboBox1.Items.Add("Расчет термически стойкого сечения шины")
		ToolStripComboBox1.Items.Add("Расчет допустимого тока термической стойкости")
		ToolStripComboBox1.Items.Add("Расчет интеграла Джоуля")

		ToolStripComboBox1.SelectedIndex = 0

		ComboBox1.Items.Add("Прямоугольный")
		ComboBox1.Items.Add("Труба круглая")
		ComboBox1.Items.Add("Труба квадратная")
		ComboBox1.Items.Add("Произвольный")

		ComboBox1.SelectedIndex = 0

		ComboBox2.Items.Add("Система")
		ComboBox2.Items.Add("Система-генератор (СК)")
		ComboBox2.Items.Add("Система-двигатель")

		ComboBox2.SelectedIndex = 0

		ComboBox3.Items.Add("Турбогенератор (кроме ТВВ-800)")
		ComboBox3.Items.Add("Турбогенератор ТВВ-800")
		ComboBox3.Items.Add("Гидрогенератор")
		ComboBox3.Items.Add("Синхронный компенсатор (кроме КСВ-100)")
		ComboBox3.Items.Add("синхронный компенсатор КСВ-100")

		ComboBox3.SelectedIndex = 0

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

		Combo4.Items.Add("Ввести параметры")
		
		' com4 counts only the lines read from the alloy file; the manual-entry item at index 0 is
		' not included.
		com4 = 0
		
		' If the alloy file cannot be opened, Load returns here. The default values, the start
		' project, the title and DemoMode are then all skipped, and Combo4 holds only the
		' manual-entry item with nothing selected.
		On Error Resume Next
		FileOpen(1, My.Application.Info.DirectoryPath & "\TERMST_Resource\Alloy\AlloyB.txt", OpenMode.Input) 'загсчитывание данных из файла
		If Not Err.Number = 0 Then Return
		On Error GoTo 0
		Do While Not EOF(1)
			Combo4.Items.Add(LineInput(1))
			com4 += 1
		Loop
		FileClose(1)
		
		' Index 0 is the manual-entry item, so no alloy is preselected.
		Combo4.SelectedIndex = 0
        
        Text1.Text = "0.0000000571"
        Text2.Text = "20.0"

        TextBox2.Text = "0.004"
        TextBox1.Text = "880.0"
        TextBox3.Text = "20.0"
        TextBox5.Text = "0.00051"
        TextBox4.Text = "2770.0"

        ' ViborRasShemi runs after the load, so the layout follows whichever mode and shape are
        ' selected once the project has been read.
        OpenFile.OpenFileProc(StartName)
        Call ViborRasShemi()
        ' A project that could not be loaded is reported and not named in the title, so Save does
        ' not write over it.
        If Err.Number <> 0 Then
            MsgBox(ErrorToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
        Else
            Me.Text = UCase("ПРОГРАММА TERMST - [" & StartName & "]")
        End If
        ' Each of the four template projects gets the new-project title, so a later Save opens a
        ' dialog instead of writing over the template.
        If StartName = My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr1.termst" Then Me.Text = UCase("ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]")
        If StartName = My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr2.termst" Then Me.Text = UCase("ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]")
        If StartName = My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr3.termst" Then Me.Text = UCase("ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]")
        If StartName = My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr4.termst" Then Me.Text = UCase("ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]")

        ' DemoMode runs last, so its locks and fixed values override whatever the project file
        ' set.
        Call DemoMode()

    End Sub

	''' <summary>
	''' In every mode TextBox18 and TextBox17 are disabled and set to "31.5" and "0.05", replacing
	''' loaded values. Mode 2 also disables TextBox19, fixes Combo4 at index 13 and overwrites the
	''' material fields; that needs Combo4 to hold at least 14 items, meaning 13 alloy lines.
	''' Leaving mode 2 re-enables the controls but keeps the values it wrote.
	''' </summary>
	Private Sub DemoMode()
		If ToolStripComboBox1.SelectedIndex = 0 Then
			Combo4.Enabled = True
            TextBox19.Enabled = True
            TextBox18.Enabled = False
            TextBox18.Text = "31.5"
            TextBox17.Enabled = False
            TextBox17.Text = "0.05"
		End If

		If ToolStripComboBox1.SelectedIndex = 1 Then
			Combo4.Enabled = True
            TextBox19.Enabled = True
            TextBox18.Enabled = False
            TextBox18.Text = "31.5"
            TextBox17.Enabled = False
            TextBox17.Text = "0.05"
		End If

		If ToolStripComboBox1.SelectedIndex = 2 Then
            TextBox19.Enabled = False
            TextBox18.Enabled = False
            TextBox18.Text = "31.5"
            TextBox17.Enabled = False
            TextBox17.Text = "0.05"
            Combo4.SelectedIndex = 13
			Combo4.Enabled = False

            Text1.Text = "0.0000000350"
            Text2.Text = "20.0"

            TextBox2.Text = "0.004"
            TextBox1.Text = "924.0"
            TextBox3.Text = "20.0"
            TextBox5.Text = "0.00050"
            TextBox4.Text = "2710.0"

        End If

        If ToolStripComboBox1.SelectedIndex = 3 Then
            Combo4.Enabled = True
            TextBox19.Enabled = True
            TextBox18.Enabled = False
            TextBox18.Text = "31.5"
            TextBox17.Enabled = False
            TextBox17.Text = "0.05"
        End If

	End Sub

	Public Sub EKRFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EKRFileOpen.Click
		Dim tmpdata As String

		On Error Resume Next  'откладывание обработки ошибки
		' Clearing the names first means a cancelled dialog leaves an empty name, so nothing is
		' loaded below.
		CMDialog1Open.FileName = "" 'очищение от имени файла
		CMDialog1Save.FileName = ""
		CMDialog1Open.Filter = "Проект(*.termst)|*.termst" 'фильтр
		CMDialog1Save.Filter = "Проект(*.termst)|*.termst"
		CMDialog1Open.FilterIndex = 1
		CMDialog1Save.FilterIndex = 1
		CMDialog1Open.ShowDialog()
		' The chosen name is copied to the save dialog so both dialogs share it.
		CMDialog1Save.FileName = CMDialog1Open.FileName
		tmpdata = CMDialog1Open.FileName
		' Err is cleared here so that only errors raised by the load and layout steps are reported
		' below.
		Err.Clear()

		If Not tmpdata = "" Then
			OpenFile.OpenFileProc(tmpdata)
			Call ViborRasShemi()
			If Err.Number <> 0 Then
				MsgBox(ErrorToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
			Else
				Me.Text = UCase("ПРОГРАММА TERMST - [" & tmpdata & "]")
			End If
		End If

		' DemoMode runs even when the dialog was cancelled, which reapplies the locks for the
		' current mode.
		DemoMode()

	End Sub

	Public Sub EKRFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EKRFileSave.Click
		Dim tmpdata As String

		On Error Resume Next

		' This is the uppercase form that UCase gives for the new-project title set by Load and
		' the menu items, so only a template or new project reaches the dialog.
		If Me.Text = "ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]" Then

			CMDialog1Open.FileName = "" 'очищение от имени файла
			CMDialog1Save.FileName = ""
			CMDialog1Open.Filter = "Проект(*.termst)|*.termst" 'фильтр
			CMDialog1Save.Filter = "Проект(*.termst)|*.termst"

			' The name was cleared before the dialog, so cancelling leaves tmpdata empty and the
			' save below is skipped.
			CMDialog1Save.ShowDialog()
			CMDialog1Open.FileName = CMDialog1Save.FileName

			If Not Err.Number = 32755 Then 'такая ошибка появляется при нажатии на cancel
				tmpdata = CMDialog1Open.FileName
			Else
				tmpdata = ""
			End If

		Else
            ' "ПРОГРАММА TERMST - [" is 20 characters, so the path starts at character 21, and a
            ' length of Len - 21 drops the closing "]". The path comes back in upper case, because
            ' the title was built with UCase.
            tmpdata = Mid(Me.Text, 21, Len(Me.Text) - 21)
        End If

		If Not tmpdata = "" Then

			SaveFile.SaveFileProc(tmpdata)

			If Err.Number <> 0 Then
				MsgBox(ErrorToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
			Else
				Me.Text = UCase("ПРОГРАММА TERMST - [" & tmpdata & "]")
			End If
		End If
    End Sub

	''' <summary>
	''' Always asks for a name, whatever the title says. After a successful save the title names the
	''' new file, so later Save calls write there.
	''' </summary>
	Public Sub EKRFileSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EKRFileSaveAs.Click
		On Error Resume Next  'откладывание обработки ошибки

		CMDialog1Open.FileName = "" 'очищение от имени файла
		CMDialog1Save.FileName = ""
		CMDialog1Open.Filter = "Проект(*.termst)|*.termst" 'фильтр
		CMDialog1Save.Filter = "Проект(*.termst)|*.termst"
		CMDialog1Save.ShowDialog()
		CMDialog1Open.FileName = CMDialog1Save.FileName

		If Not Err.Number = 32755 Then 'такая ошибка появляется при нажатии на cancel
			Dim tmpdata = CMDialog1Open.FileName

			If Not tmpdata = "" Then
				SaveFile.SaveFileProc(tmpdata)

				If Err.Number <> 0 Then
					MsgBox(ErrorToString, MsgBoxStyle.Exclamation, My.Application.Info.Title)
				Else
					Me.Text = UCase("ПРОГРАММА TERMST - [" & tmpdata & "]")
				End If
			End If
		End If

	End Sub

	Private Sub Form1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
	End Sub

	''' <summary>
	''' Any edit hides ToolStripDropDownButton1 and its separator again, the same state Form1_Load
	''' sets.
	''' </summary>
	Private Sub Text1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.TextChanged
		ToolStripDropDownButton1.Visible = False
		ToolStripSeparator5.Visible = False
	End Sub

	''' <summary>
	''' Cancel is read and written back unchanged, so validation never keeps focus on the box;
	''' out-of-range text is replaced instead. prov = 1 marks a replaced value and suppresses the
	''' softer notices below.
	''' </summary>
	Private Sub Text1_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text1.Validating
	
		Dim Cancel As Boolean = eventArgs.Cancel
		prov = 0
		' A comma is taken as the decimal point, as Val takes only ".".
		Text1.Text = Replace(Text1.Text, ",", ".")
		
		If Val(Text1.Text) < 0.000000001 Then
			MsgBox("ВНИМАНИЕ ОШИБКА!!! Значение удельного электрического сопротивления выходит за пределы допустимого интервала (0.01Е-7,0.51Е-5) Ом*м")
			Text1.Text = "0.000000001"
			prov = 1
		End If
		
		' For "0.00001" the text becomes "0.0000051" with prov = 1. That value is above
		' 0.000000066, but because prov is set, the second notice below does not appear.
		If Val(Text1.Text) > 0.0000051 Then
			MsgBox("ВНИМАНИЕ ОШИБКА!!! Значение удельного электрического сопротивления выходит за пределы допустимого интервала (0.01Е-7,0.51Е-5) Ом*м")
			Text1.Text = "0.0000051"
			prov = 1
		End If
		
		' The notices below only inform the user. They appear just for values that stayed inside
		' the hard limits, and they do not change the text.
		If prov = 0 And Val(Text1.Text) < 0.0000000168 Then
			MsgBox("ОБРАТИТЕ ВНИМАНИЕ:Значение удельного электрического сопротивления выходит за пределы интервала (0.01Е-7,0.51Е-5) Ом*м, характерного для удельных сопротивлений электротехнических алюминиевых и медных сплавов")
		End If
		
		If prov = 0 And Val(Text1.Text) > 0.000000066 Then
			MsgBox("ОБРАТИТЕ ВНИМАНИЕ:Значение удельного электрического сопротивления выходит за пределы интервала (0.01Е-7,0.51Е-5) Ом*м, характерного для удельных сопротивлений электротехнических алюминиевых и медных сплавов")
		End If
		
		eventArgs.Cancel = Cancel

	End Sub

	Private Sub Text2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2.TextChanged
		ToolStripDropDownButton1.Visible = False
		ToolStripSeparator5.Visible = False
	End Sub

	Private Sub Text2_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Text2.Validating
		
		Dim Cancel As Boolean = eventArgs.Cancel
		prov = 0
		
		' A comma is taken as the decimal point. Any entry without a dot then gets ".0" appended,
		' so "20" is stored as "20.0".
		Text2.Text = Replace(Text2.Text, ",", ".")
		If InStr(Text2.Text, ".") = 0 Then
			Text2.Text = Text2.Text & ".0"
		End If
		
		' For "450" the text first becomes "450.0", then is replaced with "400.0" and prov is set.
		' For "10" it becomes "10.0" and only the below-15 notice appears.
		If Val(Text2.Text) < -100 Then
			MsgBox("ВНИМАНИЕ ОШИБКА!!! Значение температуры выходит за пределы допустимого интервала (-100,+400) град С")
			Text2.Text = "-100.0"
			prov = 1
		End If
		
		If Val(Text2.Text) > 400 Then
			MsgBox("ВНИМАНИЕ ОШИБКА!!! Значение температуры выходит за пределы допустимого интервала (-100,+400) град С")
			Text2.Text = "400.0"
			prov = 1
		End If
		
		If prov = 0 And Val(Text2.Text) < 15 Then
			MsgBox("ОБРАТИТЕ ВНИМАНИЕ: Значение температуры выходит за пределы интервала значений (+15,+25) град С, при которых обычно определяют удельные электрические сопротивления")
		End If
		
		If prov = 0 And Val(Text2.Text) > 25 Then
			MsgBox("ОБРАТИТЕ ВНИМАНИЕ: Значение температуры выходит за пределы интервала значений (+15,+25) град С, при которых обычно определяют удельные электрические сопротивления")
		End If
		
		eventArgs.Cancel = Cancel

	End Sub

    Private Sub РасчетТемпературыШиныПриКЗToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles РасчетТемпературыШиныПриКЗToolStripMenuItem.Click
        ' The title is set before the template loads, so Save treats the result as a new project
        ' and asks for a file name rather than saving over NewPr1.
        Me.Text = UCase("Программа TERMST - [Новый проект]")
        OpenFile.OpenFileProc(My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr1.termst")
        Call ViborRasShemi()
        Call DemoMode()
    End Sub

    ''' <summary>
    ''' Same as the item above, but it loads the NewPr2 template, so the mode and inputs it sets are
    ''' the ones stored in that file.
    ''' </summary>
    Private Sub РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles РасчетТермическиСтойкогоСеченияШиныToolStripMenuItem.Click
        Me.Text = UCase("Программа TERMST - [Новый проект]")
        OpenFile.OpenFileProc(My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr2.termst")
        Call ViborRasShemi()
        Call DemoMode()
    End Sub

End Class
