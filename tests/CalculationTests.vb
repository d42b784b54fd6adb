''' <summary>
''' Command2 ("Расчет") through CFFN and the solver TERMST.exe, for each kind of calculation. The
''' expected values were worked out independently from the adiabatic heating formula.
''' </summary>
Public Class CalculationTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh instance, and Dispose runs after it. Closing every form and clearing
    ''' Messages and FileAnswers keeps one test's windows and queued dialog answers from reaching
    ''' the next test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    ''' <summary>Opens the start window's button for a new project and presses "Расчет".</summary>
    Friend Shared Sub Calculate(ByVal startButton As String, Optional ByVal prepare As Action = Nothing)
        ' OpenNew, the optional preparation and the click all run in one call on the forms'
        ' thread. Inputs set by prepare are therefore in place before Command2 computes, and the
        ' tests read the results in a later Run.
        Run(Sub()
                OpenNew(startButton)
                If prepare IsNot Nothing Then prepare()
                Nagrev.Command2.PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' Val reads the leading number with "." as the decimal point and gives 0 for a box holding no
    ''' number. A missing result then fails the comparison instead of throwing.
    ''' </summary>
    Private Shared Function Number(ByVal box As TextBox) As Double
        Return Val(box.Text)
    End Function

    <Fact>
    Public Sub BusTemperatureStaysWithinAllowed()
        Calculate("Button1")
        Run(Sub()
                Assert.True(Nagrev.GB_res.Visible)
                Assert.Equal(1041.8625, Number(Nagrev.Text3), 6)
                Assert.Equal(99.73, Number(Nagrev.Text6), 2)
                Assert.Equal(29.73, Number(Nagrev.TextBox22), 2)
                ' TextBox21 is compared as text, so its exact form ("1000", not "1000.0") is part
                ' of what the test fixes.
                Assert.Equal("1000", Nagrev.TextBox21.Text)
                Assert.True(Nagrev.Label1.Visible)
                Assert.False(Nagrev.Label22.Visible)
                Assert.False(Nagrev.Text4.Visible)
                ' The default calculation must leave no nall.txt under the working folder's "c:",
                ' which the Ui module treats as drive C.
                Assert.False(IO.File.Exists(IO.Path.Combine(WorkFolder, "c:", "nall.txt")))
            End Sub)
    End Sub

    <Fact>
    Public Sub BusTemperatureAboveAllowedShowsWarning()
        ' With TextBox11 at 5.0, Text6 rises from 99.73 to 203.99 and TextBox21 drops from 1000 to
        ' 500. This switches the shown label from Label1 to Label22.
        Calculate("Button1", Sub() Nagrev.TextBox11.Text = "5.0")
        Run(Sub()
                Assert.Equal(203.99, Number(Nagrev.Text6), 2)
                Assert.Equal("500", Nagrev.TextBox21.Text)
                Assert.True(Nagrev.Label22.Visible)
                Assert.False(Nagrev.Label1.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ThermallyStableCrossSection()
        Calculate("Button2")
        Run(Sub()
                Assert.Equal(506.58, Number(Nagrev.Text4), 2)
                Assert.Equal(1041.8625, Number(Nagrev.Text3), 6)
                Assert.True(Nagrev.Text4.Visible)
                Assert.False(Nagrev.Text6.Visible)
            End Sub)
    End Sub

    ''' <summary>Without the hardware key the demo values apply: alloy 13 and a current of 31.5 кА.</summary>
    <Fact>
    Public Sub AllowedCurrentUsesDemoAlloyWithoutKey()
        ' TextBox18 is set to 50.0 before the click, but afterwards it reads 31.5 and Combo4 is
        ' 13. The calculation replaces both inputs.
        Calculate("Button3", Sub() Nagrev.TextBox18.Text = "50.0")
        Run(Sub()
                Assert.Equal(80.46, Number(Nagrev.Text5), 2)
                Assert.Equal("31.5", Nagrev.TextBox18.Text)
                Assert.Equal(13, Nagrev.Combo4.SelectedIndex)
                Assert.True(Nagrev.Text5.Visible)
                Assert.False(Nagrev.Text3.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub JouleIntegral()
        Calculate("Button5", Sub() Nagrev.TextBox19.Text = "3.0")
        Run(Sub()
                Assert.Equal(3026.3625, Number(Nagrev.Text3), 6)
                Assert.True(Nagrev.Text3.Visible)
                Assert.False(Nagrev.Text5.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub MissingResultIsReportedAndEarlierResultsHidden()
        Calculate("Button1")
        ' The form is calculated once before the solver is moved away. The second click must then
        ' hide GB_res and the drop-down button left from the first result, and answer exactly one
        ' message box.
        WithoutFile("TERMST_Resource/TERMST.exe",
                    Sub() Run(Sub()
                                  Nagrev.TextBox11.Text = "5.0"
                                  Nagrev.Command2.PerformClick()
                                  Assert.False(Nagrev.GB_res.Visible)
                                  Assert.False(Nagrev.ToolStripDropDownButton1.Visible)
                                  Assert.Single(Messages)
                              End Sub))
    End Sub

    <Fact>
    Public Sub CancelHidesResults()
        Calculate("Button1")
        Run(Sub()
                ' Command1 hides the results and the drop-down button and puts TextBox19 back to
                ' "1.0".
                Nagrev.Command1.PerformClick()
                Assert.False(Nagrev.GB_res.Visible)
                Assert.False(Nagrev.Command1.Visible)
                Assert.False(Nagrev.ToolStripDropDownButton1.Visible)
                Assert.Equal("1.0", Nagrev.TextBox19.Text)
            End Sub)
    End Sub
End Class
