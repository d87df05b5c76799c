''' <summary>
''' Shows the About dialog. At load it fills the {0}/{1} placeholders in the designer texts and puts
''' one licence-info control into gbLicenseInfo, chosen by trial state.
''' </summary>
Public Class About
    Inherits EvteTor.Dialog

#Region " Constants "
    ' Dialog Constants
    Private Const DIALOG_TITLE As String = "About tellaNor"

    ' Configuration Constants
    Private Const ABOUT_URL As String = "http://www.tellanor.example"
    Private Const ABOUT_ICON_KEY As String = "AboutIcon"

    ' UI Text Constants
    Private Const LABEL_APPVERSION_TEXT As String = "{0} (TM) version {1}"
    Private Const ENTER_SERIAL_NO_TEXT As String = "Enter Serial No."

    ' Formatting Constants
    Private Const PATH_TO_ICON As String = "{0}"
#End Region

    Public Overrides ReadOnly Property Title() As String
        Get
            Return DIALOG_TITLE
        End Get
    End Property


    ''' <summary>
    ''' An exception in any step skips every later step, so those texts keep their raw {0}
    ''' placeholders.
    ''' </summary>
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Description:  Initialize the Form when loading.
        ' Parameters:   Nothing.
        ' Return:       Nothing.
        ' Exceptions:   System.Exception: Basic exception.
        ' Calls:        Common.GetProgramName() 
        '               Common.GetVersion()
        '               Common.IsTrial()
        '               Common.IsExpired()
        '               Now.Year()

        Try
            ' Initialize variables.
            Dim strProgramName As String
            Dim strVersion As String
            Dim strIconPath As String
            Dim userControlLicense As UserControl

            ' Set tellaNor Title.
            strProgramName = Common.GetProgramName()
            strVersion = Common.GetVersion()
            ' Program name fills {0} and version fills {1}, e.g. "X" and "2.1" give "X (TM)
            ' version 2.1".
            lblAppVersion.Text = String.Format(lblAppVersion.Text, _
                                               strProgramName, _
                                               strVersion)

            ' Set on-screen texts (which include the program name).
            btnWebsite.Text = String.Format(btnWebsite.Text, strProgramName)
            btnLicenseManager.Text = String.Format(btnLicenseManager.Text, strProgramName)

            ' Set tellaNor Icon.
            strIconPath = String.Format(PATH_TO_ICON, _
                            Configuration.ConfigurationManager.AppSettings(ABOUT_ICON_KEY))
            ' PATH_TO_ICON passes the setting through unchanged; a missing AboutIcon setting
            ' formats to an empty string.
            pbIcon.ImageLocation = strIconPath

            ' Determine whether the product is trial and insert appropriate text.
            If Common.IsTrial Then
                userControlLicense = New LicenseInformationTrial()
            Else
                ' This is where the non-registered
                ' And expired Licensing Info goes.
                userControlLicense = New LicenseInformationNonTrial()
                ' Non-trial state replaces the formatted License Manager caption set above, so
                ' this must run after that format.
                btnLicenseManager.Text = ENTER_SERIAL_NO_TEXT
            End If


            ' If the software was previously registered, do not show License_Manager.
            If Common.IsTrial Or Not Common.IsExpired Then
                ' The button stays visible only for a non-trial, expired licence. Or evaluates
                ' both calls.
                btnLicenseManager.Visible = False
            End If

            ' Position and add user control.
            userControlLicense.Location = New System.Drawing.Point(2, 12)
            ' The location is relative to the group box, placing the control below its caption.
            gbLicenseInfo.Controls.Add(userControlLicense)

            ' Set copyright date to current year.
            lblCopyright.Text = String.Format(lblCopyright.Text, _
                                Now.Year.ToString())
        Catch ex As Exception

        End Try

    End Sub

#Region " Close Button "
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Close goes through Common.ExitEvteTor, not Me.Close.
        Common.ExitEvteTor()
    End Sub
#End Region

#Region " Website Button "
    Private Sub btnWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebsite.Click
        ' Description:  Launch the user's web browser and go directly to the web site.
        ' Parameters:   Nothing.
        ' Return:       Nothing.
        ' Exceptions:   System.Exception: Basic exception.

        Try
            ' Open URL 
            If Not String.IsNullOrEmpty(ABOUT_URL) Then
                Dim startInfo As New ProcessStartInfo(ABOUT_URL)
                ' ProcessStartInfo uses the shell by default on .NET Framework, so a URL opens in
                ' the default browser.
                Process.Start(startInfo)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region " License Buttons "
    Private Sub btnActivateLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivateLicense.Click
        ' Description:  Launch Registration dialog.
        ' Parameters:   Nothing.
        ' Return:       Nothing.
        ' Exceptions:   System.Exception: Basic exception.
        Try
            ' Show the registration form.
            Common.ShowDialog(New Register(), Me)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Visible only for non-trial expired state at load; the other branches cover state changing
    ''' afterwards. No Try here, so dialog errors propagate.
    ''' </summary>
    Private Sub btnLicenseManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicenseManager.Click
        ' Description:  Launch License Manager to change license.
        ' Parameters:   Nothing.
        ' Return:       Nothing.
        ' Exceptions:   System.Exception: Basic exception.

        If Common.IsTrial() Then
            ' Show the trial license form.
            Common.ShowDialog(New Trial(), Me)
        ElseIf Common.IsExpired() Then
            ' Show the expiration license form.
            Common.ShowDialog(New Expired(), Me)
        Else
            ' Show the registration form.
            Common.ShowDialog(New Register(), Me)
        End If

    End Sub
#End Region

    Private Sub lblAppVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAppVersion.Click

    End Sub
End Class
