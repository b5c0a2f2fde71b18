' Runs a tape calculator that works on inch values. fncDoCalc folds the display into a pending
' expression held in strExpression and hands it to parse. It then shows the result in the unit
' chosen by intUnitType and logs each step to the ListBox1 tape. fncSendKey appends typed keys to
' TextBox1, and both it and fncDoCalc end by calling fncButtonStates, which enables only the
' buttons that can follow the current display text. The shared bolClear flag links them: fncDoCalc
' sets it after every calculation so the next key replaces the shown result. Option Compare Text
' makes every = and Like test here ignore case, and menu choices are persisted with SaveSetting
' under "TelreNix", "Calculator".
Option Compare Text
Option Explicit On 

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Global Variable Declarations "

#End Region

#Region " Declorations "

#Region " TextBox Buttons "

#End Region

#End Region

#Region " Form Controls "

#Region " Calculator "

    ''' <summary>
    ''' Takes the pressed operator. "Clear" wipes the display, an empty string only reshows the
    ''' current value in the active unit, and any other operator, "=" included, combines the display
    ''' with strExpression. Chains collapse left to right. With 12 shown, "+" sends "12" to parse
    ''' and leaves strExpression as "12 + ". With 5 then shown, "*" sends "12 + 5", so parse
    ''' receives the previous result, one operator and the new operand.
    ''' </summary>
    Public Function fncDoCalc(ByVal strOperator As String)

        Dim strValue1 As String
        Dim strValue2 As String
        Dim strResult As String
        ' Captured before strOperator is overwritten below. In reformat mode strOperator takes the
        ' old display prefix, possibly "=", and this flag is what stops the tape logging at the
        ' end from treating the reformat as a new calculation.
        Dim bolReformat As Boolean = (strOperator = "")

        strValue1 = ""
        strResult = ""


        If strOperator = "Clear" Then
            strResult = ""
        ElseIf strOperator = "" Then

            strValue1 = TextBox1.Text
            If strValue1 = "" Then Exit Function

            ' Text from an earlier step starts with an operator, a space, then the value, e.g. "=
            ' 17". The brackets in "[*] *" are needed because a bare * is a Like wildcard. The
            ' value is cut after the first two characters and trimmed, and the operator character
            ' is kept in strValue2 so it can be shown again.
            If (strValue1 Like "= *" Or strValue1 Like "/ *" Or strValue1 Like "[*] *" Or strValue1 Like "- *" Or strValue1 Like "+ *") Then
                strResult = Strings.Right(strValue1, strValue1.Length - 2)
                strResult = Trim(strResult)
                strValue2 = Strings.Left(strValue1, 1)
            Else
                ' Entries with no operator prefix are used as they are; strValue2 is then never
                ' assigned and the redisplay carries no operator.
                strResult = strValue1
            End If


            ' The value goes through fncConvertFeetAndInchesToDecimal so the Select Case below
            ' works from the same numeric form a calculation produces.
            strResult = fncConvertFeetAndInchesToDecimal(strResult, False)
            ' The shown value is also the operand that is reformatted below.
            strValue1 = strResult

        Else
            strValue1 = TextBox1.Text

            ' "*'?" matches text ending in an apostrophe and one more character, such as "5'-";
            ' for a minus press every "'-" is removed, so "5'-" becomes "5".
            If strOperator = "-" And (strValue1 Like "*'?") Then

                strValue1 = Replace(strValue1, "'-", "")

            End If

            ' A trailing slash is an unfinished fraction; every slash in the text is removed, so
            ' "5 3/" becomes "5 3".
            If strValue1 Like "*/" Then
                strValue1 = Replace(strValue1, "/", "")
            End If

            ' A display starting with "=" is a previous result reused as the first operand, which
            ' fncButtonStates allows by keeping operators on; every "=" is removed, so "=   17"
            ' becomes "17" after the Trim.
            If strValue1 Like "=*" Then
                strValue1 = Replace(strValue1, "=", "")
            End If

            strValue1 = Trim(strValue1)

            ' An empty display counts as zero, so "=" pressed straight after "12 + " evaluates "12
            ' + 0".
            If strValue1 = "" Then strValue1 = 0

            strValue1 = fncConvertFeetAndInchesToDecimal(strValue1, False)

            ' strExpression is empty for the first operand, so parse gets either just "12" or a
            ' pending result, operator and operand such as "12 + 5".
            strResult = parse(strExpression & strValue1)

        End If


        ' "=" and "Clear" end the chain by emptying strExpression, so the next operator starts
        ' from the shown value alone.
        If strOperator = "=" Or strOperator = "Clear" Then
            strExpression = ""
        ElseIf strOperator = "" Then
            ' A reformat leaves strExpression untouched and reuses the operator taken from the old
            ' prefix, so "=   17" keeps its "=" after a unit change.
            strOperator = strValue2
        Else
            strExpression = strResult & " " & strOperator & " "
        End If
        ' Makes the next fncSendKey call wipe the shown result before appending the first new key.
        bolClear = True


        If strResult = "" Then
            TextBox1.Text = ""
        Else

            ' Values stay in inches and are converted only for display. strValue1 is converted too
            ' so the tape shows the operand in the same unit. The display is the operator, three
            ' spaces and the value, which gives the two-character prefix that the reformat branch
            ' and fncButtonStates test for.
            Select Case intUnitType
                Case 0
                    ' Unit 0 formats feet and inches, passing intRound, the denominator chosen in
                    ' the Round menu.
                    strResult = fncConvertDecimalToFeetAndInches(Val(strResult), intRound, False)
                    strValue1 = fncConvertDecimalToFeetAndInches(Val(strValue1), intRound, False)

                    TextBox1.Text = strOperator & "   " & strResult
                Case 1
                    TextBox1.Text = strOperator & "   " & strResult
                Case 2
                    ' Unit 2 shows decimal feet: 18 inches becomes parse("18 / 12"), giving 1.5,
                    ' shown as "1.5'-".
                    strResult = parse(strResult & " / 12") & "'-"
                    strValue1 = parse(strValue1 & " / 12") & "'-"

                    TextBox1.Text = strOperator & "   " & strResult
                Case 3
                    ' Unit 3 shows millimetres at 25.4 mm per inch rounded to six decimals, with
                    ' an empty value first replaced by 0: 2 inches gives "2 * 25.4", shown as
                    ' "50.8mm".
                    strResult = Math.Round(parse(CStr(IIf(strResult = "", 0, strResult) & " * 25.4")), 6) & "mm"
                    strValue1 = Math.Round(parse(CStr(IIf(strValue1 = "", 0, strValue1) & " * 25.4")), 6) & "mm"

                    TextBox1.Text = strOperator & "   " & strResult
            End Select

        End If


        ' A finished calculation logs the last operand, a rule line, the result and two blank
        ' lines that separate it from the next one. Other operators log the operand followed by
        ' its operator. A reformat only shows the value again and logs nothing.
        If strOperator = "=" And Not bolReformat Then
            ListBox1.Items.Add(strValue1)
            ListBox1.Items.Add("--------------------")
            ListBox1.Items.Add("=  " & strResult)
            ListBox1.Items.Add("")
            ListBox1.Items.Add("")
        ElseIf strValue1 <> "" And Not bolReformat Then
            ' Needs a non-empty operand, so "Clear", which leaves strValue1 empty, adds no tape
            ' line.
            ListBox1.Items.Add(strValue1 & "  " & strOperator)
        End If
        ' Scrolls the tape to its last line; on an empty tape this sets -1, which clears the
        ' selection.
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1

        ' fncButtonStates below moves focus again to ButtonNothing if equals ends up disabled.
        ButtonEquals.Focus()

        'update all the buttons
        fncButtonStates(Nothing, Nothing)

    End Function

#Region " TextBox1 "

    ''' <summary>
    ''' Appends one key's text to the display. While bolClear is set from the last calculation, the
    ''' first key replaces the shown result; later keys append until the next calculation.
    ''' </summary>
    Private Function fncSendKey(ByVal strKey As String)
        If bolClear = True Then
            TextBox1.Text = ""
            bolClear = False
        End If
        TextBox1.Text = TextBox1.Text & strKey

        ButtonEquals.Focus()
        fncButtonStates(Nothing, Nothing)
    End Function

#End Region

#Region " Note/Tape Pad "

#End Region

#End Region

#Region " Buttons "

#Region " User Controls "

    ''' <summary>
    ''' resets the state of every one of the buttons changing them by what information is entered into the TextBox1
    ''' </summary>
    ''' <param name="sender">user control sends the object that called the function</param>
    ''' <param name="e">user control sends the event that called the function</param>
    ''' <remarks></remarks>
    Private Function fncButtonStates(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' All buttons start enabled except Copy. The Like tests below run in order and override
        ' these flags, so a later match wins over an earlier one; for example, "*#'?" turns
        ' operators back on.
        Dim bolButtonFeet As Boolean = True
        Dim bolButtonInches As Boolean = True
        Dim bolButtonFractions As Boolean = True
        Dim bolButtonPoint As Boolean = True
        Dim bolButtonMmm As Boolean = True
        Dim bolButtonCopy As Boolean = False

        Dim bolButtonMisc As Boolean = True
        Dim bolButtonEquals As Boolean = True
        Dim bolButtonNum As Boolean = True


        '''''' Most will be disabled by default .......
        If TextBox1.Text = "" Then
            ' With an empty display only the digits and the point stay usable.
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonMisc = False
            bolButtonEquals = False
            bolButtonMmm = False
        End If

        ' A trailing point such as "5." needs a digit next, so only the digit buttons are left on.
        If TextBox1.Text Like "*." Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonPoint = False
            bolButtonMisc = False
            bolButtonEquals = False
            bolButtonMmm = False
        End If
        ' Once a digit follows the point, e.g. "5.2", no second point and no fraction are allowed.
        If TextBox1.Text Like "*.#*" Then
            bolButtonFractions = False
            bolButtonPoint = False
        End If
        ' A digit, an apostrophe and one more character at the end, e.g. "5'-", is a complete feet
        ' value: operators and equals come on and further units go off.
        If TextBox1.Text Like "*#'?" Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonPoint = False
            bolButtonMisc = True
            bolButtonEquals = True
            bolButtonMmm = False
        End If
        ' Decimal feet such as "5.5'-" are complete and also take no more digits.
        If TextBox1.Text Like "*.#'?" Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonPoint = False
            bolButtonMisc = True
            bolButtonEquals = True
            bolButtonNum = False
            bolButtonMmm = False
        End If
        ' After feet with inches begun, e.g. "5'-3", feet, fractions and mm are no longer offered.
        If TextBox1.Text Like "*#'?#*" Then
            bolButtonFeet = False
            bolButtonFractions = False
            bolButtonMmm = False
        End If
        ' Matches text ending in the inch mark, e.g. 5"; inches are finished, so no units and no
        ' point.
        If TextBox1.Text Like "*""" Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonPoint = False
            bolButtonMmm = False
        End If
        ' A digit after the inch mark, e.g. 5"3, starts a fraction, so only Fractions and the
        ' digits stay on.
        If TextBox1.Text Like "*""#*" Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = True
            bolButtonPoint = False
            bolButtonMisc = False
            bolButtonEquals = False
            bolButtonMmm = False
        End If
        ' A trailing slash such as "3/" waits for the denominator digits.
        If TextBox1.Text Like "*/" Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonPoint = False
            bolButtonMisc = False
            bolButtonEquals = False
            bolButtonMmm = False
        End If
        ' A digit after the slash, e.g. "3/4", completes the fraction and allows operators and
        ' equals again.
        If TextBox1.Text Like "*/#*" Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonPoint = False
            bolButtonMisc = True
            bolButtonEquals = True
            bolButtonMmm = False
        End If
        ' A millimetre entry is closed: digits and every unit button are off.
        If TextBox1.Text Like "*mm" Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonPoint = False
            bolButtonNum = False
            bolButtonMmm = False
        End If

        ' The first two characters show whether the display holds a result ("= ") or a value
        ' carried after an operator ("+ ", "- ", "* ", "/ "), as written by fncDoCalc.
        Dim strStartCharacters As String = Strings.Left(TextBox1.Text, 2)
        ' A shown result can be copied or carried into a new operator, but equals is off for it.
        If strStartCharacters = "= " Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonMisc = True
            bolButtonEquals = False
            bolButtonMmm = False

            bolButtonCopy = True
        ElseIf strStartCharacters = "+ " OrElse strStartCharacters = "- " OrElse strStartCharacters = "* " OrElse strStartCharacters = "/ " Then
            ' After an operator the shown value waits for a new number, so only the digit and
            ' point buttons can remain on.
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonMisc = False
            bolButtonEquals = False
            bolButtonMmm = False
            bolButtonCopy = False

            bolButtonPoint = True
        End If

        'Stops the user from doing not neeeded calculations 
        If Strings.Right(strExpression, 2) = "* " Then
            ' A pending multiply or divide, strExpression ending in "* " or "/ ", takes a plain
            ' number, so the unit buttons are turned off.
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonMmm = False
        End If
        If Strings.Right(strExpression, 2) = "/ " Then
            bolButtonFeet = False
            bolButtonInches = False
            bolButtonFractions = False
            bolButtonMmm = False
        End If

        ''''''''''''''

        If TextBox1.Text Like "+ *mm" Then
            ' An operator-prefixed value ending in mm is a carried result rather than a typed mm
            ' entry, so digits come back after the "*mm" test turned them off.
            bolButtonNum = True
        End If
        If TextBox1.Text Like "- *mm" Then
            bolButtonNum = True
        End If
        If TextBox1.Text Like "* *mm" Then
            bolButtonNum = True
        End If
        If TextBox1.Text Like "/ *mm" Then
            bolButtonNum = True
        End If


        ' The four operator buttons share one flag.
        ButtonFeet.Enabled = bolButtonFeet
        ButtonInches.Enabled = bolButtonInches
        ButtonFractions.Enabled = bolButtonFractions
        Buttonmm.Enabled = bolButtonMmm

        ButtonTimes.Enabled = bolButtonMisc
        ButtonDivide.Enabled = bolButtonMisc
        ButtonMinus.Enabled = bolButtonMisc
        ButtonPlus.Enabled = bolButtonMisc
        ButtonEquals.Enabled = bolButtonEquals
        ButtonPoint.Enabled = bolButtonPoint

        Button0.Enabled = bolButtonNum
        Button1.Enabled = bolButtonNum
        Button2.Enabled = bolButtonNum
        Button3.Enabled = bolButtonNum
        Button4.Enabled = bolButtonNum
        Button5.Enabled = bolButtonNum
        Button6.Enabled = bolButtonNum
        Button7.Enabled = bolButtonNum
        Button8.Enabled = bolButtonNum
        Button9.Enabled = bolButtonNum

        ButtonCopy.Enabled = bolButtonCopy


        ' Keeps focus off a disabled equals button by moving it to ButtonNothing.
        If ButtonEquals.Enabled = True Then
            ButtonEquals.Focus()
        Else
            ButtonNothing.Focus()
        End If

    End Function


#End Region

#Region " Digits (0-9) "

#End Region

#Region " Points and Minus "

#End Region

#Region " Operators "

#Region " Modifers "

#Region " mm "

#End Region

#Region " """

#End Region

#End Region

#Region " = "

#End Region

#Region " Standard Operators "

#Region " / "

#End Region

#Region " + "

#End Region

#Region " - "

#End Region

#Region " * "

#End Region

#End Region

#End Region

#End Region

#End Region

#Region " Menu "

#Region " Round "

    ''' <summary>
    ''' Each Round item stores its denominator in intRound, from 1 for whole inches up to 256, and
    ''' saves it as text. It also shows the choice in the status bar and unchecks the other eight
    ''' items, leaving only the clicked one checked.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click

        intRound = 1
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1"""
        MenuItem13.Checked = True
        MenuItem14.Checked = False
        MenuItem15.Checked = False
        MenuItem16.Checked = False
        MenuItem17.Checked = False
        MenuItem18.Checked = False
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = False

    End Sub
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click

        intRound = 2
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1/2"""
        MenuItem13.Checked = False
        MenuItem14.Checked = True
        MenuItem15.Checked = False
        MenuItem16.Checked = False
        MenuItem17.Checked = False
        MenuItem18.Checked = False
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = False

    End Sub
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click

        intRound = 4
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1/4"""
        MenuItem13.Checked = False
        MenuItem14.Checked = False
        MenuItem15.Checked = True
        MenuItem16.Checked = False
        MenuItem17.Checked = False
        MenuItem18.Checked = False
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = False

    End Sub
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click

        intRound = 8
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1/8"""
        MenuItem13.Checked = False
        MenuItem14.Checked = False
        MenuItem15.Checked = False
        MenuItem16.Checked = True
        MenuItem17.Checked = False
        MenuItem18.Checked = False
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = False

    End Sub
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click

        intRound = 16
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1/16"""
        MenuItem13.Checked = False
        MenuItem14.Checked = False
        MenuItem15.Checked = False
        MenuItem16.Checked = False
        MenuItem17.Checked = True
        MenuItem18.Checked = False
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = False

    End Sub
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click

        intRound = 32
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1/32"""
        MenuItem13.Checked = False
        MenuItem14.Checked = False
        MenuItem15.Checked = False
        MenuItem16.Checked = False
        MenuItem17.Checked = False
        MenuItem18.Checked = True
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = False

    End Sub
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click

        intRound = 64
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1/64"""
        MenuItem13.Checked = False
        MenuItem14.Checked = False
        MenuItem15.Checked = False
        MenuItem16.Checked = False
        MenuItem17.Checked = False
        MenuItem18.Checked = False
        MenuItem19.Checked = True
        MenuItem20.Checked = False
        MenuItem21.Checked = False

    End Sub
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click

        intRound = 128
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1/128"""
        MenuItem13.Checked = False
        MenuItem14.Checked = False
        MenuItem15.Checked = False
        MenuItem16.Checked = False
        MenuItem17.Checked = False
        MenuItem18.Checked = False
        MenuItem19.Checked = False
        MenuItem20.Checked = True
        MenuItem21.Checked = False

    End Sub
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click

        ' 256 is the finest rounding the menu offers.
        intRound = 256
        SaveSetting("TelreNix", "Calculator", "Round", intRound.ToString)
        StatusBarPanel2.Text = "Round: 1/256"""
        MenuItem13.Checked = False
        MenuItem14.Checked = False
        MenuItem15.Checked = False
        MenuItem16.Checked = False
        MenuItem17.Checked = False
        MenuItem18.Checked = False
        MenuItem19.Checked = False
        MenuItem20.Checked = False
        MenuItem21.Checked = True

    End Sub

#End Region

#Region " Copy As Decimal "

    ''' <summary>
    ''' Flips the check mark and stores the new state as "True" or "False" under CopyAsDecimal.
    ''' </summary>
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click

        If MenuItem23.Checked = True Then
            MenuItem23.Checked = False
        Else
            MenuItem23.Checked = True
        End If

        SaveSetting("TelreNix", "Calculator", "CopyAsDecimal", MenuItem23.Checked.ToString)

    End Sub

