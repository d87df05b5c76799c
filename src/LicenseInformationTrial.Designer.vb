<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseInformationTrial
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDaysLeft = New System.Windows.Forms.Label
        Me.lblTrialHeader = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.AutoSize = True
        Me.lblDaysLeft.Location = New System.Drawing.Point(10, 26)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(118, 13)
        Me.lblDaysLeft.TabIndex = 5
        Me.lblDaysLeft.Text = "Number of days left: {0}"
        '
        'lblTrialHeader
        '
        Me.lblTrialHeader.AutoSize = True
        Me.lblTrialHeader.Location = New System.Drawing.Point(10, 6)
        Me.lblTrialHeader.Name = "lblTrialHeader"
        Me.lblTrialHeader.Size = New System.Drawing.Size(220, 13)
        Me.lblTrialHeader.TabIndex = 4
        Me.lblTrialHeader.Text = "You are running a trial version of this product."
        '
        'LicenseInformationTrial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDaysLeft)
        Me.Controls.Add(Me.lblTrialHeader)
        Me.Name = "LicenseInformationTrial"
        Me.Size = New System.Drawing.Size(300, 80)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDaysLeft As System.Windows.Forms.Label
    Friend WithEvents lblTrialHeader As System.Windows.Forms.Label

End Class
