<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Full
    Inherits EvteTor.Dialog

    'Form overrides dispose to clean up the component list.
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
        Me.lblAppVersion = New System.Windows.Forms.Label()
        Me.lblLicenseExpiration = New System.Windows.Forms.Label()
        Me.txtLicenseExpiration = New System.Windows.Forms.TextBox()
        Me.lblBuy = New System.Windows.Forms.Label()
        Me.lblEnterSerial = New System.Windows.Forms.Label()
        Me.btnEnterSerial = New System.Windows.Forms.Button()
        Me.btnBuy = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblAppVersion
        '
        Me.lblAppVersion.AutoSize = True
        Me.lblAppVersion.Location = New System.Drawing.Point(5, 5)
        Me.lblAppVersion.Name = "lblAppVersion"
        Me.lblAppVersion.Size = New System.Drawing.Size(100, 13)
        Me.lblAppVersion.TabIndex = 1
        Me.lblAppVersion.Text = "{0} (TM) version {1}"
        '
        'lblLicenseExpiration
        '
        Me.lblLicenseExpiration.AutoSize = True
        Me.lblLicenseExpiration.Location = New System.Drawing.Point(5, 33)
        Me.lblLicenseExpiration.Name = "lblLicenseExpiration"
        Me.lblLicenseExpiration.Size = New System.Drawing.Size(110, 13)
        Me.lblLicenseExpiration.TabIndex = 4
        Me.lblLicenseExpiration.Text = "License will expire on:"
        '
        'txtLicenseExpiration
        '
        Me.txtLicenseExpiration.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLicenseExpiration.Location = New System.Drawing.Point(129, 33)
        Me.txtLicenseExpiration.Name = "txtLicenseExpiration"
        Me.txtLicenseExpiration.ReadOnly = True
        Me.txtLicenseExpiration.Size = New System.Drawing.Size(103, 13)
        Me.txtLicenseExpiration.TabIndex = 8
        Me.txtLicenseExpiration.Text = "txtLicenseExpiration"
        Me.txtLicenseExpiration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBuy
        '
        Me.lblBuy.Location = New System.Drawing.Point(5, 64)
        Me.lblBuy.Name = "lblBuy"
        Me.lblBuy.Size = New System.Drawing.Size(229, 29)
        Me.lblBuy.TabIndex = 9
        Me.lblBuy.Text = "To extend your license of {0} please use the ""Buy {0}"" button below."
        '
        'lblEnterSerial
        '
        Me.lblEnterSerial.Location = New System.Drawing.Point(5, 103)
        Me.lblEnterSerial.Name = "lblEnterSerial"
        Me.lblEnterSerial.Size = New System.Drawing.Size(229, 41)
        Me.lblEnterSerial.TabIndex = 10
        Me.lblEnterSerial.Text = "If you have recently extended your license of the {0} product please register it u" & _
            "sing the ""Enter Serial #"" button below."
        '
        'btnEnterSerial
        '
        Me.btnEnterSerial.AutoSize = True
        Me.btnEnterSerial.Location = New System.Drawing.Point(6, 161)
        Me.btnEnterSerial.Name = "btnEnterSerial"
        Me.btnEnterSerial.Size = New System.Drawing.Size(81, 23)
        Me.btnEnterSerial.TabIndex = 11
        Me.btnEnterSerial.Text = "Enter Serial #"
        Me.btnEnterSerial.UseVisualStyleBackColor = True
        Me.btnEnterSerial.Visible = False
        '
        'btnBuy
        '
        Me.btnBuy.AutoSize = True
        Me.btnBuy.Location = New System.Drawing.Point(93, 161)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(81, 23)
        Me.btnBuy.TabIndex = 12
        Me.btnBuy.Text = "Buy {0}"
        Me.btnBuy.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.Location = New System.Drawing.Point(180, 161)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(52, 23)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Full
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.btnEnterSerial)
        Me.Controls.Add(Me.lblEnterSerial)
        Me.Controls.Add(Me.lblBuy)
        Me.Controls.Add(Me.txtLicenseExpiration)
        Me.Controls.Add(Me.lblLicenseExpiration)
        Me.Controls.Add(Me.lblAppVersion)
        Me.Name = "Full"
        Me.Size = New System.Drawing.Size(240, 191)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAppVersion As System.Windows.Forms.Label
    Friend WithEvents lblLicenseExpiration As System.Windows.Forms.Label
    Friend WithEvents txtLicenseExpiration As System.Windows.Forms.TextBox
    Friend WithEvents lblBuy As System.Windows.Forms.Label
    Friend WithEvents lblEnterSerial As System.Windows.Forms.Label
    Friend WithEvents btnEnterSerial As System.Windows.Forms.Button
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
End Class
