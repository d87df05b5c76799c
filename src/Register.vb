''' <summary>
''' Handles key entry in the license flow. Continue sorts a typed key three ways. Keys starting with
''' EV go to online activation in the browser. Other keys are checked locally, and a key that fails
''' the check gets an error while the page stays open. Both accepted paths end with ExitEvteTor, and
''' Back returns to the prior dialog.
''' </summary>
Public Class Register
    Private Const DEFAULT_USERNAME = "TELLANOR8"
    Private Const HELP_URL = "http://www.vendor.example/help"
    Private Const DIALOG_TITLE As String = "Register and Activate License"
    Private Const MSG_INVALID As String = "The key you entered is not valid. Try copy/paste to avoid typing errors." & vbNewLine & "If it still does not work, please see the following page for help." & vbNewLine & vbNewLine & "http://www.vendor.example/v8/pkrejected"
    Private Const CAPTION_ERROR As String = "Error"
    Private Const MSG_VALID As String = "Activation successful. Please exit and restart tellaNor."
    Private Const CAPTION_CONGRATS As String = "Congratulations"

    Public Overrides ReadOnly Property Title() As String
        Get
            Return DIALOG_TITLE
        End Get
    End Property

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            Dim psi As ProcessStartInfo = New ProcessStartInfo(HELP_URL)
            Process.Start(psi)
        Catch ex As Exception
            ' A page that cannot be opened shows its message and leaves this dialog open.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Try
            'Ensure the user entered a serial number
            If Len(Me.txtSerialNumber.Text) < 1 Then
                MessageBox.Show("You must enter a Key to proceed.")
                Exit Sub
            End If
            ' UCase makes the prefix test case-insensitive, so "ev" and "Ev" take this route too.
            ' Left returns the whole text when it is shorter than two characters.
            If (UCase(Strings.Left(txtSerialNumber.Text, 2)) = "EV") Then
                ' Escaping the key keeps spaces, ampersands or plus signs from breaking the query
                ' string. The hardware id and version are appended as returned.
                Process.Start("http://activation.vendor.example/activate/v.asp?pk=" & Uri.EscapeDataString(txtSerialNumber.Text) & "&hwid=" & GetHWID() & "&ver=" & GetVersion())
                ExitEvteTor()
            ElseIf CheckCode(DEFAULT_USERNAME, txtSerialNumber.Text) Then
                Dim ProgramName = GetProgramName()
                ' CAPTION_CONGRATS has no placeholders, so the caption stays the bare text and
                ' ProgramName has no effect on it.
                MessageBox.Show(MSG_VALID, String.Format(CAPTION_CONGRATS, ProgramName, ProgramName), MessageBoxButtons.OK)
                ExitEvteTor()
            Else
                'Invalid code
                MessageBox.Show(MSG_INVALID, CAPTION_ERROR, MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Try
            GoBackToPriorDialog(Me)
        Catch ex As Exception
            ExitEvteTor() 'Since this is the first dialog, if they click BACK the system should exit
        End Try


    End Sub
End Class
