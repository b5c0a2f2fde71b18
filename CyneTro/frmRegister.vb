''' <summary>
''' The register dialog. With bolAbout set it is the About box: the program's name, version and
''' licence number. Otherwise it shows the trial state and takes a registration code; once the
''' trial has run out with no licence, it offers no way on and closing it ends the program.
''' </summary>
Public Class frmRegister

    Public bolAbout As Boolean = False

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Function fncTrialExpired() As Boolean
        Return fncLicenseOption("LicenseExpire") = 0 And fncLicenseOption("CalculatorEnabled") = 0
    End Function

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label2.Text = "Your License Number Is: " & fncGetHDSerial()

        If bolAbout Then
            Dim asmName As System.Reflection.AssemblyName = Me.GetType().Assembly.GetName()
            Me.Text = "About"
            Label1.Text = asmName.Name & " Version " & asmName.Version.ToString()
            TextBox1.Visible = False
            Button1.Visible = False
            Button2.Visible = False
            Button3.Text = "OK"
        ElseIf fncTrialExpired() Then
            Label1.Text = "Your Trial Has Expired!"
            Button3.Enabled = False
        Else
            Label1.Text = "You Can Run This Program " & fncLicenseOption("LicenseExpire") & " More Times Before Your Trial Expires."
        End If

    End Sub

    ''' <summary>
    ''' A code is stored only when it decrypts, with the key that fncLicenseOption uses, to a
    ''' licence for this machine.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim crypt As New CHILKATCRYPT2Lib.ChilkatCrypt2Class
        Dim strCode As String = Trim(TextBox1.Text)

        crypt.UnlockComponent(UnlockCrypt)
        crypt.SecretKey = STR_CRYPT_KEY

        If strCode <> "" AndAlso crypt.DecryptStringENC(strCode).StartsWith(fncGetHDSerial()) Then
            SaveSetting("ZensavoSoftware", "Calculator", "RegCode", strCode)
            MsgBox("Thank You For Registering!", MsgBoxStyle.Information)
            Me.Close()
        Else
            MsgBox("This Registration Code Is Not Valid!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        frm_Purchase = New frmPurchase()
        frm_Purchase.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub frmRegister_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        frmReg = Nothing
        ' The trial is over and no licence was stored, so the calculator may not go on.
        If Not bolAbout AndAlso fncTrialExpired() Then End
    End Sub

End Class
