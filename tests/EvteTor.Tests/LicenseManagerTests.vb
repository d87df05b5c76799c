''' <summary>The licence manager (i) and its screens: Register for a trial, Expired, Full and Trial.</summary>
Public Class LicenseManagerTests

    <Fact>
    Public Sub TrialOpensRegister()
        ' TRIAL=1 opens Register rather than the Trial screen. The test only waits for it, and
        ' Dispose closes the window.
        Given("TRIAL=1", "DAYSLEFT=5")

        Using run As New ProgramRun("i")
            run.WaitForDialog(Of Register)()
        End Using
    End Sub

    <Fact>
    Public Sub FullShowsVersionAndExpiryAndBuyShowsTheHardwareIdAlone()
        ' With neither TRIAL nor EXPIRED set, the i command shows Full, and the expiry expected is
        ' today plus DAYSLEFT.
        Given("DAYSLEFT=30", "VERSIONNUMBER=5.2")

        Using run As New ProgramRun("i")
            Dim full = run.WaitForDialog(Of Full)()
            Dim host = run.Read(full, Function() full.ParentForm)

            Assert.Equal("eVSM License Manager", run.Read(host, Function() host.Text))
            Assert.Equal("eVSM (TM) version 5.2", run.Read(full, Function() full.lblAppVersion.Text))
            Assert.Equal(Today.AddDays(30).ToShortDateString(), run.Read(full, Function() full.txtLicenseExpiration.Text))

            run.Click(full, full.btnBuy)
            Dim fingerprint = run.WaitForDialog(Of Fingerprint)()
            Assert.Same(host, run.Read(fingerprint, Function() fingerprint.ParentForm))
            ' Buy opens Fingerprint in the same host with only OK visible, the same buttons as the
            ' hwid command shows.
            Assert.Equal({True, False, False}, run.Read(fingerprint, Function() {fingerprint.btnOK.Visible, fingerprint.btnBack.Visible, fingerprint.btnContinue.Visible}))
        End Using
    End Sub

    <Fact>
    Public Sub ExpiredShowsItsMessageAndActivateOpensRegisterInTheSameWindow()
        Given("EXPIRED=True", "VERSIONNUMBER=5.2")

        Using run As New ProgramRun("i")
            Dim expired = run.WaitForDialog(Of Expired)()
            Dim host = run.Read(expired, Function() expired.ParentForm)

            Assert.Equal("eVSM License Manager", run.Read(host, Function() host.Text))
            Assert.Equal("eVSM (TM) version 5.2", run.Read(expired, Function() expired.lblAppVersion.Text))
            Assert.StartsWith("Your license has expired. If you have purchased the eVSM product", run.Read(expired, Function() expired.lblExpiredMessage.Text))

            run.Click(expired, expired.btnActivateLicense)
            Dim register = run.WaitForDialog(Of Register)()
            Assert.Same(host, run.Read(register, Function() register.ParentForm))

            ' Back from Register brings up an Expired screen again, and its Exit then ends Main.
            run.Click(register, register.btnBack)
            run.Click(expired, run.WaitForDialog(Of Expired)().btnExit)
            Assert.True(run.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub TrialAtTheClickShowsTrialWhoseActivateAndBackReturn()
        ' EXPIRED=True makes About show the licence manager button, and the trial state comes only
        ' from the registry write below.
        Given("EXPIRED=True", "DAYSLEFT=7", "VERSIONNUMBER=5.2", "CLOCKBACK=True")

        Using run As New ProgramRun("aboutevsm")
            Dim about = run.WaitForDialog(Of About)()
            ' Trial is stored after About is already up, so this shows the manager reads the state
            ' when clicked rather than keeping what it read at start.
            Store("Trial", 1)
            run.Click(about, about.btnLicenseManager)

            ' CLOCKBACK=True brings a modal clock-set-back message first, which is closed here
            ' before waiting for Trial.
            Assert.Contains("The system clock has been set back", run.CloseMessage())
            Dim trial = run.WaitForDialog(Of Trial)()
            Assert.Equal("eVSM (TM) version 5.2", run.Read(trial, Function() trial.lblAppVersion.Text))
            Assert.Equal("Number of days left: 7", run.Read(trial, Function() trial.lblDaysLeft.Text))

            run.Click(trial, trial.btnActivateLicense)
            Dim register = run.WaitForDialog(Of Register)()
            run.Click(register, register.btnBack)
            ' Assert.Same shows Back from Register returns to the very Trial screen left, not a
            ' new one.
            Assert.Same(trial, run.WaitForDialog(Of Trial)())

            run.Click(trial, trial.btnContinueTrial)
            Assert.True(run.Ended())
        End Using
    End Sub

End Class
