''' <summary>
''' Holds global state shared across the program in public fields: input values that CFFN in Module3
''' writes to files before launching TERMST.exe, the project path StartForm sets in StartName, and
''' the declaration of an external DLL function.
''' </summary>
Module Module1
    Public w1 As Object, wstr As String
    Public tsd2 As Object, ted2 As String
    Public picname As String, picnumber As Short
    Public fn As String, is2text As String
    Public NameFileForInput As String
    Private FNP As String


    '   Пеерменные для  формы написание отчета
    Structure FormState
        Dim Deleted As Short
        Dim Dirty As Short
        Dim Color As Integer
    End Structure
    Public prov As Object
    Public prov2 As Object, prov3 As Short, provzap As Short
    Public VR As Short, NewOld As Short, VidShemi As Short, com4 As Short
    Public PromFileForInput, NameIshDan As String

    Public objWord, objDoc As Object

    ''' <summary>
    ''' The function takes the code string by value and passes its results back through the five
    ''' Short arguments by reference, along with a Short return value.
    ''' </summary>
    Declare Function NOVEXSTL32 Lib "NVSKEY32.DLL" _
                         (ByVal Code As String, _
                          ByRef Cmd As Short, _
                          ByRef Res As Short, _
                          ByRef SerNo As Short, _
                          ByRef Ver As Short, _
                          ByRef GP As Short) As Short

    ''' <summary>
    ''' An As clause at the end of a list types every name in it, so all seven are Object; CFFN
    ''' prints them to c:\nf51 in numeric order.
    ''' </summary>
    Public vl511, vl512, vl513, vl514, vl515, vl516, vl517 As Object 'Входные парамерты
    Public vl1513 As String
    Public vl1521, vl1522 As Object,
    vl1523 As String
    Public vl153, vl154, vl1551, vl1552 As String
    Public vl33, vl31, vl32, vl34, vl35, vl36, vl37, vl38 As Object 'Входные парамерты
    Public vl63, vl61, vl62, vl64, vl65, vl66, vl67 As Object 'Входные парамерты
    Public vl1915, vl1018, deltaT As String
    Public D, DM, H, T, nomz, poz As String
    Public is2, is4 As Object

    Public is1, il1, il2, il3, il4 As Object

    Public is6 As Short
    Public StartName As String

End Module