#End Region

    ''' <summary>
    ''' Same toggle-and-save pattern, stored under HideAfterCopy.
    ''' </summary>
    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click

        If MenuItem24.Checked = True Then
            MenuItem24.Checked = False
        Else
            MenuItem24.Checked = True
        End If

        SaveSetting("TelreNix", "Calculator", "HideAfterCopy", MenuItem24.Checked.ToString)

    End Sub

    ''' <summary>
    ''' Same toggle-and-save pattern, stored under DisableNumpadUnits.
    ''' </summary>
    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click

        If MenuItem26.Checked = True Then
            MenuItem26.Checked = False
        Else
            MenuItem26.Checked = True
        End If

        SaveSetting("TelreNix", "Calculator", "DisableNumpadUnits", MenuItem26.Checked.ToString)

    End Sub

#Region " Compact Mode "

    ''' <summary>
    ''' Compact mode shrinks the form to 244 by 104 and unchecks and disables the tape option, so
    ''' the wider tape layout can't be chosen while compact. Leaving restores height 300 but keeps
    ''' width 244, and the tape stays hidden until MenuItem28 is checked again. ShowTape is saved
    ''' too because entering compact mode may have changed it.
    ''' </summary>
    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click

        If MenuItem29.Checked = False Then

            MenuItem29.Checked = True
            Me.Height = 104
            Me.Width = 244
            MenuItem28.Checked = False
            MenuItem28.Enabled = False

        Else

            MenuItem29.Checked = False
            Me.Height = 300
            MenuItem28.Enabled = True

        End If
        SaveSetting("TelreNix", "Calculator", "CompactMode", MenuItem29.Checked.ToString)
        SaveSetting("TelreNix", "Calculator", "ShowTape", MenuItem28.Checked.ToString)
    End Sub

