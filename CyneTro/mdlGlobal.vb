' Holds application-wide form references and globals, and converts between feet-and-inch text and
' inch values. fncConvertFeetAndInchesToDecimal rewrites the notation into an expression for parse
' in mdlEval, and fncConvertDecimalToFeetAndInches produces the same notation back.
' fncLicenseOption keeps license fields in an encrypted settings value prefixed by the C drive
' serial from fncGetHDSerial, encrypting with a Chilkat crypt component. CheckForPreviousInstance
' brings another running copy forward and asks this one to exit.
Imports CHILKATCRYPT2Lib

Friend Module mdlGlobal
    Public frmReg As frmRegister
    Public frm As Form1
    Public frm_Browser As frmBrowser
    Public frm_Toolbox As frmToolbox
    Public frm_Purchase As frmPurchase
    Public savedSize As System.Drawing.Size
    Public savedLocation As System.Drawing.Point

    ''' <summary>
    ''' These are Win32 calls used by CheckForPreviousInstance to restore a minimized window and
    ''' bring it to the front.
    ''' </summary>
    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    'Application globals
    Public intUnitType As Integer = 0, intRound As Integer = 16
    ''' <summary>
    ''' These are unlock codes for Chilkat components; only UnlockCrypt is passed to UnlockComponent
    ''' here, and STR_CRYPT_KEY is the secret key for the license encryption.
    ''' </summary>
    Public Const UnlockZip As String = "YOUR_CHILKAT_ZIP_UNLOCK_CODE"
    Public Const UnlockCrypt As String = "YOUR_CHILKAT_CRYPT_UNLOCK_CODE"
    Public Const UnlockMHT As String = "YOUR_CHILKAT_MHT_UNLOCK_CODE"
    Public Const UnlockSMime As String = "YOUR_CHILKAT_SMIME_UNLOCK_CODE"
    Public Const UnlockCharSet As String = "YOUR_CHILKAT_CHARSET_UNLOCK_CODE"
    Public Const UnlockMail As String = "YOUR_CHILKAT_MAIL_UNLOCK_CODE"
    Public Const UnlockAES As String = "YOUR_CHILKAT_AES_UNLOCK_CODE"
    Public Const UnlockRSA As String = "YOUR_CHILKAT_RSA_UNLOCK_CODE"
    Public Const UnlockIMAP As String = "YOUR_CHILKAT_IMAP_UNLOCK_CODE"
    Public Const UnlockBounce As String = "YOUR_CHILKAT_BOUNCE_UNLOCK_CODE"
    Public Const UnlockBlacklist As String = "YOUR_CHILKAT_BLACKLIST_UNLOCK_CODE"
    Public Const STR_CRYPT_KEY As String = "YOUR_CRYPT_SECRET_KEY"


    ''' <summary>
    ''' Builds an arithmetic string from feet, inch, fraction or millimetre notation, evaluates it
    ''' with parse, and returns inches, or feet when bolDecimalFeet is set.
    ''' </summary>
    Public Function fncConvertFeetAndInchesToDecimal(ByVal strNumber As String, Optional ByVal bolDecimalFeet As Boolean = False) As Double

        Dim strEvalNumber As String = ""
        Dim dblResult As Double = 0

        strEvalNumber = Trim(strNumber)
        strEvalNumber = Replace(strEvalNumber, " ", "")
        ' A minus sign belongs to the whole value, so "-1'-6"" is 18 inches negated, not -12 + 6.
        If strEvalNumber Like "-*" Then Return -fncConvertFeetAndInchesToDecimal(Mid(strEvalNumber, 2), bolDecimalFeet)

        ' "3"1/2" becomes "3+(1/2)"; an inch mark with nothing after it is simply dropped.
        If strEvalNumber Like "*""#*/#*" Then strEvalNumber = Replace(strEvalNumber, """", "+(") & ")" Else If strEvalNumber Like "*""" Then strEvalNumber = Replace(strEvalNumber, """", "")
        ' A feet mark followed by a single character, as in "2'-", becomes "(2*12)", which is 24.
        If strEvalNumber Like "*'?" Then strEvalNumber = "(" & Replace(strEvalNumber, "'-", "*12)")
        ' "1'-6" becomes "(1*12)+6", which is 18. "1'-3+(1/2)" becomes "(1*12)+3+(1/2)", which is
        ' 15.5.
        If strEvalNumber Like "*'?#*" Then strEvalNumber = "(" & Replace(strEvalNumber, "'-", "*12)" & "+")
        ' "25.4mm" becomes "(25.4/25.4)", which is one inch.
        If strEvalNumber Like "*mm" Then strEvalNumber = "(" & Replace(strEvalNumber, "mm", "/25.4)")

        dblResult = parse(strEvalNumber)
        If bolDecimalFeet Then dblResult = dblResult / 12

        Return dblResult

    End Function

    ''' <summary>
    ''' Formats a value in inches, or in feet when IsDecimalFeet is set, as feet-inch text with a
    ''' reduced fraction. Non-numeric input returns no value.
    ''' </summary>
    Public Function fncConvertDecimalToFeetAndInches(ByVal DecimalNumber As Object, Optional ByVal LargestDenominator As Long = 64, Optional ByVal IsDecimalFeet As Boolean = False) As String
        Dim remainder, divisor As Long
        Dim Feet, sFeet, sNumerator, temp As String
        Dim gcd, numerator, denominator, whole_number As Long
        Dim bolNegative As Boolean = False


        remainder = 0
        numerator = 0
        denominator = 0
        whole_number = 0
        Feet = ""
        sFeet = ""
        sNumerator = ""
        temp = ""
        bolNegative = False

        If IsNumeric(DecimalNumber) = True Then

            If DecimalNumber < 0 Then
                bolNegative = True
                ' The sign is removed here so the arithmetic works on the magnitude, and it is
                ' added back to the finished text.
                DecimalNumber = DecimalNumber * -1
            End If


            DecimalNumber = CDbl(DecimalNumber)
            If IsDecimalFeet Then DecimalNumber = DecimalNumber * 12

            whole_number = CLng(Fix(DecimalNumber))
            denominator = LargestDenominator
            ' Rounds the fractional part to the nearest 1/LargestDenominator; for example, 15.5
            ' with 64 gives 32.
            numerator = CLng(Format(denominator * Math.Abs(DecimalNumber - whole_number), "0"))

            If numerator <> 0 Then
                gcd = LargestDenominator
                divisor = numerator
                ' This is Euclid's algorithm: gcd ends as the greatest common divisor, used to
                ' reduce the fraction.
                Do
                    remainder = gcd Mod divisor
                    gcd = divisor
                    divisor = remainder
                Loop While remainder <> 0

                ' For 32/64, gcd is 32, so the fraction becomes 1/2.
                numerator = numerator \ gcd
                denominator = denominator \ gcd
            End If

            ' A fraction that rounds up to a whole inch, such as 2.999 giving 64/64 and then 1/1,
            ' is carried into the inches.
            If numerator = denominator Then
                whole_number = whole_number + 1
                numerator = 0
                denominator = 0
            End If

            ' Only more than 12 inches splits into feet, so exactly 12 stays as 12". The next step
            ' keeps just the whole-feet part of the quotient.
            If whole_number > 12 Then Feet = CStr(whole_number / 12)

            If Feet Like "*.*" Then Feet = Left(Feet, InStr(1, Feet, ".") - 1)

            If Feet <> "" Then
                sFeet = CStr(whole_number - (Val(Feet) * 12))
            Else
                If whole_number > 0 Then
                    sFeet = Trim(Str(whole_number))
                Else
                    sFeet = "0"
                End If
            End If
            If numerator > 0 Then sNumerator = Trim(Str(numerator)) & "/" & Trim(Str(denominator))

            ' 15.5 gives "1'-3"1/2", the same form fncConvertFeetAndInchesToDecimal reads back.
            If Feet <> "" Then temp = Feet & "'-"
            temp = temp & sFeet & ControlChars.Quote
            If sNumerator <> "" Then temp = temp & sNumerator
            If bolNegative = True Then temp = "-" & temp
            fncConvertDecimalToFeetAndInches = temp
        End If
    End Function

    ''' <summary>
    ''' Returns the C drive's volume serial number as hex, read through the
    ''' Scripting.FileSystemObject COM object.
    ''' </summary>
    Public Function fncGetHDSerial() As String

        Dim fs As Object, Serial As Long
        Dim oDrive As Object

        fs = CreateObject("Scripting.FileSystemObject")
        oDrive = fs.Drives.Item("C")
        Serial = oDrive.SerialNumber
        fncGetHDSerial = Hex(Serial)

    End Function

    ''' <summary>
    ''' Reads one numbered license field, or when bolSave is set, writes intSaveAs into that field
    ''' and returns it.
    ''' </summary>
    Public Function fncLicenseOption(ByVal strOption As String, Optional ByVal bolSave As Boolean = False, Optional ByVal intSaveAs As Integer = 1) As Integer
        Dim crypt As New ChilkatCrypt2Class
        Dim intOption As Integer
        Dim strLicense As String
        Dim astrParts() As String

        crypt.UnlockComponent(UnlockCrypt)
        crypt.SecretKey = STR_CRYPT_KEY

        'Read the license
        strLicense = GetSetting("ZensavoSoftware", "Calculator", "RegCode", "")

        ' With no stored value, a default record made of the serial and eight dash-separated
        ' fields is created and saved encrypted.
        If strLicense = "" Then
            strLicense = fncGetHDSerial() & "0-0-0-0-0-0-0-31"
            SaveSetting("ZensavoSoftware", "Calculator", "RegCode", crypt.EncryptStringENC(strLicense))
        Else
            strLicense = crypt.DecryptStringENC(strLicense)
        End If

        'Parse the license into options
        astrParts = Split(Right(strLicense, strLicense.Length - fncGetHDSerial.Length), "-")

        ' Option names map to field indexes; any other name leaves intOption at 0.
        Select Case strOption
            Case "CalculatorEnabled"
                intOption = 0
            Case "BrowserEnabled"
                intOption = 1
            Case "ToolboxEnabled"
                intOption = 2
            Case "LicenseExpire"
                intOption = 7
        End Select

        If bolSave Then
            astrParts(intOption) = CStr(intSaveAs)
            fncLicenseOption = intSaveAs

            ' The whole record is rejoined under the current serial prefix and encrypted again.
            SaveSetting("ZensavoSoftware", "Calculator", "RegCode", crypt.EncryptStringENC(fncGetHDSerial() & Join(astrParts, "-")))
        Else
            fncLicenseOption = CInt(astrParts(intOption))
        End If

    End Function

    ''' <summary>
    ''' For every other process with this program's process name, its main window is restored and
    ''' focused, and then Application.Exit is requested for this instance.
    ''' </summary>
    Public Sub CheckForPreviousInstance()
        For Each proc As Process In Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName())
            'to check whether another process has the same process name,except the current process
            If proc.Id <> Process.GetCurrentProcess.Id() Then
                'get the handle of the window associated with the process
                Dim handle As IntPtr = proc.MainWindowHandle

                OpenIcon(handle)
                SetForegroundWindow(handle)

                Application.Exit()
            End If
        Next
    End Sub

End Module
