Public Class LicenseInformationTrial

#Region " Form Load "
    Private Sub LicenseInformationTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Get license information.
        Dim strDaysLeft As String
        strDaysLeft = Common.GetDaysLeft()

        ' Set license information.
        lblDaysLeft.Text = String.Format(lblDaysLeft.Text, strDaysLeft)

    End Sub
#End Region

End Class
