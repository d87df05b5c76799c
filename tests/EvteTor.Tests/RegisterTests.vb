Public Class RegisterTests

    <Fact>
    Public Sub EmptyKeyIsRefusedAndTheScreenStays()
        Using run As New ProgramRun("l")
            Dim register = run.WaitForDialog(Of Register)()
            run.Click(register, register.btnContinue)

            Assert.Equal("You must enter a Key to proceed.", run.CloseMessage())
            Assert.Same(register, run.WaitForDialog(Of Register)())
            Assert.False(run.Read(register, Function() register.ParentForm.IsDisposed))
        End Using
    End Sub

End Class
