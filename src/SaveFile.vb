Module SaveFile
    Public Sub SaveFileProc(FileName)
        Dim FileNumber As Short = FreeFile()
        ' Output mode creates the file or overwrites an existing one.
        FileOpen(FileNumber, FileName, OpenMode.Output)

        ' Indexes are stored 1-based: the first item writes 1, and a list with nothing selected
        ' (SelectedIndex -1) writes 0.
        PrintLine(FileNumber, Nagrev.ToolStripComboBox1.SelectedIndex + 1)
        PrintLine(FileNumber, Nagrev.Combo4.SelectedIndex + 1)
        PrintLine(FileNumber, Nagrev.ComboBox1.SelectedIndex + 1)
        PrintLine(FileNumber, Nagrev.ComboBox2.SelectedIndex + 1)
        PrintLine(FileNumber, Nagrev.ComboBox3.SelectedIndex + 1)

        ' Lines carry no labels, so this order is the file layout; reordering shifts every later
        ' value.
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

        ' Closing flushes buffered output and frees the file number.
        FileClose(FileNumber)
    End Sub
End Module
