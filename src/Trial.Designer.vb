<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Trial
    Inherits EvteTor.Dialog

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
        Me.lblAppVersion = New System.Windows.Forms.Label
        Me.lblTrialHeader = New System.Windows.Forms.Label
        Me.lblDaysLeft = New System.Windows.Forms.Label
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.btnActivateLicense = New System.Windows.Forms.Button
        Me.btnEnterSerial = New System.Windows.Forms.Button
        Me.btnContinueTrial = New System.Windows.Forms.Button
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
        'lblTrialHeader
        '
        Me.lblTrialHeader.AutoSize = True
        Me.lblTrialHeader.Location = New System.Drawing.Point(5, 27)
        Me.lblTrialHeader.Name = "lblTrialHeader"
        Me.lblTrialHeader.Size = New System.Drawing.Size(220, 13)
        Me.lblTrialHeader.TabIndex = 5
        Me.lblTrialHeader.Text = "You are running a trial version of this product."
        '
        'lblDaysLeft
        '
        Me.lblDaysLeft.AutoSize = True
        Me.lblDaysLeft.Location = New System.Drawing.Point(5, 49)
        Me.lblDaysLeft.Name = "lblDaysLeft"
        Me.lblDaysLeft.Size = New System.Drawing.Size(118, 13)
        Me.lblDaysLeft.TabIndex = 6
        Me.lblDaysLeft.Text = "Number of days left: {0}"
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(5, 71)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(274, 30)
        Me.lblInstructions.TabIndex = 7
        Me.lblInstructions.Text = "If you have purchased the {0} product please activate using the ""Activate Licens" & _
            "e"" button below."
        '
        'btnActivateLicense
        '
        Me.btnActivateLicense.AutoSize = True
        Me.btnActivateLicense.Location = New System.Drawing.Point(6, 105)
        Me.btnActivateLicense.Name = "btnActivateLicense"
        Me.btnActivateLicense.Size = New System.Drawing.Size(96, 23)
        Me.btnActivateLicense.TabIndex = 8
        Me.btnActivateLicense.Text = "Activate License"
        Me.btnActivateLicense.UseVisualStyleBackColor = True
        '
        'btnEnterSerial
        '
        Me.btnEnterSerial.AutoSize = True
        Me.btnEnterSerial.Location = New System.Drawing.Point(108, 105)
        Me.btnEnterSerial.Name = "btnEnterSerial"
        Me.btnEnterSerial.Size = New System.Drawing.Size(81, 23)
        Me.btnEnterSerial.TabIndex = 9
        Me.btnEnterSerial.Text = "Enter Serial #"
        Me.btnEnterSerial.UseVisualStyleBackColor = True
        Me.btnEnterSerial.Visible = False
        '
        'btnContinueTrial
        '
        Me.btnContinueTrial.AutoSize = True
        Me.btnContinueTrial.Location = New System.Drawing.Point(195, 105)
        Me.btnContinueTrial.Name = "btnContinueTrial"
        Me.btnContinueTrial.Size = New System.Drawing.Size(82, 23)
        Me.btnContinueTrial.TabIndex = 10
        Me.btnContinueTrial.Text = "Continue Trial"
        Me.btnContinueTrial.UseVisualStyleBackColor = True
        '
        'Trial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnContinueTrial)
        Me.Controls.Add(Me.btnEnterSerial)
        Me.Controls.Add(Me.btnActivateLicense)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.lblDaysLeft)
        Me.Controls.Add(Me.lblTrialHeader)
        Me.Controls.Add(Me.lblAppVersion)
        Me.Name = "Trial"
        Me.Size = New System.Drawing.Size(284, 135)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAppVersion As System.Windows.Forms.Label
    Friend WithEvents lblTrialHeader As System.Windows.Forms.Label
    Friend WithEvents lblDaysLeft As System.Windows.Forms.Label
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents btnActivateLicense As System.Windows.Forms.Button
    Friend WithEvents btnEnterSerial As System.Windows.Forms.Button
    Friend WithEvents btnContinueTrial As System.Windows.Forms.Button

End Class
