Imports Microsoft.Win32

''' <summary>The commands that only run the checker: -w, client and no argument.</summary>
Public Class CheckerTests

    <Fact>
    Public Sub WriteCopiesTheVariablesWithTheirTypesAndRemovesUnsetOnes()
        ' A stale SerialNumber is stored first and USERKEY is left unset, so -w must delete the
        ' value, not keep it.
        Store("SerialNumber", "OLD-KEY")
        Given("FINGERPRINT=ABCD-1234", "DAYSLEFT=12", "VERSIONNUMBER=5.2")

        Using run As New ProgramRun("-w")
            Assert.True(run.Ended())
        End Using

        Assert.Equal("ABCD-1234", Stored("HardwareID"))
        ' 12 parses as a whole number and comes back as an Integer DWORD, while 5.2 fails
        ' Integer.TryParse and stays a string.
        Assert.Equal(12, Stored("DaysLeft"))
        Assert.Equal("5.2", Stored("VersionNumber"))
        Assert.Null(Stored("SerialNumber"))
    End Sub

    <Fact>
    Public Sub ClientIsRefusedAndTheLaterArgumentStillRuns()
        Store("HardwareID", "OLD-HWID")
        Given("FINGERPRINT=CLNT-0001")

        ' The old HardwareID is replaced only if the -w after client is still acted on.
        Using run As New ProgramRun("client", "-w")
            Assert.True(run.Ended())
        End Using

        Assert.Equal("CLNT-0001", Stored("HardwareID"))
    End Sub

    <Theory>
    <InlineData("TRIAL=1")>
    <InlineData("EXPIRED=True")>
    <InlineData("DAYSLEFT=30")>
    Public Sub NoArgumentWritesTheStateAndOpensNoDialog(ByVal state As String)
        Given("FINGERPRINT=NONE-0001", state)

        Using run As New ProgramRun()
            Assert.True(run.Ended())
        End Using

        Assert.Equal("NONE-0001", Stored("HardwareID"))
    End Sub

End Class
