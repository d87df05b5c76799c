''' <summary>
''' Runs the program with the aboutevsm argument after setting the licence variables with Given,
''' then reads the About dialog's controls on its own thread through ProgramRun. The trial case
''' checks the version, days left, the current year and that Activate puts Register in the same host
''' window. The non-trial theory checks serial, hardware id, expiry and when the licence manager
''' button shows.
''' </summary>
Public Class AboutTests

    <Fact>
    Public Sub TrialShowsVersionDaysLeftAndThisYearAndActivateOpensRegister()
        Given("TRIAL=1", "DAYSLEFT=12", "VERSIONNUMBER=5.2")

        Using run As New ProgramRun("aboutevsm")
            Dim about = run.WaitForDialog(Of About)()

            Assert.Equal("eVSM (TM) version 5.2", run.Read(about, Function() about.lblAppVersion.Text))
            Assert.Contains(Now.Year.ToString(), run.Read(about, Function() about.lblCopyright.Text))
            ' Single fails if the licence group holds no trial panel or more than one, so this
            ' also checks that exactly one is placed.
            Dim trial = run.Read(about, Function() about.gbLicenseInfo.Controls.OfType(Of LicenseInformationTrial)().Single())
            Assert.Equal("Number of days left: 12", run.Read(about, Function() trial.lblDaysLeft.Text))
            Assert.False(run.Read(about, Function() about.btnLicenseManager.Visible))

            Dim host = run.Read(about, Function() about.ParentForm)
            run.Click(about, about.btnActivateLicense)
            Dim register = run.WaitForDialog(Of Register)()
            ' Assert.Same on the host shows that Register takes About's place inside one window
            ' rather than opening another.
            Assert.Same(host, run.Read(register, Function() register.ParentForm))
        End Using
    End Sub

    <Theory>
    <InlineData("DAYSLEFT=12", "", False)>
    <InlineData("DAYSLEFT=0", "EXPIRED=True", True)>
    Public Sub NonTrialShowsTheLicenceAndLicenseManagerOnlyWhenExpired(ByVal daysLeft As String, ByVal expired As String, ByVal managerShown As Boolean)
        Given("FINGERPRINT=ABCD-1234", "USERKEY=SER-42", daysLeft, expired)

        Using run As New ProgramRun("aboutevsm")
            Dim about = run.WaitForDialog(Of About)()
            Dim licence = run.Read(about, Function() about.gbLicenseInfo.Controls.OfType(Of LicenseInformationNonTrial)().Single())

            Assert.Equal("SER-42", run.Read(about, Function() licence.txtSerialNumber.Text))
            Assert.Equal("ABCD-1234", run.Read(about, Function() licence.txtHardwareID.Text))
            ' The expiry is today plus DAYSLEFT in short date form, so DAYSLEFT=12 expects
            ' today+12. The expired row expects N/A instead, with DAYSLEFT=0.
            Dim expiry = If(managerShown, "N/A", Today.AddDays(12).ToString("d"))
            Assert.Equal(expiry, run.Read(about, Function() licence.txtLicenseExpiration.Text))
            Assert.Equal(managerShown, run.Read(about, Function() about.btnLicenseManager.Visible))

            run.Click(about, about.btnClose)
            Assert.True(run.Ended())
        End Using
    End Sub

End Class
