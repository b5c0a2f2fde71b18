Imports System.Reflection

''' <summary>
''' Each test starts Form1 through StartCalculator, which wipes the stored settings and switches the
''' calculator on in the licence. It then presses buttons, sends keys or clicks menu items, and
''' reads TextBox1, the tape in ListBox1, the check marks and the status panels.
''' </summary>
Public Class CalculatorTests

    ''' <summary>
    ''' Press asserts that each button is enabled before clicking it, so this run also checks that
    ''' every key is allowed after the one before it. The sum is 66.5 + 3 = 69.5 inches, and later
    ''' tests start from that result.
    ''' </summary>
    Private Shared Sub Calculate(ByVal form As Form1)
        ' 5'-6"1/2 + 3" =
        Press(form, form.Button5, form.ButtonFeet, form.Button6, form.ButtonInches, form.Button1, form.ButtonFractions, form.Button2,
              form.ButtonPlus, form.Button3, form.ButtonInches, form.ButtonEquals)
    End Sub

    <Fact>
    Public Sub CalculationFoldsLeftToRightAndTapesEveryStep()
        Dim form As Form1 = StartCalculator()
        Calculate(form)
        ' The display puts "=" and three spaces before a result. The tape holds six items in this
        ' order: the first operand with its operator, the second operand, a rule, the total with
        ' only two spaces after "=", and two empty lines.
        Assert.Equal("=   5'-9""1/2", form.TextBox1.Text)
        Assert.Equal({"5'-6""1/2  +", "3""", "--------------------", "=  5'-9""1/2", "", ""}, form.ListBox1.Items.Cast(Of String)())

        ' No precedence: 2 + 3 * 4 is (2 + 3) * 4.
        Press(form, form.Button2, form.ButtonPlus, form.Button3, form.ButtonTimes, form.Button4, form.ButtonEquals)
        ' (2 + 3) * 4 gives 20 inches, shown as 1'-8". With precedence the answer would have been
        ' 14".
        Assert.Equal("=   1'-8""", form.TextBox1.Text)

        ' A negative result carries on whole: -1'-6" + 1" is -1'-5".
        Press(form, form.Button2, form.ButtonMinus, form.Button2, form.Button0, form.ButtonEquals, form.ButtonPlus, form.Button1, form.ButtonEquals)
        ' 2 - 20 gives -18 inches. Plus then takes that result as its first operand, and -18 + 1 =
        ' -17.
        Assert.Equal("=   -1'-5""", form.TextBox1.Text)

        ' Clear drops the pending "7 +", so the next "2 =" gives 2" and not 9".
        Press(form, form.Button7, form.ButtonPlus, form.ButtonClear)
        Assert.Equal("", form.TextBox1.Text)
        Press(form, form.Button2, form.ButtonEquals)
        Assert.Equal("=   2""", form.TextBox1.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub EntryEnablesOnlyTheKeysThatMayFollow()
        Dim form As Form1 = StartCalculator()
        ' Before any digit is entered, units, operators, equals and copy are all off.
        Assert.False(form.ButtonFeet.Enabled Or form.ButtonPlus.Enabled Or form.ButtonEquals.Enabled Or form.ButtonCopy.Enabled)
        Press(form, form.Button5, form.ButtonFeet)
        ' After a feet mark, a second unit is refused. Inch digits, an operator or equals may
        ' follow.
        Assert.False(form.ButtonFeet.Enabled Or form.ButtonInches.Enabled Or form.Buttonmm.Enabled)
        Assert.True(form.ButtonPlus.Enabled And form.ButtonEquals.Enabled And form.Button6.Enabled)
        Press(form, form.Button6, form.ButtonInches, form.Button1, form.ButtonFractions)
        ' Inside a fraction that has no denominator yet, the expression cannot be closed, and a
        ' second fraction key is refused.
        Assert.False(form.ButtonPlus.Enabled Or form.ButtonEquals.Enabled Or form.ButtonFractions.Enabled)
        Press(form, form.Button2, form.ButtonEquals)
        Assert.True(form.ButtonCopy.Enabled And form.ButtonPlus.Enabled)
        ' After equals, copy and an operator are on, but equals cannot be pressed twice in a row.
        Assert.False(form.ButtonEquals.Enabled)
        Press(form, form.ButtonClear, form.Button2, form.Button5, form.Button4, form.Buttonmm)
        ' A millimetre entry ends the number, so no further digit and no inch mark may follow it.
        Assert.False(form.Button0.Enabled Or form.ButtonInches.Enabled)
        Assert.True(form.ButtonPlus.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub KeysDriveTheSameButtons()
        Dim form As Form1 = StartCalculator()
        ' Unshifted keys: Mono's KeyValue keeps the Shift bit, so Shift combinations match no case.
        ' Numpad plus enters inches, and adds once inches are not allowed.
        KeyUp(form, Keys.D5, Keys.OemQuotes, Keys.D6, Keys.I, Keys.D1, Keys.OemPipe, Keys.D2, Keys.Add, Keys.D3, Keys.I, Keys.Return)
        ' KeyUp calls the form's protected OnKeyUp through reflection, so these keys take the
        ' form's own key path. They reach the same result as Calculate.
        Assert.Equal("=   5'-9""1/2", form.TextBox1.Text)

        ' Backspace on a result clears; on an entry it removes the feet mark with its hyphen.
        KeyUp(form, Keys.Back)
        Assert.Equal("", form.TextBox1.Text)
        ' While numpad units are on, numpad minus acts as the feet key and adds its hyphen.
        KeyUp(form, Keys.NumPad5, Keys.Subtract)
        Assert.Equal("5'-", form.TextBox1.Text)
        KeyUp(form, Keys.Back)
        Assert.Equal("5", form.TextBox1.Text)

        ' With numpad units off, numpad minus subtracts.
        form.MenuItem26.PerformClick()
        ' Minus is now an operator: 5 - 2 = 3.
        KeyUp(form, Keys.Subtract, Keys.D2, Keys.Return)
        Assert.Equal("=   3""", form.TextBox1.Text)
        KeyUp(form, Keys.Escape)
        Assert.Equal("", form.TextBox1.Text)

        ' Answering closes each message box on its timer and returns the box texts. MenuItem9
        ' opens exactly one box.
        Dim messages As List(Of String) = Answering(Sub() form.MenuItem9.PerformClick())
        Assert.StartsWith("Numbers:", Assert.Single(messages))
        form.Close()
    End Sub

    <Fact>
    Public Sub UnitsAndRoundingAreShownSavedAndRestored()
        Dim form As Form1 = StartCalculator()
        Calculate(form)
        form.MenuItem7.PerformClick()
        ' 69.5 inches times 25.4 gives 1765.3 mm.
        Assert.Equal("=   1765.3mm", form.TextBox1.Text)
        Assert.Equal("Units: Millimeters", form.StatusBarPanel1.Text)
        form.MenuItem5.PerformClick()
        Assert.Equal("=   69.5", form.TextBox1.Text)
        ' Showing the value again adds nothing to the tape.
        Assert.Equal(6, form.ListBox1.Items.Count)

        form.MenuItem4.PerformClick()
        form.MenuItem16.PerformClick()
        ' MenuItem4 followed by MenuItem16 sets rounding to eighths.
        Assert.Equal("Round: 1/8""", form.StatusBarPanel2.Text)
        Press(form, form.ButtonClear, form.Button1, form.ButtonDivide, form.Button3, form.ButtonEquals)
        ' 1 / 3 = 0.333 inches, and 0.333 * 8 = 2.67 rounds to 3, giving 3/8.
        Assert.Equal("=   0""3/8", form.TextBox1.Text)
        form.MenuItem6.PerformClick()
        form.Close()

        ' False skips the reset, so the calculator reads the settings saved when the last form
        ' closed.
        form = StartCalculator(False)
        Assert.True(form.MenuItem6.Checked And form.MenuItem16.Checked)
        Assert.Equal("Units: Decimal Feet", form.StatusBarPanel1.Text)
        ' The module field intRound holds the restored rounding denominator.
        Assert.Equal(8, intRound)
        form.Close()
    End Sub

    <Fact>
    Public Sub CopyPutsTheResultOnTheClipboard()
        Dim form As Form1 = StartCalculator()
        Calculate(form)
        form.ButtonCopy.PerformClick()
        ' Copy leaves out the "=" prefix of the display.
        Assert.Equal("5'-9""1/2", Clipboard.GetText())

        form.MenuItem23.PerformClick()
        form.MenuItem24.PerformClick()
        form.ButtonCopy.PerformClick()
        ' With MenuItem23 and MenuItem24 both checked, Copy gives the bare number and hides the
        ' window.
        Assert.Equal("69.5", Clipboard.GetText())
        Assert.False(form.Visible)
        form.Close()

        ' Both options come back at the next start.
        form = StartCalculator(False)
        Assert.True(form.MenuItem23.Checked And form.MenuItem24.Checked)
        form.Close()
    End Sub

    <Fact>
    Public Sub WindowOptionsActAndComeBackAtTheNextStart()
        Dim form As Form1 = StartCalculator()
        form.MenuItem28.PerformClick()
        ' MenuItem28 widens the form from 244 to 364 so that Panel2 lies inside the client area. A
        ' second click moves the panel back past the right edge.
        Assert.Equal(364, form.Width)
        Assert.True(form.Panel2.Right <= form.ClientSize.Width)
        form.MenuItem28.PerformClick()
        Assert.Equal(244, form.Width)
        Assert.True(form.Panel2.Left >= form.ClientSize.Width)

        form.MenuItem29.PerformClick()
        ' MenuItem29 shrinks the height to 104 and keeps TextBox1 above the status bar. While the
        ' form is shrunk, MenuItem28 is disabled.
        Assert.Equal(104, form.Height)
        Assert.False(form.MenuItem28.Enabled)
        Assert.True(form.TextBox1.Bottom <= form.ClientSize.Height - form.StatusBar1.Height)
        form.MenuItem29.PerformClick()
        Assert.Equal(300, form.Height)
        Assert.True(form.MenuItem28.Enabled)

        Calculate(form)
        form.Button10.PerformClick()
        ' Button10 empties the tape.
        Assert.Equal(0, form.ListBox1.Items.Count)

        form.Location = New Point(40, 50)
        form.MenuItem28.PerformClick()
        ' Exit through MenuItem2 saves the location and the widened state, then disposes the form.
        form.MenuItem2.PerformClick()
        Assert.True(form.IsDisposed)

        form = StartCalculator(False)
        Assert.Equal(New Point(40, 50), form.Location)
        Assert.Equal(New Size(364, 300), form.Size)
        Assert.True(form.MenuItem28.Checked)
        ' MenuItem35 moves the window back to the screen origin.
        form.MenuItem35.PerformClick()
        Assert.Equal(New Point(0, 0), form.Location)
        form.Close()
    End Sub

    <Fact>
    Public Sub TrayAndRegisteredOptionsAreRefusedInTheTrial()
        Dim form As Form1 = StartCalculator()
        ' This stores 0 for the calculator after the start has enabled it, so the three options
        ' below are refused, each with its own message in this order.
        fncLicenseOption("CalculatorEnabled", True, 0)
        Dim messages As List(Of String) = Answering(
            Sub()
                form.MenuItem22.PerformClick()
                form.MenuItem33.PerformClick()
                form.MenuItem30.PerformClick()
            End Sub)
        Assert.Equal({"This Option Can Not Be Set In The Evaluation Version!",
                      "This Option Can Not Be Changed In the Trial Version!",
                      "Hiding to Tray is Not Allowed In The Trial Version"}, messages)
        Assert.False(form.MenuItem22.Checked)
        ' Because of the refusal, the window stays on top and stays visible.
        Assert.True(form.TopMost)
        Assert.True(form.Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub RegisteredTrayAndWindowOptionsAct()
        Dim form As Form1 = StartCalculator()
        ' With the calculator enabled, MenuItem33 turns TopMost off and MenuItem30 toggles
        ' visibility.
        form.MenuItem33.PerformClick()
        Assert.False(form.TopMost)
        form.MenuItem30.PerformClick()
        Assert.False(form.Visible)
        form.MenuItem30.PerformClick()
        Assert.True(form.Visible)
        ' A left click on the tray icon does the same.
        Dim trayClick = Sub() GetType(NotifyIcon).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        trayClick()
        Assert.False(form.Visible)
        trayClick()
        Assert.True(form.Visible)

        ' Close To Tray hides the window instead of closing it, and Exit still closes it.
        form.MenuItem22.PerformClick()
        form.Close()
        Assert.False(form.Visible Or form.IsDisposed)
        form.MenuItem2.PerformClick()
        Assert.True(form.IsDisposed)

        form = StartCalculator(False)
        Assert.True(form.MenuItem22.Checked)
        ' MenuItem22's check is restored, and TopMost stays off after the restart.
        Assert.False(form.MenuItem33.Checked)
        form.MenuItem2.PerformClick()
    End Sub

End Class
