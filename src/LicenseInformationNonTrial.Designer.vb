<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseInformationNonTrial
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
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblHardwareID = New System.Windows.Forms.Label
        Me.lblLicenseExpiration = New System.Windows.Forms.Label
        Me.txtSerialNumber = New System.Windows.Forms.TextBox
        Me.txtHardwareID = New System.Windows.Forms.TextBox
        Me.txtLicenseExpiration = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Location = New System.Drawing.Point(10, 6)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(76, 13)
        Me.lblSerialNumber.TabIndex = 1
        Me.lblSerialNumber.Text = "Serial Number:"
        '
        'lblHardwareID
        '
        Me.lblHardwareID.AutoSize = True
        Me.lblHardwareID.Location = New System.Drawing.Point(10, 26)
        Me.lblHardwareID.Name = "lblHardwareID"
        Me.lblHardwareID.Size = New System.Drawing.Size(70, 13)
        Me.lblHardwareID.TabIndex = 2
        Me.lblHardwareID.Text = "Hardware ID:"
        '
        'lblLicenseExpiration
        '
        Me.lblLicenseExpiration.AutoSize = True
        Me.lblLicenseExpiration.Location = New System.Drawing.Point(10, 46)
        Me.lblLicenseExpiration.Name = "lblLicenseExpiration"
        Me.lblLicenseExpiration.Size = New System.Drawing.Size(110, 13)
        Me.lblLicenseExpiration.TabIndex = 3
        Me.lblLicenseExpiration.Text = "License will expire on:"
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSerialNumber.Location = New System.Drawing.Point(128, 6)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.ReadOnly = True
        Me.txtSerialNumber.Size = New System.Drawing.Size(210, 13)
        Me.txtSerialNumber.TabIndex = 5
        Me.txtSerialNumber.Text = "txtSerialNumber"
        Me.txtSerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHardwareID
        '
        Me.txtHardwareID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHardwareID.Location = New System.Drawing.Point(128, 26)
        Me.txtHardwareID.Name = "txtHardwareID"
        Me.txtHardwareID.ReadOnly = True
        Me.txtHardwareID.Size = New System.Drawing.Size(210, 13)
        Me.txtHardwareID.TabIndex = 6
        Me.txtHardwareID.Text = "txtHardwareID"
        Me.txtHardwareID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLicenseExpiration
        '
        Me.txtLicenseExpiration.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLicenseExpiration.Location = New System.Drawing.Point(128, 46)
        Me.txtLicenseExpiration.Name = "txtLicenseExpiration"
        Me.txtLicenseExpiration.ReadOnly = True
        Me.txtLicenseExpiration.Size = New System.Drawing.Size(210, 13)
        Me.txtLicenseExpiration.TabIndex = 7
        Me.txtLicenseExpiration.Text = "txtLicenseExpiration"
        Me.txtLicenseExpiration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LicenseInformationNonTrial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtLicenseExpiration)
        Me.Controls.Add(Me.txtHardwareID)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.lblLicenseExpiration)
        Me.Controls.Add(Me.lblHardwareID)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Name = "LicenseInformationNonTrial"
        Me.Size = New System.Drawing.Size(350, 80)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lblHardwareID As System.Windows.Forms.Label
    Friend WithEvents lblLicenseExpiration As System.Windows.Forms.Label
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtHardwareID As System.Windows.Forms.TextBox
    Friend WithEvents txtLicenseExpiration As System.Windows.Forms.TextBox

End Class
