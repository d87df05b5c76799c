' Reports licensing state from one of two sources fixed at construction: process environment
' variables in WrappedDLL mode, otherwise string values under a current-user registry key. The
' constructor first passes the embedded library names to Common.ExtractResourceToFile, and in
' WrappedDLL mode also makes an early call into Passport.dll. GetEnvironmentalVariable is the
' single read path that IsTrial, IsExpired, IsClockBack and GetLicenseExpirationDate interpret.
' CheckCode bypasses it and calls the CheckCode export of ArmAccess.dll, loaded lazily through
' ArmAccessPtr.
Imports Microsoft.Win32
Imports EvteTor.My.Resources
Imports System.Runtime.InteropServices
Imports System.Diagnostics


Public Class PassportCertificate
#Region "Private Constants"
    ''' <summary>
    ''' Target file names for the EVTETOR_* resources; PASSPORT also names the library that
    ''' GetWindow is imported from.
    ''' </summary>
    Private Const PASSPORT As String = "Passport.dll"
    Private Const EVTETOR_PASSPORT As String = "EvteTor.Passport.dll"
    Private Const ARMACCESS As String = "ArmAccess.dll"
    Private Const EVTETOR_ARMACCESS As String = "EvteTor.ArmAccess.dll"

    ''' <summary>
    ''' Compared against upper-cased Expired and ClockBack values, so "true" and "True" both count.
    ''' </summary>
    Private Const VALUE_TRUE As String = "TRUE"
    ''' <summary>
    ''' Trial counts only on an exact match, so " 1" or "01" reads as not a trial.
    ''' </summary>
    Private Const IS_TRIAL_FLAG As String = "1"
    Private Const REG_KEY_SOFTWARE As String = "Software"
    Private Const REG_KEY_LANRIDOR As String = "LanriDor"
    Private Const REG_KEY_CAPER As String = "Caper"
#End Region

