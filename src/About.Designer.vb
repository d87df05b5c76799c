<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.btnLicenseManager = New System.Windows.Forms.Button
        Me.btnWebsite = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnActivateLicense = New System.Windows.Forms.Button
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.gbLicenseInfo = New System.Windows.Forms.GroupBox
        Me.pbIcon = New System.Windows.Forms.PictureBox
        Me.lblAppVersion = New System.Windows.Forms.Label
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnLicenseManager
        '
        Me.btnLicenseManager.Location = New System.Drawing.Point(106, 188)
        Me.btnLicenseManager.Name = "btnLicenseManager"
        Me.btnLicenseManager.Size = New System.Drawing.Size(97, 23)
        Me.btnLicenseManager.TabIndex = 7
        Me.btnLicenseManager.Text = "{0} License Manager"
        Me.btnLicenseManager.UseVisualStyleBackColor = True
        '
        'btnWebsite
        '
        Me.btnWebsite.Location = New System.Drawing.Point(209, 188)
        Me.btnWebsite.Name = "btnWebsite"
        Me.btnWebsite.Size = New System.Drawing.Size(89, 23)
        Me.btnWebsite.TabIndex = 6
        Me.btnWebsite.Text = "{0} Website"
        Me.btnWebsite.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(304, 188)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(54, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnActivateLicense
        '
        Me.btnActivateLicense.Location = New System.Drawing.Point(5, 188)
        Me.btnActivateLicense.Name = "btnActivateLicense"
        Me.btnActivateLicense.Size = New System.Drawing.Size(95, 23)
        Me.btnActivateLicense.TabIndex = 4
        Me.btnActivateLicense.Text = "Activate License"
        Me.btnActivateLicense.UseVisualStyleBackColor = True
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(31, 163)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(292, 13)
        Me.lblCopyright.TabIndex = 3
        Me.lblCopyright.Text = "Copyright (C) 2000-{0} LanriDor, Inc. All Rights Reserved."
        '
        'gbLicenseInfo
        '
        Me.gbLicenseInfo.Location = New System.Drawing.Point(5, 46)
        Me.gbLicenseInfo.Name = "gbLicenseInfo"
        Me.gbLicenseInfo.Size = New System.Drawing.Size(353, 105)
        Me.gbLicenseInfo.TabIndex = 2
        Me.gbLicenseInfo.TabStop = False
        Me.gbLicenseInfo.Text = "License Information"
        '
        'pbIcon
        '
        Me.pbIcon.Image = My.Resources.Resources.tellaNor
        Me.pbIcon.Location = New System.Drawing.Point(8, 6)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(34, 34)
        Me.pbIcon.TabIndex = 1
        Me.pbIcon.TabStop = False
        '
        'lblAppVersion
        '
        Me.lblAppVersion.AutoSize = True
        Me.lblAppVersion.Location = New System.Drawing.Point(49, 16)
        Me.lblAppVersion.Name = "lblAppVersion"
        Me.lblAppVersion.Size = New System.Drawing.Size(100, 13)
        Me.lblAppVersion.TabIndex = 0
        Me.lblAppVersion.Text = "{0} (TM) version {1}"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnLicenseManager)
        Me.Controls.Add(Me.btnWebsite)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnActivateLicense)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.gbLicenseInfo)
        Me.Controls.Add(Me.pbIcon)
        Me.Controls.Add(Me.lblAppVersion)
        Me.Name = "About"
        Me.Size = New System.Drawing.Size(363, 218)
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAppVersion As System.Windows.Forms.Label
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents gbLicenseInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents btnActivateLicense As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnWebsite As System.Windows.Forms.Button
    Friend WithEvents btnLicenseManager As System.Windows.Forms.Button

End Class
