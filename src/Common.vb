Imports System.Reflection
Imports Microsoft.Win32
Imports System.IO

''' <summary>
''' Shared helpers for the licence state kept in the Caper subkey under HKCU\Software, and for
''' starting the native checker.
''' </summary>
Public Class Common
    Private Const EVTETOR_TEMP_FILE As String = "EvteTor.dat"
    Private Const EVTETOR_LOG_FILE As String = "Log.txt"
    Private Const REG_KEY_SOFTWARE As String = "Software"
    Private Const REG_KEY_LANRIDOR As String = "LanriDor"
    Private Const REG_KEY_CAPER As String = "Caper"
    Private Const ERR_TEXT_HARDWAREID As String = "Hardware ID"
    Private Const ERR_TEXT_VERSION As String = "Version Number"
    Private Const ERR_TEXT_SERIALNUMBER As String = "Serial Number"
    Private Const ERR_TEXT_DAYSLEFT As String = "Days Left"
    Private Const ERR_TEXT_TRIAL As String = "Trial"
    Private Const ERR_TEXT_EXPIRED As String = "Expired"
    Private Const ERR_TEXT_CLOCKBACK As String = "Clock Back"
    Private Const ERR_TEXT_USERNAME As String = "Username"
    Private Const ERR_TEXT_LOCK As String = "Lock"
    Private Const ERR_REGISTRY_SETVALUE_TEXT As String = "Could not write out ""{0}"" information"
    Private Const ERR_REGISTRY_SETVALUE_CAPTION As String = "Registry Write Error!"
    Private Const ERR_REGISTRY_GETVALUE_TEXT As String = "Could not read out {0} information"
    Private Const ERR_REGISTRY_GETVALUE_CAPTION As String = "Registry Read Error!"

    Public Shared Sub WriteToLog(ByVal text As String)

        ' Appends to log.txt in the user's temp folder. Append mode creates the file on first
        ' use and requires write-only access.
        Dim stStream As New FileStream(Path.GetTempPath() & "log.txt", FileMode.Append, FileAccess.Write)
        Dim sw As New StreamWriter(stStream)
        sw.WriteLine(text)
        sw.Close()
        stStream.Close()
    End Sub

    ' This is a helper function to extract a resource into a file.
    ' Referenced from: http://www.dreamincode.net/forums/topic/46467-embedding-and-extracting-files-to-an-assembly/
    '
    ' You need the full name of the manifest resource, so that you can retrieve it.
    ' A resource name for this assembly will look like:
    '    EvteTor.eVSMLM.exe
    '
    ' This ExtractResourceToFile does a few things:
    '   - It will delete the file if it exists
    '   - It opens a stream to the resource file
    '   - It reads the whole resource and writes it directly to the disk

    Public Shared Sub ExtractResourceToFile(ByVal resourceName As String, ByVal filename As String)
        ' A failed delete is ignored. The Exists test below then skips extraction and leaves
        ' the old file in place.
        If System.IO.File.Exists(filename) Then
            Try
                System.IO.File.Delete(filename)
            Catch

            End Try
        End If
        If System.IO.File.Exists(filename) = False Then
            Dim s As System.IO.Stream
            Dim fs As System.IO.FileStream
            Dim b() As Byte
            Dim assem As System.Reflection.Assembly
            assem = System.Reflection.Assembly.GetExecutingAssembly()
            'open the stream that reads the resource
            s = assem.GetManifestResourceStream(resourceName)
            Using s
                'open the stream to write the file to
                fs = New System.IO.FileStream(filename, IO.FileMode.Create)
                Using fs
                    'read bytes from the s resource to b array 
                    ReDim b(CInt(s.Length) - 1)
                    s.Read(b, 0, b.Length)
                    'write the bytes in the b array to the file 
                    fs.Write(b, 0, b.Length)
                End Using
            End Using
        End If

    End Sub

    Public Shared Sub ActivateLicense()
        ' The resource name is also used as a relative file name, so the file is written to
        ' the current working directory and started from there.
        ExtractResourceToFile("EvteTor.eVSMLM.exe", "EvteTor.eVSMLM.exe")
        Dim proc As New ProcessStartInfo("EvteTor.eVSMLM.exe")
        ' This does not wait for the process, so it returns while the activation tool is still
        ' running.
        Diagnostics.Process.Start(proc)

    End Sub

    ''' <summary>
    ''' Stores the serial and username for the checker, then runs it with -r. An exit code above
    ''' zero means rejected, and zero or below means accepted. Registry errors are swallowed, so
    ''' the checker still runs against whatever values are already stored.
    ''' </summary>
    Public Shared Function CheckCode(ByVal sUsername As String, ByVal sCode As String) As Boolean
        Dim exitCode As Integer

        ' Set the registry values used to check the key
        Try

            ' Open the Caper Key
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
            ' CreateSubKey opens the key if it exists and creates it otherwise, so this also
            ' works on first run.
            regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
            regKey = regKey.CreateSubKey(REG_KEY_CAPER)

            ' Set the values that EvteTor will check
            SetValue(regKey, My.Resources.RegistryNames.SerialNumber, sCode, ERR_TEXT_SERIALNUMBER)
            SetValue(regKey, My.Resources.RegistryNames.Username, sUsername, ERR_TEXT_USERNAME)

            regKey.Close()

        Catch ex As Exception

        End Try

        ' Call EvteTor to write the result to the registry.
        exitCode = CallEvteTorCPP("-r")
        If exitCode > 0 Then
            ' Failure - Invalid key
            Return False
        Else
            ' Success - Valid key
            Return True
        End If

    End Function

    Public Shared Function GetProgramName() As String
        Return "eVSM"
    End Function

    ''' <summary>
    ''' currentDialog must be hosted on a BaseDialog. The replacement is matched by
    ''' currentDialog's type, not by the instance.
    ''' </summary>
    Public Shared Sub ShowDialog(ByVal dialogToShow As Dialog, ByVal currentDialog As Dialog)

        Dim parentDialog As BaseDialog = currentDialog.ParentForm
        parentDialog.ReplaceDialog(dialogToShow, currentDialog.GetType)

    End Sub

    Public Shared Sub GoBackToPriorDialog(ByVal currentDialog As Dialog)

        Dim parentDialog As BaseDialog = currentDialog.ParentForm
        parentDialog.GoBack(currentDialog)

    End Sub

    Public Shared Sub ExitEvteTor()
        ' Ends the message loop on the calling thread only.
        Application.ExitThread()

    End Sub

    ''' <summary>
    ''' Deletes both the temp file and a registry value with the same name. The file delete is
    ''' outside the Try, so IO errors propagate. Registry errors, including a missing value, are
    ''' ignored.
    ''' </summary>
    Public Shared Sub DeleteEvteTorFile()

        Dim sTempPath As String = Path.GetTempPath()
        If IO.File.Exists(sTempPath & EVTETOR_TEMP_FILE) Then
            IO.File.Delete(sTempPath & EVTETOR_TEMP_FILE)
        End If

        Try
            ' Open the Caper Key
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
            regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
            regKey = regKey.CreateSubKey(REG_KEY_CAPER)

            regKey.DeleteValue(EVTETOR_TEMP_FILE, False)
            ' Closed so that the values the checker writes next are read afresh under Mono.
            regKey.Close()

        Catch ex As Exception

        End Try

    End Sub

    ' Safely write out a value to the Registry
    Public Shared Sub SetValue(ByVal regKey As RegistryKey, ByVal name As String, ByVal value As Object, ByVal TextForErrorMsg As String)

        ' A failure shows a message box and is not rethrown, so callers carry on as if the
        ' write succeeded.
        Try
            regKey.SetValue(name, value)
        Catch ex As Exception
            MessageBox.Show(String.Format(ERR_REGISTRY_SETVALUE_TEXT, TextForErrorMsg), ERR_REGISTRY_SETVALUE_CAPTION, MessageBoxButtons.OK)
        End Try

    End Sub

    ''' <summary>
    ''' Each getter below opens the key for writing and creates missing subkeys, so even reading
    ''' state creates the Caper key. Convert.ToBoolean(Nothing) is False, so an absent value
    ''' reads as not trial.
    ''' </summary>
    Public Shared Function IsTrial() As Boolean
        Dim value As Object

        '' Open the Caper Key
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
        regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
        regKey = regKey.CreateSubKey(REG_KEY_CAPER)

        '' Get and return the value 
        value = Common.GetValue(regKey, My.Resources.RegistryNames.Trial, Common.ERR_TEXT_TRIAL)

        Return Convert.ToBoolean(value)

    End Function

    ''' <summary>
    ''' An absent value reads as not expired.
    ''' </summary>
    Public Shared Function IsExpired() As Boolean
        Dim value As Object

        '' Open the Caper Key
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
        regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
        regKey = regKey.CreateSubKey(REG_KEY_CAPER)

        '' Get and return the value 
        value = Common.GetValue(regKey, My.Resources.RegistryNames.Expired, Common.ERR_TEXT_EXPIRED)

        Return Convert.ToBoolean(value)

    End Function

    ''' <summary>
    ''' An absent value reads as no clock tampering.
    ''' </summary>
    Public Shared Function IsClockBack() As Boolean
        Dim value As Object

        '' Open the Caper Key
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
        regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
        regKey = regKey.CreateSubKey(REG_KEY_CAPER)

        '' Get and return the value 
        value = Common.GetValue(regKey, My.Resources.RegistryNames.ClockBack, Common.ERR_TEXT_CLOCKBACK)

        Return Convert.ToBoolean(value)

    End Function

    Public Shared Function GetVersion() As String
        Dim value As Object

        '' Open the Caper Key
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
        regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
        regKey = regKey.CreateSubKey(REG_KEY_CAPER)

        '' Get and return the value 
        value = Common.GetValue(regKey, My.Resources.RegistryNames.VersionNumber, Common.ERR_TEXT_VERSION)

        ' Convert.ToString(Nothing) gives an empty string, so an absent value returns "".
        Return Convert.ToString(value)

    End Function

    Public Shared Function GetHWID() As String
        Dim value As Object

        '' Open the Caper Key
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
        regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
        regKey = regKey.CreateSubKey(REG_KEY_CAPER)

        '' Get and return the value 
        value = Common.GetValue(regKey, My.Resources.RegistryNames.HardwareID, Common.ERR_TEXT_HARDWAREID)

        Return Convert.ToString(value)

    End Function

    Public Shared Function GetDaysLeft() As String
        Dim value As Object

        '' Open the Caper Key
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
        regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
        regKey = regKey.CreateSubKey(REG_KEY_CAPER)

        '' Get and return the value 
        value = Common.GetValue(regKey, My.Resources.RegistryNames.DaysLeft, Common.ERR_TEXT_DAYSLEFT)

        Return Convert.ToString(value)

    End Function

    Public Shared Function GetSerialNumber() As String
        Dim value As Object

        '' Open the Caper Key
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
        regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
        regKey = regKey.CreateSubKey(REG_KEY_CAPER)

        '' Get and return the value 
        value = Common.GetValue(regKey, My.Resources.RegistryNames.SerialNumber, Common.ERR_TEXT_SERIALNUMBER)

        Return Convert.ToString(value)

    End Function

    ''' <summary>
    ''' Expiry is the current time plus the stored days left. For example, "12" gives twelve
    ''' days from now and "0.5" gives twelve hours from now. An absent value converts to 0,
    ''' which gives today, and non-numeric text throws.
    ''' </summary>
    Public Shared Function GetExpireDate() As String
        Dim expireDate As Date
        Dim daysLeft As Object

        '' Open the Caper Key
        Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(REG_KEY_SOFTWARE, True)
        regKey = regKey.CreateSubKey(REG_KEY_LANRIDOR)
        regKey = regKey.CreateSubKey(REG_KEY_CAPER)

        '' Get and return the value 
        daysLeft = Common.GetValue(regKey, My.Resources.RegistryNames.DaysLeft, Common.ERR_TEXT_DAYSLEFT)
        expireDate = Now.AddDays(Convert.ToDouble(daysLeft))

        ' "d" is the current culture's short date pattern, so the text differs between
        ' locales.
        Return expireDate.ToString("d")

    End Function

    ' Safely read the value from the Registry
    Public Shared Function GetValue(ByVal regKey As RegistryKey, ByVal name As String, ByVal TextForErrorMsg As String) As Object
        Dim value As Object = Nothing

        Try
            value = regKey.GetValue(name)
        Catch ex As Exception
            MessageBox.Show(String.Format(ERR_REGISTRY_GETVALUE_TEXT, TextForErrorMsg), ERR_REGISTRY_GETVALUE_CAPTION, MessageBoxButtons.OK)
        End Try

        Return value

    End Function

    ''' <summary>
    ''' Runs EvteTor.exe with the given argument, blocks until it exits and returns its exit
    ''' code.
    ''' </summary>
    Public Shared Function CallEvteTorCPP(ByVal argument As String) As Integer
        Dim EvteTorProcess As Process

        Dim BinDir As String = System.IO.Path.GetDirectoryName([Assembly].GetExecutingAssembly.CodeBase)

        Dim proc As New ProcessStartInfo("EvteTor.exe", argument)

        ' Windows gives "file:\C:\dir" and Mono "file:/dir"; both leave the plain folder.
        BinDir = Replace(Replace(BinDir, "file:\", ""), "file:", "")
        ' With shell execute, the working directory is where the relative "EvteTor.exe" is
        ' looked up, so the checker must sit beside this assembly.
        proc.WorkingDirectory = BinDir

        EvteTorProcess = Process.Start(proc)

        ' There is no timeout, so the caller waits as long as the checker runs.
        EvteTorProcess.WaitForExit()
        Return EvteTorProcess.ExitCode
    End Function

End Class
