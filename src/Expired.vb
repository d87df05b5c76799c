Public Class Expired
    Inherits EvteTor.Dialog

    Private Const DIALOG_TITLE As String = "{0} License Manager"

    Private Sub Expired_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim programName As String = Common.GetProgramName()
        Dim appVersion As String = Passport.GetEnvironmentalVariable(My.Resources.EnvironmentalVariables.VersionNumber)
        ' The designer text holds the placeholders, so this runs once per instance and the braces
        ' are gone after it. Keep {0} and {1} matched to the two arguments, since a {2} would
        ' throw a FormatException.
        Me.lblAppVersion.Text = String.Format(Me.lblAppVersion.Text, programName, appVersion)
        Me.lblExpiredMessage.Text = String.Format(Me.lblExpiredMessage.Text, programName)
    End Sub

    'This sub will actually _Shutdown_ Evtetor
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Common.ExitEvteTor()
    End Sub

    ''' <summary>
    ''' The designer starts this button hidden, so this handler fires only while it is visible.
    ''' </summary>
    Private Sub btnEnterSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterSerial.Click
        Common.ShowDialog(New Register(), Me)
    End Sub

    Private Sub btnActivateLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivateLicense.Click
        Common.ShowDialog(New Register(), Me)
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
