<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Expired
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
        Me.lblExpiredMessage = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnEnterSerial = New System.Windows.Forms.Button()
        Me.btnActivateLicense = New System.Windows.Forms.Button()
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
        'lblExpiredMessage
        '
        Me.lblExpiredMessage.Location = New System.Drawing.Point(5, 28)
        Me.lblExpiredMessage.Name = "lblExpiredMessage"
        Me.lblExpiredMessage.Size = New System.Drawing.Size(245, 46)
        Me.lblExpiredMessage.TabIndex = 2
        Me.lblExpiredMessage.Text = "Your license has expired. If you have purchased the {0} product please register u" & _
            "sing the ""Activate License"" button below"
        '
        'btnExit
        '
        Me.btnExit.AutoSize = True
        Me.btnExit.Location = New System.Drawing.Point(198, 77)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(52, 23)
        Me.btnExit.TabIndex = 13
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnEnterSerial
        '
        Me.btnEnterSerial.AutoSize = True
        Me.btnEnterSerial.Location = New System.Drawing.Point(111, 77)
        Me.btnEnterSerial.Name = "btnEnterSerial"
        Me.btnEnterSerial.Size = New System.Drawing.Size(81, 23)
        Me.btnEnterSerial.TabIndex = 12
        Me.btnEnterSerial.Text = "Enter Serial #"
        Me.btnEnterSerial.UseVisualStyleBackColor = True
        Me.btnEnterSerial.Visible = False
        '
        'btnActivateLicense
        '
        Me.btnActivateLicense.AutoSize = True
        Me.btnActivateLicense.Location = New System.Drawing.Point(9, 77)
        Me.btnActivateLicense.Name = "btnActivateLicense"
        Me.btnActivateLicense.Size = New System.Drawing.Size(96, 23)
        Me.btnActivateLicense.TabIndex = 11
        Me.btnActivateLicense.Text = "Activate License"
        Me.btnActivateLicense.UseVisualStyleBackColor = True
        '
        'Expired
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnEnterSerial)
        Me.Controls.Add(Me.btnActivateLicense)
        Me.Controls.Add(Me.lblExpiredMessage)
        Me.Controls.Add(Me.lblAppVersion)
        Me.Name = "Expired"
        Me.Size = New System.Drawing.Size(262, 108)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAppVersion As System.Windows.Forms.Label
    Friend WithEvents lblExpiredMessage As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnEnterSerial As System.Windows.Forms.Button
    Friend WithEvents btnActivateLicense As System.Windows.Forms.Button
End Class
