''' <summary>
''' Tests fncLicenseOption, which reads and writes named fields of one licence code kept as the
''' RegCode setting. Tests also cover how Form1's startup and frmRegister act on that code. Each
''' test first resets the stored settings, since the run count and registered flags persist between
''' starts.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub LicenceIsStoredEncryptedAndReadBack()
        ResetSettings()
        ' Reading from empty settings stores a new code with the defaults: calculator off and 31
        ' runs.
        Assert.Equal(0, fncLicenseOption("CalculatorEnabled"))
        Assert.Equal(31, fncLicenseOption("LicenseExpire"))
        Dim strStored As String = GetSetting("ZensavoSoftware", "Calculator", "RegCode", "")
        Assert.NotEqual("", strStored)
        ' The stored text must not contain the disk serial in plain form.
        Assert.DoesNotContain(fncGetHDSerial(), strStored)

        ' A write returns the value it stored and leaves the other fields untouched.
        Assert.Equal(1, fncLicenseOption("BrowserEnabled", True, 1))
        Assert.Equal(1, fncLicenseOption("BrowserEnabled"))
        Assert.Equal(0, fncLicenseOption("ToolboxEnabled"))
        Assert.Equal(31, fncLicenseOption("LicenseExpire"))
        ' An unknown option name reads the calculator's field.
        fncLicenseOption("CalculatorEnabled", True, 1)
        Assert.Equal(1, fncLicenseOption("NoSuchOption"))
    End Sub

    <Fact>
    Public Sub FirstStartShowsTheRegisterDialogAndContinuesTheTrial()
        ResetSettings()
        Dim strRuns As String = "", strNumber As String = ""
        Dim form As New Form1()
        Answering(Sub() form.Show(),
                  Sub(f)
                      Dim reg As frmRegister = TryCast(f, frmRegister)
                      If reg Is Nothing Then Return
                      strRuns = reg.Label1.Text
                      strNumber = reg.Label2.Text
                      reg.Button3.PerformClick()
                  End Sub)
        ' A first start lowers the 31 runs to 30. Button3 continues the trial and closes the
        ' dialog.
        Assert.Contains(" 30 ", strRuns)
        Assert.EndsWith(fncGetHDSerial(), strNumber)
        Assert.Equal(30, fncLicenseOption("LicenseExpire"))
        ' frm refers to the main form, and frmReg goes back to Nothing once the dialog closes.
        Assert.Same(form, frm)
        Assert.Null(frmReg)
        form.Close()
    End Sub

    <Fact>
    Public Sub FewRunsLeftAreWarnedOf()
        ResetSettings()
        fncLicenseOption("CalculatorEnabled", True, 1)
        fncLicenseOption("LicenseExpire", True, 5)
        Dim form As New Form1()
        Dim messages As List(Of String) = Answering(Sub() form.Show())
        ' Starting with 5 runs stored leaves 4, and the warning names that count.
        Assert.Equal({"You Will Only Be Able To Run This Program For 4 More Times Before It Expires!"}, messages)
        form.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndLicenceNumber()
        Dim form As Form1 = StartCalculator()
        Dim strAbout As String = ""
        Dim bolCodeShown As Boolean = True
        Answering(Sub() form.MenuItem10.PerformClick(),
                  Sub(f)
                      Dim reg As frmRegister = TryCast(f, frmRegister)
                      If reg Is Nothing Then Return
                      bolCodeShown = reg.TextBox1.Visible
                      strAbout = reg.Label1.Text & " " & reg.Label2.Text
                      reg.Button3.PerformClick()
                  End Sub)
        ' In About mode the code entry box is hidden.
        Assert.False(bolCodeShown)
        Assert.StartsWith("CyneTro Version " & GetType(Form1).Assembly.GetName().Version.ToString(), strAbout)
        Assert.EndsWith(fncGetHDSerial(), strAbout)
        Assert.Null(frmReg)
        form.Close()
    End Sub

    <Fact>
    Public Sub WrongRegistrationCodeIsRefusedAndNothingStored()
        ResetSettings()
        Dim reg As New frmRegister()
        reg.Show()
        Dim strBefore As String = GetSetting("ZensavoSoftware", "Calculator", "RegCode", "")
        reg.TextBox1.Text = "NOT-A-CODE"
        Dim messages As List(Of String) = Answering(Sub() reg.Button1.PerformClick())
        Assert.Equal({"This Registration Code Is Not Valid!"}, messages)
        ' A refused code leaves the stored setting exactly as it was.
        Assert.Equal(strBefore, GetSetting("ZensavoSoftware", "Calculator", "RegCode", ""))
        Assert.Equal(0, fncLicenseOption("CalculatorEnabled"))
        reg.Close()
    End Sub

    <Fact>
    Public Sub ExpiredTrialOffersNoWayToContinue()
        ResetSettings()
        fncLicenseOption("LicenseExpire", True, 0)
        Dim reg As New frmRegister()
        reg.Show()
        Assert.Equal("Your Trial Has Expired!", reg.Label1.Text)
        ' With 0 runs left, the continue button is disabled.
        Assert.False(reg.Button3.Enabled)
        ' Closing would end the program, so the dialog is only disposed here.
        reg.Dispose()
    End Sub

End Class
