' Stand-in for the outside solver TERMST.exe (a working replacement, not the original program).
' It reads the input files that CFFN writes (c:\nf51, c:\nf3, c:\nf6, c:\nfis), computes the
' adiabatic heating of the bus under short circuit and writes the six result lines of c:\nall.txt
' in the order Command2_Click reads them.
Module Solver
    Private rho0, thetaRho, alpha, c0, thetaC, beta, gamma As Double

    ''' <summary>Reads the next count lines of a file as numbers.</summary>
    Private Function ReadValues(ByVal FileName As String, ByVal count As Integer) As Double()
        Dim values(count - 1) As Double
        Dim f As Integer = FreeFile()
        FileOpen(f, FileName, OpenMode.Input)
        For k As Integer = 0 To count - 1
            values(k) = Val(LineInput(f))
        Next
        FileClose(f)
        Return values
    End Function

    ''' <summary>
    ''' F(θ) = ∫ γ c(θ)/ρ(θ) dθ with ρ(θ) = ρ0(1 + α(θ - θρ)) and c(θ) = c0(1 + β(θ - θc)),
    ''' in А^2*с/м^4.
    ''' </summary>
    Private Function F(ByVal theta As Double) As Double
        Dim u As Double = 1 + alpha * (theta - thetaRho)
        Dim K As Double = 1 + beta * (thetaRho - thetaC) - beta / alpha
        Return gamma * c0 / (rho0 * alpha) * (K * Math.Log(u) + beta / alpha * u)
    End Function

    ''' <summary>The temperature at which F reaches target, found by bisection above thetaStart.</summary>
    Private Function FinalTemperature(ByVal thetaStart As Double, ByVal target As Double) As Double
        Dim lo As Double = thetaStart, hi As Double = thetaStart + 100
        Do While F(hi) < target And hi < 1000000.0
            lo = hi
            hi = thetaStart + 2 * (hi - thetaStart)
        Loop
        For k As Integer = 1 To 200
            Dim middle As Double = (lo + hi) / 2
            If F(middle) < target Then lo = middle Else hi = middle
        Next
        Return (lo + hi) / 2
    End Function

    Sub Main()
        Dim m() As Double = ReadValues("c:\nf51", 7)
        rho0 = m(0) : thetaRho = m(1) : alpha = m(2) : c0 = m(3) : thetaC = m(4) : beta = m(5) : gamma = m(6)
        Dim bus() As Double = ReadValues("c:\nf3", 8)
        Dim sys() As Double = ReadValues("c:\nf6", 3)
        Dim kinds() As Double = ReadValues("c:\nfis", 3)
        Dim kind As Integer = CInt(kinds(0)), profile As Integer = CInt(kinds(2))

        ' Cross-section in мм^2 by profile, as Sechenie computes it.
        Dim width As Double = bus(0), thickness As Double = bus(1), D As Double = bus(2), Hw As Double = bus(3), wall As Double = bus(4)
        Dim S As Double = bus(5)
        If profile = 1 Then S = width * thickness
        If profile = 2 Then S = Math.PI * (D ^ 2 - (D - 2 * wall) ^ 2) / 4
        If profile = 3 Then S = 2 * Hw * wall + 2 * (Hw - 2 * wall) * wall
        Dim Sm As Double = S / 1000000.0
        Dim thetaStart As Double = bus(6), thetaAllowed As Double = bus(7)
        Dim duration As Double = sys(0) + sys(2)
        Dim B As Double = (1000 * sys(1)) ^ 2 * duration

        Dim joule, sMin, current, thetaEnd, overAllowed, rise As Double
        If kind = 1 Then
            joule = B
            thetaEnd = FinalTemperature(thetaStart, F(thetaStart) + B / Sm ^ 2)
            overAllowed = thetaEnd - thetaAllowed
            rise = thetaEnd - thetaStart
        End If
        If kind = 2 Then
            joule = B
            sMin = Math.Sqrt(B / (F(thetaAllowed) - F(thetaStart))) * 1000000.0
        End If
        If kind = 3 Then current = Sm * Math.Sqrt((F(thetaAllowed) - F(thetaStart)) / duration)
        If kind = 4 Then joule = B

        ' Written under another name and renamed, so that the program never reads a part of it.
        Dim o As Integer = FreeFile()
        FileOpen(o, "c:\nall.tmp", OpenMode.Output)
        For Each v As Double In New Double() {joule, sMin, current, thetaEnd, overAllowed, rise}
            PrintLine(o, Str(v))
        Next
        FileClose(o)
        If Dir("c:\nall.txt") <> "" Then Kill("c:\nall.txt")
        Rename("c:\nall.tmp", "c:\nall.txt")
    End Sub
End Module
