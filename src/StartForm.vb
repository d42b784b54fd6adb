Imports System.Windows.Forms

''' <summary>
''' Serves as the start screen: each button sets the global StartName to a project path, either one
''' of four bundled NewPr templates or a file the user picks, then shows the Nagrev form and hides
''' this one.
''' </summary>
Public Class StartForm
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StartName = My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr1.termst"
        Nagrev.Show()
        Me.Visible = False
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Errors from the dialog calls are skipped, and Err.Clear below discards any error that
        ' was recorded.
        On Error Resume Next
        ' The name is cleared first, so a cancelled dialog leaves StartName empty and the start
        ' form stays visible.
        Nagrev.CMDialog1Open.FileName = ""
        Nagrev.CMDialog1Save.FileName = ""
        Nagrev.CMDialog1Open.Filter = "Проект(*.termst)|*.termst"
        Nagrev.CMDialog1Save.Filter = "Проект(*.termst)|*.termst"
        Nagrev.CMDialog1Open.FilterIndex = 1
        Nagrev.CMDialog1Save.FilterIndex = 1
        Nagrev.CMDialog1Open.ShowDialog()
        ' The save dialog then defaults to the file that was opened.
        Nagrev.CMDialog1Save.FileName = Nagrev.CMDialog1Open.FileName
        StartName = Nagrev.CMDialog1Open.FileName
        Err.Clear()
        If StartName <> "" Then
            Nagrev.Show()
            Me.Visible = False
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        StartName = My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr2.termst"
        Nagrev.Show()
        Me.Visible = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        StartName = My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr3.termst"
        Nagrev.Show()
        Me.Visible = False
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        StartName = My.Application.Info.DirectoryPath & "\TERMST_Resource\IshDan\NewPr4.termst"
        Nagrev.Show()
        Me.Visible = False
    End Sub
End Class
