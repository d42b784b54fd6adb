''' <summary>The main window's own rules: the layout of each kind, alloys and the input checks.</summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Closes every form and clears the queued answers and messages after each test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    ''' <summary>Types text into a box and leaves it, as a user does, so that its Validating runs.</summary>
    Private Shared Sub Enter(ByVal box As TextBox, ByVal text As String)
        ' Focus is moved into the box and then to Command2, so the box loses focus and its
        ' Validating handler runs. Setting Text alone would not raise Validating.
        box.Focus()
        box.Text = text
        Nagrev.Command2.Focus()
    End Sub

    <Fact>
    Public Sub KindAndProfileShowTheFieldsTheyNeed()
        Run(Sub()
                OpenNew("Button1")
                ' Profile index 1 must show TextBox10 and TextBox8 and hide TextBox12, TextBox9
                ' and TextBox7. The kind changes below then hide the profile fields again.
                Nagrev.ComboBox1.SelectedIndex = 1
                Assert.True(Nagrev.TextBox10.Visible)
                Assert.True(Nagrev.TextBox8.Visible)
                Assert.False(Nagrev.TextBox12.Visible)
                Assert.False(Nagrev.TextBox9.Visible)
                Assert.False(Nagrev.TextBox7.Visible)

                ' The cross-section kind needs no profile, the Joule integral neither bus nor alloy.
                Nagrev.ToolStripComboBox1.SelectedIndex = 1
                Assert.False(Nagrev.ComboBox1.Visible)
                Assert.False(Nagrev.TextBox10.Visible)
                Assert.True(Nagrev.TextBox6.Visible)
                Nagrev.ToolStripComboBox1.SelectedIndex = 3
                Assert.False(Nagrev.GroupBox1.Visible)
                Assert.False(Nagrev.GroupBox2.Visible)
                Assert.True(Nagrev.TextBox19.Visible)
                Assert.True(Nagrev.TextBox18.Visible)

                ' The allowed-current kind locks the demo alloy.
                Nagrev.ToolStripComboBox1.SelectedIndex = 2
                Assert.False(Nagrev.TextBox18.Visible)
                ' Kind 2 forces Combo4 to index 13 and disables it, and Text1 gets that alloy's
                ' resistivity. This is the same alloy the calculation test sees without the key.
                Assert.Equal(13, Nagrev.Combo4.SelectedIndex)
                Assert.False(Nagrev.Combo4.Enabled)
                Assert.Equal("0.0000000350", Nagrev.Text1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AlloyLoadsAndLocksItsPropertiesUntilManualInput()
        Run(Sub()
                OpenNew("Button1")
                ' Index 1 fills Text1, TextBox1 and TextBox4 from the alloy's file and disables
                ' the property boxes. Index 0 re-enables them but keeps the values already loaded.
                Nagrev.Combo4.SelectedIndex = 1
                Assert.Equal("Медь М1", Nagrev.Combo4.Text)
                Assert.Equal("0.0000000172", Nagrev.Text1.Text)
                Assert.Equal("385.0", Nagrev.TextBox1.Text)
                Assert.Equal("8940.0", Nagrev.TextBox4.Text)
                Assert.False(Nagrev.Text1.Enabled)
                Assert.False(Nagrev.TextBox4.Enabled)

                Nagrev.Combo4.SelectedIndex = 0
                Assert.True(Nagrev.Text1.Enabled)
                Assert.True(Nagrev.TextBox4.Enabled)
                Assert.Equal("0.0000000172", Nagrev.Text1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub AlloyWithoutItsFileLeavesThePropertiesAsTheyAre()
        ' With Alloy3.txt moved away, choosing index 3 must keep Text1 at its starting value and
        ' enabled, and no exception may reach Run.
        WithoutFile("TERMST_Resource/Alloy/Alloy3.txt",
                    Sub() Run(Sub()
                                  OpenNew("Button1")
                                  Nagrev.Combo4.SelectedIndex = 3
                                  Assert.Equal("0.0000000571", Nagrev.Text1.Text)
                                  Assert.True(Nagrev.Text1.Enabled)
                              End Sub))
    End Sub

    <Fact>
    Public Sub ResistivityOutOfRangeIsClampedAndReported()
        Run(Sub()
                OpenNew("Button1")
                ' 0.00001 is above the hard limit, so it is replaced by "0.0000051" with one
                ' "ВНИМАНИЕ ОШИБКА!!!" message. 0.00000001 below is inside the hard range and is
                ' kept with a notice only.
                Enter(Nagrev.Text1, "0.00001")
                Assert.Equal("0.0000051", Nagrev.Text1.Text)
                Assert.Single(Messages, Function(m) m.StartsWith("ВНИМАНИЕ ОШИБКА!!!"))

                ' Inside the hard range but outside the usual one: a notice only.
                Messages.Clear()
                Enter(Nagrev.Text1, "0.00000001")
                Assert.Equal("0.00000001", Nagrev.Text1.Text)
                Assert.Single(Messages, Function(m) m.StartsWith("ОБРАТИТЕ ВНИМАНИЕ"))
            End Sub)
    End Sub

    <Fact>
    Public Sub NonPositiveValueGetsDefaultAndWholeNumberGetsDecimal()
        Run(Sub()
                OpenNew("Button1")
                ' Zero is not positive, so TextBox19 becomes "3.0" and one message is shown. A
                ' whole number such as 250 only gains ".0" and shows no message.
                Enter(Nagrev.TextBox19, "0")
                Assert.Equal("3.0", Nagrev.TextBox19.Text)
                Assert.Single(Messages)

                Messages.Clear()
                Enter(Nagrev.TextBox13, "250")
                Assert.Equal("250.0", Nagrev.TextBox13.Text)
                Assert.Empty(Messages)

                ' A comma is read as the decimal point, as in "2,5".
                Enter(Nagrev.TextBox19, "2,5")
                Assert.Equal("2.5", Nagrev.TextBox19.Text)
            End Sub)
    End Sub
End Class
