' Lets the user pick an alloy in Combo4 and fills seven property fields from that alloy's text
' file, then locks those fields. Choosing the first entry instead unlocks the fields for manual
' input. Closing this form, whether through EKRclose or otherwise, also closes StartForm.
Partial Friend Class Nagrev
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public WithEvents TextBox2 As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents TextBox6 As System.Windows.Forms.TextBox
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents TextBox7 As System.Windows.Forms.TextBox
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents TextBox8 As System.Windows.Forms.TextBox
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents TextBox9 As System.Windows.Forms.TextBox
	Public WithEvents TextBox10 As System.Windows.Forms.TextBox
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents Label32 As System.Windows.Forms.Label
	Public WithEvents TextBox11 As System.Windows.Forms.TextBox
	Public WithEvents TextBox12 As System.Windows.Forms.TextBox
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Public WithEvents Label36 As System.Windows.Forms.Label
	Public WithEvents TextBox13 As System.Windows.Forms.TextBox
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents ComboBox3 As System.Windows.Forms.ComboBox
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents ComboBox2 As System.Windows.Forms.ComboBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents TextBox14 As System.Windows.Forms.TextBox
	Public WithEvents TextBox15 As System.Windows.Forms.TextBox
	Public WithEvents Label37 As System.Windows.Forms.Label
	Public WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents TextBox20 As System.Windows.Forms.TextBox
	Public WithEvents Label44 As System.Windows.Forms.Label
	Public WithEvents TextBox16 As System.Windows.Forms.TextBox
	Public WithEvents TextBox17 As System.Windows.Forms.TextBox
	Public WithEvents TextBox18 As System.Windows.Forms.TextBox
	Public WithEvents TextBox19 As System.Windows.Forms.TextBox
	Public WithEvents TextBox22 As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents РасчетДопустимогоТокаТермическойСтойкостиToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents РасчетИнтегралаДжоуляToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Command2 As System.Windows.Forms.Button
    Friend WithEvents GB_res As System.Windows.Forms.GroupBox
#End Region 

    Private Sub nagrev_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close of this form, so StartForm closes along with it.
        StartForm.Close()
    End Sub
    ''' <summary>
    ''' Me.Close raises FormClosed, so this button also reaches the StartForm close above.
    ''' </summary>
    Public Sub EKRclose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EKRclose.Click
        Me.Close()
    End Sub
   
    Private Sub Combo4_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo4.SelectedIndexChanged
        ' The selected index is also the number in the file name: index 3 gives the path
        ' "<application folder>\TERMST_Resource\Alloy\Alloy3.txt".
        PromFileForInput = Combo4.SelectedIndex
        NameFileForInput = My.Application.Info.DirectoryPath & "\TERMST_Resource\Alloy\Alloy" & PromFileForInput & ".txt"
        ' Index 0 means manual entry. All seven fields are enabled and the method returns before
        ' any file is read, so the values already shown stay in place for editing.
        If Me.Combo4.SelectedIndex = 0 Then Text1.Enabled = True : Text2.Enabled = True : TextBox2.Enabled = True : TextBox4.Enabled = True : TextBox1.Enabled = True : TextBox3.Enabled = True : TextBox5.Enabled = True : Exit Sub
        ' A file that cannot be opened leaves the fields as they are; errors are passed over from
        ' here on, so file number 1 is always closed again.
        On Error Resume Next
        ' Uses file number 1, which the FileClose below releases.
        FileOpen(1, NameFileForInput, OpenMode.Input)
        ' If the open fails, the method returns without changing either the field values or their
        ' enabled state.
        If Err.Number <> 0 Then Exit Sub
        ' Lines are read in a fixed order: Text1, Text2, TextBox2, TextBox1, TextBox3, TextBox5
        ' and then TextBox4. The line order in each alloy file must match this sequence.
        w1 = LineInput(1) : Text1.Text = w1
        w1 = LineInput(1) : Text2.Text = w1
        w1 = LineInput(1) : TextBox2.Text = w1
        w1 = LineInput(1) : TextBox1.Text = w1
        w1 = LineInput(1) : TextBox3.Text = w1
        w1 = LineInput(1) : TextBox5.Text = w1
        w1 = LineInput(1) : TextBox4.Text = w1
        FileClose(1)
        ' Values loaded from a file are locked against editing until index 0 is chosen again.
        Text1.Enabled = False : Text2.Enabled = False : TextBox2.Enabled = False : TextBox4.Enabled = False
        TextBox1.Enabled = False : TextBox3.Enabled = False : TextBox5.Enabled = False
    End Sub

End Class
