' Builds reports and opens and saves projects from the form's menus and toolbar. The Word report
' writes the form's inputs to a temporary text file and copies an image to fixed paths on drive C.
' It then drives a running or newly started Word through late-bound calls and picks the macros
' from two combo boxes and two labels. The window title also holds state: it carries the current
' project path, which the save button reads back. A fixed new-project title makes the save button
' ask for a name instead.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports VB = Microsoft.VisualBasic
Partial Friend Class Nagrev
	Inherits System.Windows.Forms.Form
	
#Region "Word"
	
	
	''' <summary>
	''' The report is built in order: write the temporary data file, copy the image, choose the
	''' target document, run a macro sequence picked from the form, then save and delete both
	''' temporary files.
	''' </summary>
	Private Sub ВMicrosoftWordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ВMicrosoftWordToolStripMenuItem.Click
		
		    Dim FileNum As Short
		    ' Errors are ignored, so a failing macro does not stop the steps after it. Only the
		    ' temporary files that the macros read must be written, or the report ends with a
		    ' message.
		    On Error Resume Next
		    FileNum = FreeFile() ' Get unused file number.
		    ' Values are written one per line in a fixed order, so inserting or removing a line
		    ' shifts every later position. Fields passed through Val are written as 0 when the box
		    ' is empty or not numeric.
		    FileOpen(FileNum, "c:\PromWordTemp.txt", OpenMode.Output)
            PrintLine(FileNum, ToolStripComboBox1.Text)
            PrintLine(FileNum, TextBox19.Text)
            PrintLine(FileNum, TextBox18.Text)
            PrintLine(FileNum, TextBox17.Text)
            If Combo4.SelectedIndex = 0 Then
                PrintLine(FileNum, "Введены параметры") 'материал изоляции кабеля
            Else
                PrintLine(FileNum, Combo4.Text) 'материал изоляции кабеля
            End If
		    PrintLine(FileNum, Val(Text1.Text)) 'температура плавления
            PrintLine(FileNum, Val(Text2.Text)) 'погонное сопротивление кабеля
            PrintLine(FileNum, Val(TextBox2.Text)) 'толщина изоляции кабеля
            PrintLine(FileNum, Val(TextBox1.Text)) 'диаметр токопроводящей жилы
            PrintLine(FileNum, Val(TextBox3.Text))
            PrintLine(FileNum, Val(TextBox5.Text))
            PrintLine(FileNum, Val(TextBox4.Text)) ' плотность материала жилы
            PrintLine(FileNum, ComboBox1.Text)
            PrintLine(FileNum, Val(TextBox12.Text)) 'толщина теплоемкость материала жилы
            PrintLine(FileNum, Val(TextBox11.Text)) 'температура кипения материала жилы
            PrintLine(FileNum, Val(TextBox10.Text)) 'плавления материала жилы
            PrintLine(FileNum, Val(TextBox9.Text)) 'скрытая теплота плавления материала жилы
            PrintLine(FileNum, Val(TextBox8.Text)) 'скрытая теплота кипения материала жилы
            PrintLine(FileNum, Val(TextBox7.Text)) 'плотность материала плавкой вставки жилы
            PrintLine(FileNum, Val(TextBox6.Text)) ' теплоемкость материала плавкой вставки жилы
            PrintLine(FileNum, Val(TextBox13.Text))
            PrintLine(FileNum, Val(TextBox21.Text))
            PrintLine(FileNum, Val(Text3.Text)) 'сечение проводника кабеля
            PrintLine(FileNum, Text5.Text) 'выбранный вид проводника
            PrintLine(FileNum, Val(Text6.Text)) 'диаметр проводника кабеля
            PrintLine(FileNum, Val(TextBox22.Text)) 'длина кабеля
            PrintLine(FileNum, Val(Text4.Text))
		    FileClose(FileNum)
		
		    ' If this copy fails, the method stops before Word is touched, and the data file
		    ' written above stays on disk.
		    FileCopy(My.Application.Info.DirectoryPath & "\TERMST_Resource\Label.jpg", "c:\эдс2.jpg")
		    If Err.Number <> 0 Then MsgBox(ErrorToString(), vbExclamation, My.Application.Info.Title) : Exit Sub
		
		    CMDialog1Save.FileName = ""
		    CMDialog1Save.Filter = "Проект(*.doc)|*.doc"
		    CMDialog1Save.FilterIndex = 1
		    CMDialog1Save.ShowDialog()
		    Dim NewFile As String
		    NewFile = CMDialog1Save.FileName
		
		    ' An empty name means the dialog was cancelled; only the image is removed here.
		    If NewFile = "" Then
		        Kill("c:\эдс2.jpg")
		        Exit Sub
		    End If
		
		    ' GetObject with no path attaches to an already running Word. When none is running it
		    ' raises an error, which is cleared before CreateObject starts a new instance.
		    objWord = GetObject(, "Word.Application")
		
		    If Err.Number <> 0 Then
		        Err.Clear()
		        objWord = CreateObject("Word.Application")
		        If Err.Number <> 0 Then MsgBox(ErrorToString(), vbExclamation, My.Application.Info.Title) : Exit Sub
		    End If
		
		    objWord.Visible = True
		
		    ' An existing document is opened and its whole content cut, so the macros write into
		    ' an empty document. A new document is made from the bundled template and saved under
		    ' the chosen name at once, so the final Save writes to that path.
		    If Dir(NewFile) <> "" Then
		        objWord.Documents.Open(Filename:=NewFile)
		        objWord.Selection.WholeStory()
		        objWord.Selection.Cut()
		    Else
		
		        objWord.Documents.Add(Template:=My.Application.Info.DirectoryPath & "\TERMST_Resource\TERMST.dot")
		        objWord.ActiveDocument.SaveAs(Filename:=NewFile)
		
		    End If
		
		    ' Brings Word to the front by its window title. Under Resume Next, a failed match is
		    ' skipped and the macros still run.
		    AppActivate("Microsoft Word")
            objWord.Selection.Font.Size = 12
		    objWord.run(macroname:="макрос1")
		    objWord.run(macroname:="макрос_Заголовок")
		
		    ' Indexes 0 to 3 each pick one macro sequence; any other index leaves only the two
		    ' common macros. ComboBox1 indexes 0 to 3 add one shape macro each. Label1 and Label22
		    ' each add their own result macro when visible, so both run if both are visible.
		    If Me.ToolStripComboBox1.SelectedIndex = 0 Then
		
		        objWord.run(macroname:="макрос_Система1")
		        objWord.run(macroname:="макрос_Сплав")
		        If Me.ComboBox1.SelectedIndex = 0 Then
		            objWord.run(macroname:="макрос_ТрубаПрям")
		        End If
		        If Me.ComboBox1.SelectedIndex = 1 Then
		            objWord.run(macroname:="макрос_ТрубаКруг")
		        End If
		        If Me.ComboBox1.SelectedIndex = 2 Then
		            objWord.run(macroname:="макрос_ТрубаКвадрат")
		        End If
		        If Me.ComboBox1.SelectedIndex = 3 Then
		            objWord.run(macroname:="макрос_Произвольный")
		        End If
		        objWord.run(macroname:="Макрос_РезультатыТемп")
		        If Me.Label1.Visible = True Then
		            objWord.run(macroname:="Макрос_НеПревышает")
		        End If
		        If Me.Label22.Visible = True Then
		            objWord.run(macroname:="Макрос_Превышает")
		        End If
		
		    End If
		
		    If Me.ToolStripComboBox1.SelectedIndex = 1 Then
		
		        objWord.run(macroname:="макрос_Система1")
		        objWord.run(macroname:="макрос_Сплав")
		        objWord.run(macroname:="Макрос_ТерСтСеч")
		        objWord.run(macroname:="Макрос_РезультатыСечение")
		
		    End If
		
		    If Me.ToolStripComboBox1.SelectedIndex = 2 Then
		
		        objWord.run(macroname:="макрос_Система2")
		        objWord.run(macroname:="макрос_Сплав")
		        If Me.ComboBox1.SelectedIndex = 0 Then
		            objWord.run(macroname:="макрос_ТрубаПрям")
		        End If
		        If Me.ComboBox1.SelectedIndex = 1 Then
		            objWord.run(macroname:="макрос_ТрубаКруг")
		        End If
		        If Me.ComboBox1.SelectedIndex = 2 Then
		            objWord.run(macroname:="макрос_ТрубаКвадрат")
		        End If
		        If Me.ComboBox1.SelectedIndex = 3 Then
		            objWord.run(macroname:="макрос_Произвольный")
		        End If
		        objWord.run(macroname:="Макрос_РезультатыТок")
		
		    End If
		
		    If Me.ToolStripComboBox1.SelectedIndex = 3 Then
		
		        objWord.run(macroname:="макрос_Система1")
		        objWord.run(macroname:="Макрос_РезультатыДжоуль")
		    End If
		
		
		    objWord.ActiveDocument.Save()
		    Kill("c:\PromWordTemp.txt")
		
		    Kill("c:\эдс2.jpg")
		
		    Err.Clear()
		
	End Sub
#End Region
	
	
#Region "NotePad"
	''' <summary>
	''' Quoting the path keeps a name with spaces as one Notepad argument.
	''' </summary>
	Private Sub ВNotePadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ВNotePadToolStripMenuItem.Click
		
		CMDialog1Save.FileName = ""
		CMDialog1Save.Filter = "Проект(*.txt)|*.txt"
		CMDialog1Save.FilterIndex = 1
		CMDialog1Save.ShowDialog()
		Dim NewFile As String
		NewFile = CMDialog1Save.FileName
		
		If NewFile = "" Then Exit Sub
		savetxt.savetxtProc(NewFile)
		Shell("notepad """ & NewFile & """", vbNormalFocus)
		
		
	End Sub
#End Region
	
	
#Region "ReportAndProject"
	Private Sub СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СохранитьОтчетИПроектПодОднимИменемToolStripMenuItem.Click
		
		On Error Resume Next
		
        CMDialog1Save.FileName = ""
        CMDialog1Save.Filter = "Проект(*.txt)|*.txt"
        CMDialog1Save.FilterIndex = 1
		CMDialog1Save.ShowDialog()
		Dim NewFile As String
		Dim ProjectFile As String
		NewFile = CMDialog1Save.FileName
		
		If NewFile = "" Then Exit Sub
		
		' Replaces the last three characters with the project extension, so C:\r.txt becomes
		' C:\r.termst. This relies on the three-letter extension the txt filter gives.
		ProjectFile = Mid(NewFile, 1, Len(NewFile) - 3) & "termst"
		If NewFile <> "" Then
			
			savetxt.savetxtProc(NewFile)
            SaveFile.SaveFileProc(ProjectFile)
            ' Only this error state is checked. On success the title receives the project path, so
            ' the toolbar save button later writes back to that file.
            If Err.Number <> 0 Then
                MsgBox(ErrorToString(), vbExclamation, My.Application.Info.Title)
            Else
                Me.Text = VB.UCase("ПРОГРАММА TERMST - [" & ProjectFile & "]")
            End If
			
		End If
		Shell("notepad """ & NewFile & """", vbNormalFocus)
		
	End Sub
#End Region
	
	
#Region "ToolStripButtons"
	''' <summary>
	''' A changed calculation type redraws the scheme, reapplies demo mode and hides the drop-down
	''' button with its separator. The ComboBox1 handler below does the same without DemoMode.
	''' </summary>
	Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
		Call ViborRasShemi()
		Call DemoMode()

		Me.ToolStripDropDownButton1.Visible = False
		Me.ToolStripSeparator5.Visible = False
		
	End Sub
	
	Private Sub ComboBox1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
		Call ViborRasShemi()
		
		Me.ToolStripDropDownButton1.Visible = False
		Me.ToolStripSeparator5.Visible = False
		
	End Sub
	
	Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripButton.Click
		
		
		On Error Resume Next
		CMDialog1Open.FileName = ""
		CMDialog1Save.FileName = ""
		CMDialog1Open.Filter = "Проект(*.termst)|*.termst"
		CMDialog1Save.Filter = "Проект(*.termst)|*.termst"
		CMDialog1Open.FilterIndex = 1
		CMDialog1Save.FilterIndex = 1
		CMDialog1Open.ShowDialog()
		' Makes the opened name the default for a later save dialog.
		CMDialog1Save.FileName = CMDialog1Open.FileName
		
		Dim myfile As String
		myfile = CMDialog1Open.FileName
		
		' Drops any error raised by the dialog, so the check below reflects only loading the file
		' and redrawing the scheme.
		Err.Clear()
		
		If myfile <> "" Then
			
			OpenFile.OpenFileProc(myfile)
			Call ViborRasShemi()
			If Err.Number <> 0 Then
				MsgBox(ErrorToString(), vbExclamation, My.Application.Info.Title)
			Else
				Me.Text = VB.UCase("ПРОГРАММА TERMST - [" & myfile & "]")
			End If
		End If

 	End Sub
	
	Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
		Dim myfile As String
		On Error Resume Next
		' The exact new-project title means no file is set yet, so a name is asked for.
		If Me.Text = "ПРОГРАММА TERMST - [НОВЫЙ ПРОЕКТ]" Then
			
			CMDialog1Open.FileName = ""
			CMDialog1Save.FileName = ""
			CMDialog1Open.Filter = "Проект(*.termst)|*.termst"
			CMDialog1Save.Filter = "Проект(*.termst)|*.termst"
			CMDialog1Save.ShowDialog()
			CMDialog1Open.FileName = CMDialog1Save.FileName
			
			' Error 32755 from the dialog is treated as no name chosen.
			If Err.Number = 32755 Then
				myfile = ""
			Else
				myfile = CMDialog1Open.FileName
			End If
			
		Else
			
			' Takes the path back out of the title. The prefix through the bracket is 20
			' characters, so the path starts at 21, and Len - 21 drops the closing bracket. For
			' the 32-character title ending [C:\A.TERMST], this yields the 11 characters
			' C:\A.TERMST, uppercased by the earlier UCase.
			myfile = Mid(Me.Text, 21, Len(Me.Text) - 21)
			
		End If
		
		
		If myfile <> "" Then
			
			SaveFile.SaveFileProc(myfile)
            If Err.Number <> 0 Then
                MsgBox(ErrorToString(), vbExclamation, My.Application.Info.Title)
            Else
                Me.Text = VB.UCase("ПРОГРАММА TERMST - [" & myfile & "]")
            End If

		End If
		
	End Sub
#End Region
	
End Class
