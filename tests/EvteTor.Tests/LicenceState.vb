Imports Microsoft.Win32

''' <summary>
''' The protection wrapper's variables that the checker copies into the registry on -w, and the
''' registry values the program reads back.
''' </summary>
Friend Module LicenceState

    Private ReadOnly Variables As String() = {"FINGERPRINT", "DAYSLEFT", "TRIAL", "EXPIRED", "CLOCKBACK", "VERSIONNUMBER", "USERKEY", "ALTUSERNAME"}
    Private Const CaperKey As String = "Software\LanriDor\Caper"

    ''' <summary>Sets the given NAME=value variables and clears the others.</summary>
    Public Sub Given(ParamArray assignments As String())
        For Each name In Variables
            Environment.SetEnvironmentVariable(name, Nothing)
        Next
        For Each assignment In assignments.Where(Function(a) a <> "")
            Dim parts = assignment.Split("="c)
            Environment.SetEnvironmentVariable(parts(0), parts(1))
        Next
    End Sub

    ''' <summary>
    ''' Mono keeps the values it read while any handle to the key is open, and the program's getters
    ''' leave theirs open. Closing one handle drops them all, as a new process starts.
    ''' </summary>
    Public Sub ReadAfresh()
        Registry.CurrentUser.CreateSubKey(CaperKey).Close()
    End Sub

    Public Function Stored(ByVal name As String) As Object
        ReadAfresh()
        Using caper = Registry.CurrentUser.CreateSubKey(CaperKey)
            Return caper.GetValue(name)
        End Using
    End Function

    Public Sub Store(ByVal name As String, ByVal value As Object)
        Using caper = Registry.CurrentUser.CreateSubKey(CaperKey)
            caper.SetValue(name, value)
        End Using
    End Sub

End Module
