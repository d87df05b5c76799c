''' <summary>
''' Shows the trial status page. On load it fills label templates with the program name, version and
''' days left read through Passport, and warns if Passport reports the clock was set back. Continue
''' Trial ends with ExitEvteTor, and the other two buttons each open a new Register page.
''' </summary>
Public Class Trial
    Private Const DIALOG_TITLE = "{0} License Manager"
    Private Const PROGRAM_NAME_KEY = "Name"

    Private Const MSG_CLOCK_IS_BACK = "{0} has detected an attempt to defeat it's security mechanism.  The system clock has been set back, please reset your clock and try again.  If you are receiving this message in error please contact your vendor."
    Private Const CAPTION_CLOCK_IS_BACK = "Security Alert"

    Public Overrides ReadOnly Property Title() As String
        Get
            Return String.Format(DIALOG_TITLE, GetProgramName())
        End Get
    End Property

    Private Sub Trial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Populate the Setup screen
        Dim ProgramName As String = GetProgramName()
        Dim VersionNumber As String = Passport.GetEnvironmentalVariable(My.Resources.EnvironmentalVariables.VersionNumber)
        ' The label's design-time text is the format template, with {0} for the name and {1} for
        ' the version. It is overwritten here, so this formatting works once per instance.
        lblAppVersion.Text = String.Format(lblAppVersion.Text, ProgramName, VersionNumber)
        lblInstructions.Text = String.Format(lblInstructions.Text, ProgramName)

        Dim DaysLeft As String = Passport.GetEnvironmentalVariable(My.Resources.EnvironmentalVariables.DaysLeft)
        ' DaysLeft is kept as the string read from the variable, so it is shown exactly as stored.
        lblDaysLeft.Text = String.Format(lblDaysLeft.Text, DaysLeft)

        'If the user is tampering with the clock, warn them.
        If Passport.IsClockBack() Then
            MessageBox.Show(String.Format(MSG_CLOCK_IS_BACK, ProgramName), CAPTION_CLOCK_IS_BACK, MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btnContinueTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinueTrial.Click
        ExitEvteTor()
    End Sub

    Private Sub btnEnterSerial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterSerial.Click
        ' Entering a serial and activating lead to the same Register page, with this dialog passed
        ' as the caller.
        ShowDialog(New Register, Me)
    End Sub

    Private Sub btnActivateLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivateLicense.Click
        ShowDialog(New Register, Me)
    End Sub
End Class
