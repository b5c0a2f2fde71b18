' Handles the calculator form's input and lifecycle. Digit, point and unit buttons pass their text
' to fncSendKey, while operator, equals, clear and unit-menu handlers pass an operator string to
' fncDoCalc. Form1_KeyUp turns each key release into a "modifier-keycode" string, replays the
' matching button's click handler, and then refreshes the buttons through fncButtonStates. Menu
' choices and window geometry are saved with SaveSetting and read back in Form1_Load, which also
' runs the license checks before assigning frm. Option Compare Text makes the Like and string
' Select Case tests case-insensitive, and Option Strict Off lets stored setting strings convert
' implicitly to Integer, Boolean and size fields.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	
	''' <summary>
	''' Copies the display to the clipboard as plain text, without the result marker, and optionally
	''' in decimal form.
	''' </summary>
	Private Sub ButtonCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonCopy.Click
		
		Dim strTemp As String = ""
		strTemp = TextBox1.Text

		' Replace removes every "=" in the text, not only the leading one, so "= 12' 3""" becomes
		' " 12' 3""" and Trim then strips the space.
		If strTemp Like "=*" Then
			strTemp = Replace(strTemp, "=", "")
		End If
        strTemp = Trim(strTemp)

        ' MenuItem23 is loaded from the CopyAsDecimal setting; the False argument is passed
        ' through unchanged to the converter.
        If MenuItem23.Checked = True Then
			strTemp = fncConvertFeetAndInchesToDecimal(strTemp, False)
		End If
		
        Clipboard.SetDataObject(strTemp)

        ' MenuItem24 mirrors the HideAfterCopy setting; hiding keeps the process running, unlike
        ' Close.
        If MenuItem24.Checked Then Me.Hide()

    End Sub
	
	
    ''' <summary>
    ''' MenuItem22 is cleared first so that Form1_Closing does not cancel the close and hide the
    ''' form. The change is not saved, so the stored CloseToTray value still applies on the next
    ''' launch.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem2.Click
        MenuItem22.Checked = False
		Me.Close()
	End Sub

	''' <summary>
	''' The help text lists the same key bindings that Form1_KeyUp handles, so a change to one
	''' should be matched in the other.
	''' </summary>
	Private Sub MenuItem9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem9.Click
		
		Dim strMessage As String
		
		strMessage = ""
		
		strMessage = "Numbers:" & vbNewLine & vbNewLine
		strMessage = strMessage & "    0 Through 9:   Numpad 0 Through 9 or Keyboard 0 Through 9" & vbNewLine & vbNewLine & vbNewLine
		
		strMessage = strMessage & "Units:" & vbNewLine & vbNewLine
		
		strMessage = strMessage & "    Feet:  Numpad Key ""-"" or Apostraphe or Keyboard Key ""f""" & vbNewLine
        strMessage = strMessage & "    Inches:  Numpad Key ""+"" or Quotation Mark or Keyboard Key ""i""" & vbNewLine
		strMessage = strMessage & "    Fractions:  Numpad Key ""/"" or Back Slash" & vbNewLine
		strMessage = strMessage & "    Millimeters:  Keyboard Key ""m""" & vbNewLine & vbNewLine & vbNewLine
		
		strMessage = strMessage & "Operators:" & vbNewLine & vbNewLine
		
		strMessage = strMessage & "    Divide:  Numpad key ""/"" or Forward Slash" & vbNewLine
		strMessage = strMessage & "    Multiply:  Numpad Key ""*"" or Asterisk" & vbNewLine
        strMessage = strMessage & "    Subtract:  Numpad Key ""-"" or Hyphen " & vbNewLine
        strMessage = strMessage & "    Add:  Numpad Key ""+"" or Keyboard Key ""+""" & vbNewLine & vbNewLine

		strMessage = strMessage & "    (Hint:  Some of the operator Keys can also be used for entering units." & vbNewLine
		strMessage = strMessage & "     Therefore, You may have to hit the key twice to use it as an operator)" & vbNewLine & vbNewLine
		
		strMessage = strMessage & "    Clear:  Escape" & vbNewLine
		strMessage = strMessage & "    Equals:  Enter Keys or ""="" Key"
		
		MsgBox(strMessage, MsgBoxStyle.OKOnly, "Calculator Help")
		
	End Sub
	
	Private Sub Form1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		
		Dim strChar, strCur As String
		
		' Str gives positive numbers a leading space, which Trim removes. Shift with the quote key
		' gives Modifiers 65536 (Keys.Shift) and KeyValue 222, so the result is "65536-222".
		' Unmodified keys start with "0-", and Ctrl or Alt combinations fall through to Case Else.
		strChar = Trim(Str(eventArgs.Modifiers)) & "-" & Trim(Str(eventArgs.KeyValue))
		
		Select Case strChar
			
			' Each digit accepts both its numpad code (96 to 105) and its top-row code (48 to 57),
			' but only while its button is enabled.
			Case "0-96", "0-48"
				If Button0.Enabled = True Then Button0_Click(eventSender, eventArgs)
				
			Case "0-97", "0-49"
				If Button1.Enabled = True Then Button1_Click(eventSender, eventArgs)
				
			Case "0-98", "0-50"
				If Button2.Enabled = True Then Button2_Click(eventSender, eventArgs)
				
			Case "0-99", "0-51"
				If Button3.Enabled = True Then Button3_Click(eventSender, eventArgs)
				
			Case "0-100", "0-52"
				If Button4.Enabled = True Then Button4_Click(eventSender, eventArgs)
				
			Case "0-101", "0-53"
				If Button5.Enabled = True Then Button5_Click(eventSender, eventArgs)
				
			Case "0-102", "0-54"
				If Button6.Enabled = True Then Button6_Click(eventSender, eventArgs)
				
			Case "0-103", "0-55"
				If Button7.Enabled = True Then Button7_Click(eventSender, eventArgs)
				
			Case "0-104", "0-56"
				If Button8.Enabled = True Then Button8_Click(eventSender, eventArgs)
				
			Case "0-105", "0-57"
				If Button9.Enabled = True Then Button9_Click(eventSender, eventArgs)
				
			' Numpad minus enters a feet mark when the feet button is enabled and MenuItem26
			' (DisableNumpadUnits) is off. Otherwise it acts as subtract, which is why the help
			' text says a second press may be needed for the operator.
			Case "0-109"
                If ButtonFeet.Enabled And Not MenuItem26.Checked Then
                    ButtonFeet_Click(eventSender, eventArgs)
                ElseIf ButtonMinus.Enabled Then
                    ButtonMinus_Click(eventSender, eventArgs)
                End If
                
            Case "0-70", "0-193", "0-222"
				If ButtonFeet.Enabled = True Then ButtonFeet_Click(eventSender, eventArgs)
				
            Case "0-189"
                If ButtonMinus.Enabled Then
                    ButtonMinus_Click(eventSender, eventArgs)
                End If
			
			Case "0-107"
                If ButtonInches.Enabled And Not MenuItem26.Checked Then
                    ButtonInches_Click(eventSender, eventArgs)
                ElseIf ButtonPlus.Enabled Then
                    ButtonPlus_Click(eventSender, eventArgs)
                End If
                
            Case "0-73", "0-32", "65536-222"
				If ButtonInches.Enabled = True Then ButtonInches_Click(eventSender, eventArgs)
				     
            ' Shift+187 is plus, while unshifted 187 (the "=" key) is routed to equals below.
            Case "65536-187"
                If ButtonPlus.Enabled Then ButtonPlus_Click(eventSender, eventArgs)
				
			' Numpad divide resolves the same way as numpad minus, choosing between fraction entry
			' and division.
			Case "0-111"
                If ButtonFractions.Enabled And Not MenuItem26.Checked Then
                    ButtonFractions_Click(eventSender, eventArgs)
                ElseIf ButtonDivide.Enabled Then
                    ButtonDivide_Click(eventSender, eventArgs)
                End If
                
            Case "0-220"
				If ButtonFractions.Enabled = True Then ButtonFractions_Click(eventSender, eventArgs)
				
            Case "0-191"
                If ButtonDivide.Enabled Then ButtonDivide_Click(eventSender, eventArgs)
				
            Case "0-13", "0-187"
				If ButtonEquals.Enabled = True Then ButtonEquals_Click(eventSender, eventArgs)
				
			Case "0-110", "0-190"
				If ButtonPoint.Enabled = True Then ButtonPoint_Click(eventSender, eventArgs)
				
			Case "0-106", "65536-56"
				If ButtonTimes.Enabled = True Then ButtonTimes_Click(eventSender, eventArgs)
				
			Case "0-77"
				If Buttonmm.Enabled = True Then Buttonmm_Click(eventSender, eventArgs)
				
			' Escape clears unconditionally, without checking whether ButtonClear is enabled.
			Case "0-27"
				ButtonClear_Click(eventSender, eventArgs)
				
			' Backspace edits the display directly instead of going through fncSendKey or
			' fncDoCalc.
			Case "0-8"
				If TextBox1.Text.Length <> 0 Then
				
					strCur = Strings.Left(TextBox1.Text, 2)
				
					' A leading "= " marks a shown result, so backspace clears the whole
					' calculation instead of removing one character.
					If strCur = "= " Then
						ButtonClear_Click(eventSender, eventArgs)
					ElseIf strCur = "/ " Or strCur = "* " Or strCur = "- " Or strCur = "+ " Then 
	                    TextBox1.Text = Strings.Right(TextBox1.Text, TextBox1.Text.Length - 2)
	                    TextBox1.Text = Trim(TextBox1.Text)
	                    strExpression = ""
	                Else
						strChar = Strings.Right(TextBox1.Text, 1)
					
						' The feet button inserts the two characters "'-", so both are removed
						' together; "6'-" becomes "6".
						If strChar = "-" Then
							TextBox1.Text = Strings.Left(TextBox1.Text, TextBox1.Text.Length - 2)
						Else
							TextBox1.Text = Strings.Left(TextBox1.Text, TextBox1.Text.Length - 1)
						End If
						
					End If
				
				End If
				
			Case Else
				
		End Select
		
		' Runs after every key release, including keys that matched no case, so the button enabled
		' states always follow the current text.
		fncButtonStates(eventSender, eventArgs)
		
	End Sub
	
	Private Sub ButtonEquals_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonEquals.Click
		
		fncDoCalc("=")
		
	End Sub
	
	Private Sub ButtonClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonClear.Click
		
		fncDoCalc("Clear")
		
	End Sub
	
	''' <summary>
	''' The four unit menu items work as a radio group, where each handler checks itself and clears
	''' the other three. The values 0 to 3 are the same codes that Form1_Load maps back to menu
	''' items.
	''' </summary>
	Private Sub MenuItem4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem4.Click
		
		intUnitType = 0
		SaveSetting("TelreNix", "Calculator", "UnitType", intUnitType.ToString)
		StatusBarPanel1.Text = "Units: Feet and Inches"
		
		MenuItem4.Checked = True
		MenuItem5.Checked = False
		MenuItem6.Checked = False
		MenuItem7.Checked = False
		
		' fncDoCalc is called only after intUnitType and the menu checks are updated, so the call
		' sees the new unit type.
		fncDoCalc("")
		
	End Sub
	
	Private Sub MenuItem5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem5.Click
		
		intUnitType = 1
		SaveSetting("TelreNix", "Calculator", "UnitType", intUnitType.ToString)
		StatusBarPanel1.Text = "Units: Decimal Inches"
		
		MenuItem4.Checked = False
		MenuItem5.Checked = True
		MenuItem6.Checked = False
		MenuItem7.Checked = False
		
		fncDoCalc("")
		
	End Sub
	
	Private Sub MenuItem6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem6.Click
		
		intUnitType = 2
		SaveSetting("TelreNix", "Calculator", "UnitType", intUnitType.ToString)
		StatusBarPanel1.Text = "Units: Decimal Feet"
		
		MenuItem4.Checked = False
		MenuItem5.Checked = False
		MenuItem6.Checked = True
		MenuItem7.Checked = False
		
		fncDoCalc("")
		
	End Sub
	
	Private Sub MenuItem7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem7.Click
		
		intUnitType = 3
		SaveSetting("TelreNix", "Calculator", "UnitType", intUnitType.ToString)
		StatusBarPanel1.Text = "Units: Millimeters"
		
		MenuItem4.Checked = False
		MenuItem5.Checked = False
		MenuItem6.Checked = False
		MenuItem7.Checked = True
		
		fncDoCalc("")
		
	End Sub
	
	Private Sub ButtonTimes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonTimes.Click
		
		fncDoCalc("*")
		
	End Sub
	
	Private Sub ButtonFeet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonFeet.Click
		
		' The feet mark is sent as "'-". The backspace handling in Form1_KeyUp relies on that
		' trailing hyphen.
		fncSendKey("'-")
		
	End Sub
	
	Private Sub ButtonInches_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonInches.Click
		
		' The double quote is the inch mark.
		fncSendKey(ControlChars.Quote)
		
	End Sub
	
	Private Sub ButtonFractions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonFractions.Click
		
		fncSendKey("/")
		
	End Sub
	
	Private Sub ButtonDivide_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonDivide.Click
		
		fncDoCalc("/")
		
	End Sub
	
	Private Sub ButtonMinus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonMinus.Click
		
		fncDoCalc("-")
		
	End Sub
	
	Private Sub ButtonPlus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonPlus.Click
		
		fncDoCalc("+")
		
	End Sub
	
	Private Sub ButtonPoint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonPoint.Click
		
		fncSendKey(".")
		
	End Sub
	
	Private Sub Button0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button0.Click
		
		fncSendKey("0")
		
	End Sub
	
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		
		fncSendKey("1")
		
	End Sub
	
	Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
		
		fncSendKey("2")
		
	End Sub
	
	Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
		
		fncSendKey("3")
		
	End Sub
	
	Private Sub Button4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
		
		fncSendKey("4")
		
	End Sub
	
	Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
		
		fncSendKey("5")
		
	End Sub
	
	Private Sub Button6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button6.Click
		
		fncSendKey("6")
		
	End Sub
	
	Private Sub Button7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button7.Click
		
		fncSendKey("7")
		
	End Sub
	
	Private Sub Button8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button8.Click
		
		fncSendKey("8")
		
	End Sub
	
	Private Sub Button9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button9.Click
		
		fncSendKey("9")
		
	End Sub
	
	Private Sub Buttonmm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Buttonmm.Click
		
		' Millimeters are sent as the two characters "mm". Backspace removes only one of them at a
		' time.
		fncSendKey("mm")
		
	End Sub

	Private Sub MenuItem10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem10.Click

        ' The dialog is opened with bolAbout set to True, unlike the registration prompts in
        ' Form1_Load.
        frmReg = New frmRegister
        frmReg.bolAbout = True
        frmReg.ShowDialog()

    End Sub

    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The instance check runs before any setting is read or license count is changed.
        CheckForPreviousInstance()

		' The stored string is converted implicitly, so a non-numeric value throws on conversion.
		' A number outside 0 to 3 leaves every unit item unchecked and the status panel unchanged.
		intUnitType = GetSetting("TelreNix", "Calculator", "UnitType", "0")
		Select Case intUnitType
			
			Case 0
				MenuItem4.Checked = True
				StatusBarPanel1.Text = "Units: Feet and Inches"
			Case 1
				MenuItem5.Checked = True
				StatusBarPanel1.Text = "Units: Decimal Inches"
			Case 2
				MenuItem6.Checked = True
				StatusBarPanel1.Text = "Units: Decimal Feet"
			Case 3
				MenuItem7.Checked = True
				StatusBarPanel1.Text = "Units: Millimeters"
			Case Else
		End Select
		
		' The rounding value is the denominator of an inch fraction. Only powers of two from 1 to
		' 256 select a menu item, with 16 (1/16") as the default.
		intRound = GetSetting("TelreNix", "Calculator", "Round", "16")
		Select Case intRound
			
			Case 1
				MenuItem13.Checked = True
				StatusBarPanel2.Text = "Round 1"""
			Case 2
				MenuItem14.Checked = True
				StatusBarPanel2.Text = "Round 1/2"""
			Case 4
				MenuItem15.Checked = True
				StatusBarPanel2.Text = "Round 1/4"""
			Case 8
				MenuItem16.Checked = True
				StatusBarPanel2.Text = "Round 1/8"""
			Case 16
				MenuItem17.Checked = True
				StatusBarPanel2.Text = "Round 1/16"""
			Case 32
				MenuItem18.Checked = True
				StatusBarPanel2.Text = "Round 1/32"""
			Case 64
				MenuItem19.Checked = True
				StatusBarPanel2.Text = "Round 1/64"""
			Case 128
				MenuItem20.Checked = True
				StatusBarPanel2.Text = "Round 1/128"""
			Case 256
				MenuItem21.Checked = True
				StatusBarPanel2.Text = "Round 1/256"""
			Case Else
				
		End Select
		
		' The stored strings "True" and "False", which MenuItem22_Click writes through
		' Boolean.ToString, convert implicitly to Checked.
		MenuItem23.Checked = GetSetting("TelreNix", "Calculator", "CopyAsDecimal", "False")
		
		MenuItem22.Checked = GetSetting("TelreNix", "Calculator", "CloseToTray", "False")
		
		MenuItem24.Checked = GetSetting("TelreNix", "Calculator", "HideAfterCopy", "False")
		
		MenuItem26.Checked = GetSetting("TelreNix", "Calculator", "DisableNumpadUnits", "False")
		
        MenuItem28.Checked = GetSetting("TelreNix", "Calculator", "ShowTape", "False")

        MenuItem29.Checked = GetSetting("TelreNix", "Calculator", "CompactMode", "False")
        ' MenuItem28 (ShowTape) is disabled whenever compact mode is loaded as on.
        If MenuItem29.Checked Then MenuItem28.Enabled = False

        MenuItem33.Checked = GetSetting("TelreNix", "Calculator", "TopMost", "True")
        Me.TopMost = MenuItem33.Checked

        ' Both size values default to 0, so a form that has never saved its size keeps its
        ' designed size.
        savedSize.Width = GetSetting("TelreNix", "Calculator", "SizeWidth", "0")
        savedSize.Height = GetSetting("TelreNix", "Calculator", "SizeHeight", "0")
        If savedSize.Width + savedSize.Height > 0 Then Me.Size = savedSize

        savedLocation.X = CInt(GetSetting("TelreNix", "Calculator", "LocationX", "0"))
        savedLocation.Y = CInt(GetSetting("TelreNix", "Calculator", "LocationY", "0"))
        ' The position is restored only when X plus Y is positive. A saved position of (-1200,
        ' 300) sums to -900 and is ignored.
        If savedLocation.X + savedLocation.Y > 0 Then Me.Location = savedLocation

			fncButtonStates(eventSender, eventArgs)

        Dim eOtherWay As Integer
        ' The LicenseExpire value is the remaining run count. The True calls below write the new
        ' count back.
        eOtherWay = fncLicenseOption("LicenseExpire", False, 1)


        Select Case eOtherWay

            ' At 0 or 1 the count is pinned to 0. The registration dialog opens only if
            ' CalculatorEnabled also reads 0.
            Case 0, 1

                fncLicenseOption("LicenseExpire", True, 0)

            

                If fncLicenseOption("CalculatorEnabled", False, 1) = 0 Then

                    MsgBox("Your Trial Has Expired!", MsgBoxStyle.Information)

                    frmReg = New frmRegister
                    frmReg.ShowDialog()

                Else

                End If

            Case Else

                ' Each launch above 1 uses up one run. A stored 5 becomes 4 and triggers the
                ' warning "4 More Times", while a stored 6 becomes 5 with no warning.
                eOtherWay = eOtherWay - 1
                fncLicenseOption("LicenseExpire", True, eOtherWay)
                If eOtherWay < 5 Then MsgBox("You Will Only Be Able To Run This Program For " & eOtherWay & " More Times Before It Expires!", MsgBoxStyle.Information)

        End Select

        ' This check runs on every path, including after the expired branch above. The dialog
        ' therefore opens whenever CalculatorEnabled still reads 0 at this point.
        If fncLicenseOption("CalculatorEnabled", False, 1) = 0 Then

            frmReg = New frmRegister
            frmReg.ShowDialog()

        End If

        ' frm is assigned last, after any modal registration dialog has closed.
        frm = Me
	End Sub

    

    ''' <summary>
    ''' With close to tray on, closing only hides the form, so size and location are written only on
    ''' a real close, and not while the form is minimized.
    ''' </summary>
    Private Sub Form1_Closing(ByVal eventSender As System.Object, ByVal eventArgs As CancelEventArgs) Handles Me.Closing

        If MenuItem22.Checked Then

            ' Cancelling the close keeps the form and its state alive, so the tray setting turns
            ' Close into Hide.
            eventArgs.Cancel = True
            Me.Hide()

        ElseIf Me.WindowState <> FormWindowState.Minimized Then

            ' Windows reports a minimized form at an off-screen position and a reduced size, which
            ' is why the saves are skipped while minimized. The values saved here are read back by
            ' Form1_Load.
            SaveSetting("TelreNix", "Calculator", "SizeWidth", Me.Size.Width.ToString)
            SaveSetting("TelreNix", "Calculator", "SizeHeight", Me.Size.Height.ToString)

            SaveSetting("TelreNix", "Calculator", "LocationX", Me.Location.X.ToString)
            SaveSetting("TelreNix", "Calculator", "LocationY", Me.Location.Y.ToString)

        End If

    End Sub

    Private Sub MenuItem22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MenuItem22.Click

		Dim eOtherWay As Integer
		eOtherWay = fncLicenseOption("CalculatorEnabled", False, 1)
		Select Case eOtherWay
			
			' The close-to-tray option can be toggled and saved only when CalculatorEnabled
			' returns 1. Any other value shows the evaluation message and leaves the menu item
			' unchanged.
			Case 1
				
				If MenuItem22.Checked = True Then
					MenuItem22.Checked = False
				Else
					MenuItem22.Checked = True
				End If
				SaveSetting("TelreNix", "Calculator", "CloseToTray", MenuItem22.Checked.ToString)
			Case Else
				MsgBox("This Option Can Not Be Set In The Evaluation Version!", MsgBoxStyle.Exclamation)
		End Select
		
	End Sub
End Class
