''' <summary>
''' Shows serial number, hardware ID and expiry date for a non-trial licence.
''' </summary>
Public Class LicenseInformationNonTrial

#Region " Form Load "
    Private Sub LicenseInformationNonTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Description:  Initialize the Form when loading.
        ' Parameters:   Nothing.
        ' Return:       Nothing.
        ' Exceptions:   System.Exception: Basic exception.
        ' Calls:        Common.GetSerialNumber()
        '               Common.GetHWID()
        '               Common.GetDaysLeft()
        '               Common.GetExpireDate()

        Try
            ' Get and set license information.
            txtSerialNumber.Text = Common.GetSerialNumber()
            txtHardwareID.Text = Common.GetHWID()

            ' Determine appropriate label for license expiration. (N/A vs. date).
            If Common.GetDaysLeft() = "0" Then
                txtLicenseExpiration.Text = "N/A"
            Else
                txtLicenseExpiration.Text = Common.GetExpireDate()
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

End Class
