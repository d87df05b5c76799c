''' <summary>
''' Shows how many trial days remain when the form loads.
''' </summary>
Public Class LicenseInformationTrial

#Region " Form Load "
    ''' <summary>
    ''' The label's own text serves as the format template for the day count.
    ''' </summary>
    Private Sub LicenseInformationTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Get and set license information.
        lblDaysLeft.Text = String.Format(lblDaysLeft.Text, Common.GetDaysLeft())

    End Sub
#End Region

End Class
