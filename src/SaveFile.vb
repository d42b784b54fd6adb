''' <summary>
''' Writes the state of the Nagrev form's controls to a text file, one value per line, so the order
''' of the PrintLine calls is the file's format: five list selections, then Text1 and Text2, then
''' twenty TextBoxes in a fixed, non-numeric order. Before opening, the path goes through
''' ExistingCase, which rebuilds it segment by segment in the letter case found on disk.
''' </summary>
Module SaveFile
    Public Sub SaveFileProc(FileName)
        Dim FileNumber As Short = FreeFile()
        ' OpenMode.Output creates the file or empties an existing one.
        FileOpen(FileNumber, ExistingCase(FileName), OpenMode.Output)

        ' Selections are stored one-based, so no selection (index -1) is written as 0.
        PrintLine(FileNumber, Nagrev.ToolStripComboBox1.SelectedIndex + 1)
        PrintLine(FileNumber, Nagrev.Combo4.SelectedIndex + 1)
        PrintLine(FileNumber, Nagrev.ComboBox1.SelectedIndex + 1)
        PrintLine(FileNumber, Nagrev.ComboBox2.SelectedIndex + 1)
        PrintLine(FileNumber, Nagrev.ComboBox3.SelectedIndex + 1)

        PrintLine(FileNumber, Nagrev.Text1.Text)
        PrintLine(FileNumber, Nagrev.Text2.Text)

        PrintLine(FileNumber, Nagrev.TextBox2.Text)
        PrintLine(FileNumber, Nagrev.TextBox1.Text)
        PrintLine(FileNumber, Nagrev.TextBox3.Text)
        PrintLine(FileNumber, Nagrev.TextBox5.Text)
        PrintLine(FileNumber, Nagrev.TextBox4.Text)
        PrintLine(FileNumber, Nagrev.TextBox12.Text)
        PrintLine(FileNumber, Nagrev.TextBox11.Text)
        PrintLine(FileNumber, Nagrev.TextBox10.Text)
        PrintLine(FileNumber, Nagrev.TextBox9.Text)
        PrintLine(FileNumber, Nagrev.TextBox8.Text)
        PrintLine(FileNumber, Nagrev.TextBox7.Text)
        PrintLine(FileNumber, Nagrev.TextBox6.Text)
        PrintLine(FileNumber, Nagrev.TextBox13.Text)
        PrintLine(FileNumber, Nagrev.TextBox19.Text)
        PrintLine(FileNumber, Nagrev.TextBox18.Text)
        PrintLine(FileNumber, Nagrev.TextBox17.Text)
        PrintLine(FileNumber, Nagrev.TextBox16.Text)
        PrintLine(FileNumber, Nagrev.TextBox15.Text)
        PrintLine(FileNumber, Nagrev.TextBox14.Text)
        PrintLine(FileNumber, Nagrev.TextBox20.Text)

        FileClose(FileNumber)
    End Sub

    ''' <summary>
    ''' The path in the letter case that the file system holds, as Windows finds a file whatever
    ''' the case: Save takes the path from the window title, where it stands upper-cased.
    ''' </summary>
    Private Function ExistingCase(ByVal FileName As String) As String
        ' The root is kept as given; with no root, the search starts in ".". For example,
        ' "C:\DATA\RUN.TXT" gives root "C:\" and the segments "DATA" and "RUN.TXT".
        Dim path As String = IO.Path.GetPathRoot(FileName)
        For Each part As String In FileName.Substring(path.Length).Split("/"c, "\"c)
            Dim folder As String = If(path = "", ".", path), name As String = part
            ' A lookup runs only when the segment exists neither as a file nor as a folder under
            ' that name, and its parent folder exists.
            If Not IO.File.Exists(IO.Path.Combine(folder, part)) And Not IO.Directory.Exists(IO.Path.Combine(folder, part)) And IO.Directory.Exists(folder) Then
                For Each entry As String In IO.Directory.GetFileSystemEntries(folder)
                    ' The last case-insensitive match wins; if nothing matches, the segment keeps
                    ' its case as typed.
                    If String.Equals(IO.Path.GetFileName(entry), part, StringComparison.OrdinalIgnoreCase) Then name = IO.Path.GetFileName(entry)
                Next
            End If
            ' Each segment is appended to the path built so far, so the next folder searched is
            ' the corrected one.
            path = IO.Path.Combine(path, name)
        Next
        Return path
    End Function
End Module