#End Region

    ''' <summary>
    ''' Width 364 makes room for the tape; 244 hides it and matches the compact width.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click

        If MenuItem28.Checked = False Then
            MenuItem28.Checked = True
            Me.Width = 364
        Else
            MenuItem28.Checked = False
            Me.Width = 244
        End If
        SaveSetting("TelreNix", "Calculator", "ShowTape", MenuItem28.Checked.ToString)

    End Sub

#Region " Clear Tape "

    ''' <summary>
    ''' Clears only the tape; strExpression and the display are unchanged.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ListBox1.Items.Clear()

    End Sub

#End Region

#Region " Browser "

    ''' <summary>
    ''' fncLicenseOption must return 1 for this feature. The browser form is created on first use
    ''' and the same instance is shown on later clicks.
    ''' </summary>
    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click

        If fncLicenseOption("BrowserEnabled", False, 1) = 1 Then
            If frm_Browser Is Nothing Then
                frm_Browser = New frmBrowser()
            End If
            frm_Browser.Show()
        Else
            MsgBox("This Feature Is Currently Under Construction")
        End If

    End Sub

#End Region


#Region " Tray "

#Region " Left Click, single click [functions like clicking on MenuItem30] "

    ''' <summary>
    ''' Left clicks on the tray icon toggle the window only while frmReg is Nothing; a license
    ''' result of 0 shows a message instead.
    ''' </summary>
    Private Sub NotifyIcon1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseUp

        If frmReg Is Nothing Then

            If e.Button = MouseButtons.Left Then

                If fncLicenseOption("CalculatorEnabled", False, 1) = 0 Then
                    MsgBox("Hiding to Tray is Not Allowed In The Trial Version", MsgBoxStyle.Information)
                    Exit Sub
                End If

                If Me.Visible = True Then
                    Me.Hide()
                Else
                    Me.Show()
                End If

            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Same toggle as the tray icon, but the license check runs before the frmReg check, so the
    ''' trial message appears even while frmReg is open.
    ''' </summary>
    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click

        If fncLicenseOption("CalculatorEnabled", False, 1) = 0 Then
            MsgBox("Hiding to Tray is Not Allowed In The Trial Version", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not frmReg Is Nothing Then Exit Sub

        If Me.Visible = True Then
            Me.Hide()
        Else
            Me.Show()
        End If

    End Sub


#End Region

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click

        ' Same create-once-and-reuse pattern as the browser, gated on ToolboxEnabled.
        If fncLicenseOption("ToolboxEnabled", False, 1) = 1 Then
            If frm_Toolbox Is Nothing Then
                frm_Toolbox = New frmToolbox()
            End If
            frm_Toolbox.Show()
        Else
            MsgBox("This Feature Is Currently Under Construction")
        End If
    End Sub

#Region " Topmost "

    '''''' Possible Bug if a user disables topmost in the registry the value wont be the other way arround
    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click

        ' With CalculatorEnabled at 0 the option is left as it is.
        If fncLicenseOption("CalculatorEnabled", False, 1) = 0 Then
            MsgBox("This Option Can Not Be Changed In the Trial Version!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The check mark and Me.TopMost are flipped together and the new state is saved as text.
        If MenuItem33.Checked = True Then
            MenuItem33.Checked = False
            Me.TopMost = False
        Else
            MenuItem33.Checked = True
            Me.TopMost = True
        End If
        SaveSetting("TelreNix", "Calculator", "TopMost", MenuItem33.Checked.ToString)

    End Sub

#End Region

#Region " Reset Position "

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click

        ' This moves the form to (0, 0), the top-left of the primary screen.
        Me.Location = New Point(0, 0)

    End Sub

#End Region

#Region " Exit (Saving Setting) "

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click

        ' Saved before Application.Exit closes the forms, unless the form is minimized. The numbers
        ' are passed in and stored as text.
        If WindowState <> FormWindowState.Minimized Then
            SaveSetting("TelreNix", "Calculator", "SizeWidth", Size.Width)
            SaveSetting("TelreNix", "Calculator", "SizeHeight", Size.Height)
            SaveSetting("TelreNix", "Calculator", "LocationX", Location.X)
            SaveSetting("TelreNix", "Calculator", "LocationY", Location.Y)
        End If

        MenuItem22.Checked = False
        Application.Exit()

    End Sub

#End Region

#Region " Purchase "

    ''' <summary>
    ''' A new frmPurchase is built on each click and shown modally, blocking this form until it
    ''' closes.
    ''' </summary>
    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem39.Click
        frm_Purchase = New frmPurchase()
        frm_Purchase.ShowDialog()
    End Sub

#End Region

#Region " Info "

#End Region

#End Region
End Class
