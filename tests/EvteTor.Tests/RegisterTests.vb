''' <summary>
''' Opens the Register screen with the l argument and presses its buttons: an empty key, Help, Back,
''' a key the checker refuses, and an ev key. CloseMessage takes each message box's text.
''' WaitForDialog returning the same Register instance shows the screen stayed.
''' </summary>
Public Class RegisterTests

    <Fact>
    Public Sub EmptyKeyIsRefusedAndTheScreenStays()
        Using run As New ProgramRun("l")
            Dim register = run.WaitForDialog(Of Register)()
            run.Click(register, register.btnContinue)

            Assert.Equal("You must enter a Key to proceed.", run.CloseMessage())
            Assert.Same(register, run.WaitForDialog(Of Register)())
            ' Checking that the host is not disposed rules out the window having closed around the
            ' screen.
            Assert.False(run.Read(register, Function() register.ParentForm.IsDisposed))
        End Using
    End Sub

    <Fact>
    Public Sub HelpThatCannotOpenThePageShowsWhyAndTheScreenStays()
        Using run As New ProgramRun("l")
            Dim register = run.WaitForDialog(Of Register)()
            run.Click(register, register.btnHelp)

            ' This Mono cannot open the page, so the failure shows instead of ending the program.
            Assert.NotEmpty(run.CloseMessage())
            Assert.Same(register, run.WaitForDialog(Of Register)())
        End Using
    End Sub

    <Fact>
    Public Sub BackOnTheFirstScreenEndsTheProgram()
        Using run As New ProgramRun("l")
            Dim register = run.WaitForDialog(Of Register)()
            run.Click(register, register.btnBack)

            Assert.True(run.Ended())
        End Using
    End Sub

    <Fact>
    Public Sub KeyRefusedByTheCheckerIsStoredAndReported()
        Using run As New ProgramRun("l")
            Dim register = run.WaitForDialog(Of Register)()
            run.Change(register, Sub() register.txtSerialNumber.Text = "1234-5678")
            run.Click(register, register.btnContinue)

            Assert.StartsWith("The key you entered is not valid.", run.CloseMessage())
            ' The entered key and a username are in the registry after the checker refuses, so
            ' they stay stored despite the failure.
            Assert.Equal("1234-5678", Stored("SerialNumber"))
            Assert.Equal("TELLANOR8", Stored("Username"))
            Assert.Same(register, run.WaitForDialog(Of Register)())
        End Using
    End Sub

    <Fact>
    Public Sub EvKeyInAnyCaseGoesToTheActivationPageNotTheChecker()
        Store("SerialNumber", "OLD-KEY")

        Using run As New ProgramRun("l")
            Dim register = run.WaitForDialog(Of Register)()
            ' A key starting with ev, here in lower case, goes to the activation page.
            ' SerialNumber keeping OLD-KEY shows nothing was stored.
            run.Change(register, Sub() register.txtSerialNumber.Text = "ev-1234")
            run.Click(register, register.btnContinue)

            ' This Mono cannot open the page, so the failure shows instead of the program exiting.
            Assert.DoesNotContain("not valid", run.CloseMessage())
            Assert.Equal("OLD-KEY", Stored("SerialNumber"))
        End Using
    End Sub

End Class
