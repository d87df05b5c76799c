Public Class Full
    Inherits EvteTor.Dialog

    Private Const DIALOG_TITLE As String = "{0} License Manager"

    Private Sub Full_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim programName As String = Common.GetProgramName()
        Dim appVersion As String = Passport.GetEnvironmentalVariable(My.Resources.EnvironmentalVariables.VersionNumber)
        ' Formats the designer text in place, so this runs once per instance. The {0} in lblBuy
        ' appears twice, and both take programName.
        Me.lblAppVersion.Text = String.Format(Me.lblAppVersion.Text, programName, appVersion)
        Me.lblBuy.Text = String.Format(Me.lblBuy.Text, programName)
        Me.lblEnterSerial.Text = String.Format(Me.lblEnterSerial.Text, programName)
        ' For example, "Buy {0}" with program name X becomes "Buy X".
        Me.btnBuy.Text = String.Format(Me.btnBuy.Text, programName)
        Me.txtLicenseExpiration.Text = Passport.GetLicenseExpirationDate().ToShortDateString()
    End Sub

    Private Sub btnEnterSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterSerial.Click
        Common.ShowDialog(New Register(), Me)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Common.ExitEvteTor()
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        ' The new Fingerprint keeps IsAlone at True, so its Load hides Back and Continue and
        ' leaves OK, which exits the program.
        Common.ShowDialog(New Fingerprint(), Me)
    End Sub


    ' Property: DialogTitle
    ' =====================
    ' This property allows a parent window to query the dialog for its title.
    ' When the dialog is used in a Wizard then the dialog is another tab, and has no
    ' title of its own on its parent window.
    Public Overrides ReadOnly Property Title() As String
        Get
            Return String.Format(DIALOG_TITLE, Common.GetProgramName())
        End Get
    End Property

End Class
