' Stand-in for Microsoft Word (a plain stand-in for the host program, not Word itself). It has only
' the members that the Word report calls: a document is a list of lines, and a macro run adds a
' line naming the macro, since the macros live in Word's template, which is not rebuilt.
<System.Runtime.InteropServices.ProgId("Word.Application")>
Public Class Application
    Public Property Visible As Boolean
    Public ReadOnly Property Documents As New Documents()
    Public ReadOnly Property Selection As New Selection(Me)

    Public ReadOnly Property ActiveDocument As Document
        Get
            Return Documents.Active
        End Get
    End Property

    Public Sub Run(ByVal macroname As String)
        ActiveDocument.Lines.Add(macroname)
    End Sub
End Class

Public Class Documents
    Friend Active As Document

    ''' <summary>Makes a document of the file's lines.</summary>
    Public Function Open(ByVal Filename As String) As Document
        Active = New Document With {.FullName = Filename}
        Active.Lines.AddRange(IO.File.ReadAllLines(Filename))
        Return Active
    End Function

    ''' <summary>Makes an empty document; the template's macros are not read.</summary>
    Public Function Add(Optional ByVal Template As String = "") As Document
        Active = New Document()
        Return Active
    End Function
End Class

Public Class Document
    Public ReadOnly Lines As New List(Of String)
    Public Property FullName As String

    Public Sub SaveAs(ByVal Filename As String)
        FullName = Filename
        Save()
    End Sub

    Public Sub Save()
        IO.File.WriteAllLines(FullName, Lines)
    End Sub
End Class

Public Class Selection
    Private ReadOnly word As Application
    Private wholeStorySelected As Boolean
    Public ReadOnly Property Font As New Font()

    Friend Sub New(ByVal word As Application)
        Me.word = word
    End Sub

    Public Sub WholeStory()
        wholeStorySelected = True
    End Sub

    Public Sub Cut()
        If wholeStorySelected Then word.ActiveDocument.Lines.Clear()
        wholeStorySelected = False
    End Sub
End Class

Public Class Font
    Public Property Size As Single
End Class
