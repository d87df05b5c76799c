''' <summary>
''' Runs the hwid command twice with different FINGERPRINT values, so the second pass shows the
''' dialog takes the hardware id of its own run. It also checks that only OK is visible and that it
''' ends Main.
''' </summary>
Public Class FingerprintTests

    <Fact>
    Public Sub HwidShowsTheHardwareIdOfThisRunWithOnlyOk()
        For Each hardwareId In {"ABCD-1234", "WXYZ-9876"}
            Given("FINGERPRINT=" & hardwareId)
            Using run As New ProgramRun("hwid")
                Dim fingerprint = run.WaitForDialog(Of Fingerprint)()

                Assert.Equal(hardwareId, run.Read(fingerprint, Function() fingerprint.txtHardwareID.Text))
                Assert.Equal({True, False, False}, run.Read(fingerprint, Function() {fingerprint.btnOK.Visible, fingerprint.btnBack.Visible, fingerprint.btnContinue.Visible}))

                run.Click(fingerprint, fingerprint.btnOK)
                Assert.True(run.Ended())
            End Using
        Next
    End Sub

End Class
