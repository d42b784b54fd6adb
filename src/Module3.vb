' Writes the current global input values to four text files in the root of drive C, one value per
' line, then starts TERMST.exe from the application folder. It waits about a second before and
' after the launch while still handling window messages.
Imports Microsoft.VisualBasic.DateAndTime

Module Module3
    Sub CFFN()
        Dim i As Short
        Dim waitStart As Double
        Err.Clear()
        i = FreeFile()
        ' Output mode creates the file or overwrites it, so each call replaces the previous
        ' values.
        FileOpen(i, "c:\nf51", OpenMode.Output)
        PrintLine(i, vl511)
        PrintLine(i, vl512)
        PrintLine(i, vl513)
        PrintLine(i, vl514)
        PrintLine(i, vl515)
        PrintLine(i, vl516)
        PrintLine(i, vl517)
        FileClose(i)

        i = FreeFile()
        FileOpen(i, "c:\nf3", OpenMode.Output)
        PrintLine(i, vl31)
        PrintLine(i, vl32)
        PrintLine(i, vl33)
        PrintLine(i, vl34)
        PrintLine(i, vl35)
        PrintLine(i, vl36)
        PrintLine(i, vl37)
        PrintLine(i, vl38)
        FileClose(i)

        i = FreeFile()
        FileOpen(i, "c:\nf6", OpenMode.Output)
        PrintLine(i, vl61)
        PrintLine(i, vl62)
        PrintLine(i, vl63)
        PrintLine(i, vl64)
        PrintLine(i, vl65)
        PrintLine(i, vl66)
        PrintLine(i, vl67)
        FileClose(i)

        i = FreeFile()
        FileOpen(i, "c:\nfis", OpenMode.Output)
        PrintLine(i, is1)
        PrintLine(i, il1)
        PrintLine(i, il2)
        PrintLine(i, il3)
        PrintLine(i, il4)
        FileClose(i)

        ' Timer counts seconds since midnight, so with waitStart 100.25 the loop ends once Timer
        ' reaches 101.25, and DoEvents keeps the forms responsive until then.
        waitStart = Timer
        ' Timer starts again from 0 at midnight, and that ends the wait too.
        Do While Timer < (waitStart + 1) And Timer >= waitStart
            Application.DoEvents()
        Loop

        ' Shell returns without waiting for TERMST.exe to finish, so CFFN ends about a second
        ' after starting it.
        Shell(My.Application.Info.DirectoryPath & "\TERMST_Resource\TERMST.exe", AppWinStyle.MinimizedFocus)
        waitStart = Timer
        Do While Timer < (waitStart + 1) And Timer >= waitStart
            Application.DoEvents()
        Loop
    End Sub
End Module
