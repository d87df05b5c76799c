''' <summary>
''' Stand-in for the native licence checker EvteTor.exe, which is not to be had here.
''' "-w" copies the protection wrapper's environment variables into the licence values under
''' HKCU\Software\LanriDor\Caper: a whole number as a DWORD, other text as a string, and a variable
''' that is not set removes its value. Every other call is a licence check, which this stand-in
''' always refuses with exit code 1, writing nothing.
''' </summary>
Module Checker

    Private ReadOnly ValueOfVariable As String(,) = {
        {"FINGERPRINT", "HardwareID"},
        {"DAYSLEFT", "DaysLeft"},
        {"TRIAL", "Trial"},
        {"EXPIRED", "Expired"},
        {"CLOCKBACK", "ClockBack"},
        {"VERSIONNUMBER", "VersionNumber"},
        {"USERKEY", "SerialNumber"},
        {"ALTUSERNAME", "Username"}}

    Function Main(ByVal arguments() As String) As Integer
        If arguments.Length <> 1 OrElse arguments(0) <> "-w" Then
            Return 1
        End If

        Using caper As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\LanriDor\Caper")
            For row As Integer = 0 To ValueOfVariable.GetUpperBound(0)
                Dim text As String = Environment.GetEnvironmentVariable(ValueOfVariable(row, 0))
                Dim number As Integer
                If text Is Nothing Then
                    caper.DeleteValue(ValueOfVariable(row, 1), False)
                ElseIf Integer.TryParse(text, number) Then
                    caper.SetValue(ValueOfVariable(row, 1), number, RegistryValueKind.DWord)
                Else
                    caper.SetValue(ValueOfVariable(row, 1), text, RegistryValueKind.String)
                End If
            Next
        End Using
        Return 0
    End Function

End Module