#Region "Private Variables"
    ''' <summary>
    ''' Module handle for ArmAccess.dll, zero until ArmAccessPtr first loads it.
    ''' </summary>
    Private _ArmAccessPtr As IntPtr
    Private _PassportSource As PassportSourceType
#End Region

#Region "Properties"
    Protected ReadOnly Property ArmAccessPtr() As IntPtr
        Get
            ' LoadLibrary returns zero on failure, so a failed load leaves the field zero and the
            ' next access tries again.
            If _ArmAccessPtr.Equals(IntPtr.Zero) Then
                _ArmAccessPtr = LoadLibrary(ARMACCESS)
            End If

            Return _ArmAccessPtr
        End Get
    End Property

    Protected Property PassportSource() As PassportSourceType
        Get
            Return _PassportSource
        End Get
        Set(ByVal value As PassportSourceType)
            _PassportSource = value
        End Set
    End Property
#End Region

#Region "Public Methods"
    Public Sub New(ByVal passportSource As PassportSourceType)
        Try
            'initialze
            Me.PassportSource = passportSource

            ' ArmAccess.dll is written out in both modes because CheckCode uses it whatever the
            ' source.
            Common.ExtractResourceToFile(PassportCertificate.EVTETOR_ARMACCESS, PassportCertificate.ARMACCESS)

            If Me.PassportSource = PassportSourceType.WrappedDLL Then

                'Dump orginal resources out
                Common.ExtractResourceToFile(PassportCertificate.EVTETOR_PASSPORT, PassportCertificate.PASSPORT)

                ' Passport has a a bug when loading the library. It holds up on executing the body of the DLL method
                ' being called before returning if the library has not been loaded previously
                ' It is suspected that some static or shared variable is in a "not defined" state in the library
                ' However the DLL loads once it knows it is not the first time your using it in your AppDomain.
                ' The dummy call to GetWindow Loads this DLL space in the proccess or AppDomain.

                Dim stopwatch As Stopwatch = New Stopwatch
                stopwatch.Start()
                ' Because GetWindow is imported from Passport.dll, this first call makes the
                ' runtime load that library; the arguments and result are not used.
                GetWindow(IntPtr.Zero, 0)
                stopwatch.Stop()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetEnvironmentalVariable(ByVal variable As String) As String
        Try
            If Me.PassportSource = PassportSourceType.WrappedDLL Then

                ' An unset variable comes back as Nothing and is turned into an empty string, so
                ' neither branch returns Nothing.
                Dim value As Object = Environment.GetEnvironmentVariable(variable)

                If (value Is Nothing) Then
                    Return String.Empty
                End If

                Return value.ToString
            Else
                Dim regName As String = String.Empty

                ' A name with no Case here leaves regName empty, and GetValue then reads the key's
                ' default value.
                Select Case variable
                    Case EnvironmentalVariables.AltUserName
                        regName = RegistryNames.Username
                    Case EnvironmentalVariables.ClockBack
                        regName = RegistryNames.ClockBack
                    Case EnvironmentalVariables.DaysLeft
                        regName = RegistryNames.DaysLeft
                    Case EnvironmentalVariables.Expired
                        regName = RegistryNames.Expired
                    Case EnvironmentalVariables.Fingerprint
                        regName = RegistryNames.HardwareID
                    Case EnvironmentalVariables.Trial
                        regName = RegistryNames.Trial
                    Case EnvironmentalVariables.UserKey
                        regName = RegistryNames.SerialNumber
                    Case EnvironmentalVariables.VersionNumber
                        regName = RegistryNames.VersionNumber
                End Select

                Return GetRegistryValue(regName)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function IsTrial() As Boolean
        Dim val As Object = GetEnvironmentalVariable(EnvironmentalVariables.Trial)

        ' This check never fires, because GetEnvironmentalVariable returns an empty string rather
        ' than Nothing. A missing Trial value therefore reaches the comparison: "1" gives True, ""
        ' gives False.
        If val Is Nothing Then
            Return (True)
        End If

        If val.ToString.Equals(IS_TRIAL_FLAG) Then
            Return (True)
        End If

        Return False
    End Function

    Public Function IsExpired() As Boolean
        Dim val As String = GetEnvironmentalVariable(EnvironmentalVariables.Expired)

        ' The value is never Nothing, so ToUpper cannot fail; "true" becomes "TRUE" and matches.
        If val.ToUpper.Equals(VALUE_TRUE) Then
            Return (True)
        End If

        Return False
    End Function

    Public Function IsClockBack() As Boolean
        Dim val As String = GetEnvironmentalVariable(EnvironmentalVariables.ClockBack)

        If val.ToUpper.Equals(VALUE_TRUE) Then
            Return (True)
        End If

        Return False
    End Function

    Public Function GetLicenseExpirationDate() As Date
        Dim expirationDays As String = GetEnvironmentalVariable(EnvironmentalVariables.DaysLeft)

        Dim iExpirationDays As Integer = 0
        ' An empty DaysLeft counts as zero days, giving the current time; a non-numeric value
        ' makes CInt throw InvalidCastException.
        If (String.IsNullOrEmpty(expirationDays) = False) Then
            iExpirationDays = CInt(expirationDays)
        End If

        Dim expDate As Date = Now()
        ' Example: DaysLeft "12" gives the current local time plus 12 days, time of day included.
        expDate = expDate.AddDays(iExpirationDays)

        Return expDate
    End Function

    Public Function GetAllEnvironmentalVariables() As Hashtable
        Dim environmentVariables As Hashtable = New Hashtable()

        ' Copies the whole process environment whatever PassportSource is, so in Registry mode it
        ' does not show the registry values.
        For Each env As DictionaryEntry In Environment.GetEnvironmentVariables
            environmentVariables.Add(env.Key, env.Value)
        Next

        Return environmentVariables
    End Function

    Public Function CheckCode(ByVal username As String, ByVal serialNumber As String) As Boolean
        ' A missing export gives a zero pointer, and GetDelegateForFunctionPointer then throws
        ' ArgumentNullException.
        Dim armHandle As IntPtr = GetProcAddress(ArmAccessPtr, "CheckCode")

        ' Upper bound 1 gives two elements, ordered as CheckCodeDelegate's parameters, which
        ' DynamicInvoke requires.
        Dim parms(1) As Object

        parms(0) = username
        parms(1) = serialNumber

        Dim CheckCodeResult As Object = Marshal.GetDelegateForFunctionPointer(armHandle, GetType(CheckCodeDelegate)).DynamicInvoke(parms)
        Return CBool(CheckCodeResult)
    End Function
#End Region
#Region "Private Methods"
    Private Function GetRegistryValue(ByVal name As String) As String
        Try
            ' Opening the key writable and calling CreateSubKey makes a plain read create
            ' Software\LanriDor\Caper under the current user when it is absent.
            Dim regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(PassportCertificate.REG_KEY_SOFTWARE, True)
            ' CreateSubKey opens the subkey when it exists, so each step moves regKey one level
            ' down.
            regKey = regKey.CreateSubKey(PassportCertificate.REG_KEY_LANRIDOR)
            regKey = regKey.CreateSubKey(PassportCertificate.REG_KEY_CAPER)

            Dim val As Object = regKey.GetValue(name)

            If val Is Nothing Then
                Return String.Empty
            End If

            Return CStr(val)
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function
#End Region
    ' <summary>
    ' Delegate for the CheckCode function.
    ' </summary>
    ' <param name="username">Username</param>
    ' <param name="serialNumber">Serial Number</param>
    ' <returns>Boolean value indicating whether the check passed.</returns>
    Protected Delegate Function CheckCodeDelegate(ByVal username As String, ByVal serialNumber As String) As Boolean

#Region "WindowsAPI DLL calls"
    ' Windows API functions for loading Library and calling functions
    <DllImport("kernel32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Protected Shared Function LoadLibrary(<[In](), MarshalAs(UnmanagedType.LPTStr)> ByVal lpFileName As String) As IntPtr
    End Function

    ''' <summary>
    ''' LPStr is used because export names are ANSI strings, and ExactSpelling because kernel32
    ''' exports GetProcAddress only under that name.
    ''' </summary>
    <DllImport("kernel32.dll", ExactSpelling:=True, CharSet:=CharSet.Auto)> _
    Protected Shared Function GetProcAddress(<[In]()> ByVal hModule As IntPtr, <[In](), MarshalAs(UnmanagedType.LPStr)> ByVal lpProcName As String) As IntPtr
    End Function

    ''' <summary>
    ''' The import is tied to the PASSPORT constant, so the file the constructor writes must keep
    ''' that name for calls to resolve.
    ''' </summary>
    <DllImport(PASSPORT, CharSet:=CharSet.Unicode)> _
    Private Shared Function GetWindow(ByVal hwnd As IntPtr, ByVal uCmd As Integer) As IntPtr
    End Function
#End Region
End Class
