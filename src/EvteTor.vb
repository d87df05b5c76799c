''' <summary>
''' Handles the command line of a license front end. Before each argument is handled, the temp file
''' and its registry value are cleared. The argument then picks either an external checker run with
''' "-w", "-r" or the client argument, or a dialog hosted in a BaseDialog, or both. Arguments are
''' matched case-insensitively and in order. Every recognized argument except "client" ends the
''' loop, while "client" and unknown arguments let the next one run. With no arguments, the checker
''' runs and the registry flags decide what to show.
''' </summary>
Module EvteTorMain

    Private Const ARGUMENT_I As String = "i"
    Private Const ARGUMENT_QUESTION_MARK As String = "?"
    Private Const ARGUMENT_HWID As String = "hwid"
    Private Const ARGUMENT_ABOUTEVSM As String = "aboutevsm"
    Private Const ARGUMENT_L As String = "l"
    Private Const ARGUMENT_TEST As String = "test"
    Private Const ARGUMENT_W As String = "-w"
    Private Const ARGUMENT_R As String = "-r"
    Private Const ARGUMENT_V As String = "v"
    Private Const ARGUMENT_CLIENT As String = "client"
    ''' <summary>
    ''' Passed as one argument string, so the leading space is harmless and the checker receives
    ''' CLIENT and -n as two separate arguments.
    ''' </summary>
    Private Const ARGUMENT_N As String = " CLIENT -n"

    Private Const ERR_INVALID_ACTIVATION_TEXT As String = "The key you entered is not valid. Try copy/paste to avoid typing errors. {0}If it still does not work, please see the following page for help. {0}{0}http://www.licensing.example/v5/pkrejected"
    Private Const ERR_INVALID_ACTIVATION_KEY_CAPTION As String = "Activation Key Invalid"

    Public Sub Main(ByVal arguments() As String)

        ' Process the arguments
        If arguments.Length = 0 Then
            OnEmptyArguments()
            Exit Sub
        End If

        For Each arg As String In arguments

            ' This runs for every argument, even those that fall to Case Else, so "foo -r" clears
            ' the temp value twice.
            Common.DeleteEvteTorFile()

            ' Lowercasing lets "HWID" or "-R" match the constants.
            Select Case arg.ToLower
                Case ARGUMENT_HWID
                    Common.CallEvteTorCPP(ARGUMENT_W)
                    DisplayDialog(New Fingerprint With {.IsAlone = True})
                    Exit For
                Case ARGUMENT_ABOUTEVSM
                    Common.CallEvteTorCPP(ARGUMENT_W)
                    DisplayDialog(New About())
                    Exit For
                Case ARGUMENT_I
                    Common.CallEvteTorCPP(ARGUMENT_W)
                    ShowLicenseManager()
                    Exit For
                Case ARGUMENT_L
                    DisplayDialog(New Register())
                    Exit For
                Case ARGUMENT_W
                    Common.CallEvteTorCPP(ARGUMENT_W)
                    Exit For
                Case ARGUMENT_R
                    Common.CallEvteTorCPP(ARGUMENT_R)
                    Exit For
                Case ARGUMENT_CLIENT
                    Common.CallEvteTorCPP(ARGUMENT_N)
                Case Else
            End Select

        Next

    End Sub

    Private Sub DisplayDialog(ByVal ucDialog As Dialog)

        ' The constructor renders and sizes the dialog, and ShowDialog blocks, so Main continues
        ' only after the user closes it.
        Dim hostDialog As New BaseDialog(ucDialog)
        hostDialog.ShowDialog()

    End Sub

    Private Sub OnEmptyArguments()

        ' CallEvteTorCPP waits for the checker to exit, so the flags read below are only read
        ' after it has finished.
        Common.CallEvteTorCPP(ARGUMENT_W)

        If Not (Common.IsExpired Or Common.IsClockBack) Then
            If Common.IsTrial Then
                Exit Sub
            End If
            If Common.IsExpired Then
                DisplayDialog(New Register())
            End If
        End If

    End Sub

    Private Sub ShowLicenseManager()

        ' Trial is tested before Expired, so a key flagged as both shows Register; Full appears
        ' only when neither flag is set.
        If Common.IsTrial Then
            DisplayDialog(New Register())
            Exit Sub
        End If

        If Common.IsExpired Then
            DisplayDialog(New Expired)
            Exit Sub
        End If

        ' This runs after a trial/license is done.
        DisplayDialog(New Full())

    End Sub

    Private Sub WriteVarsToLog()
        Dim evteTorHashTable As Hashtable

        Dim doc As New PassportCertificate(PassportSourceType.WrappedDLL)
        evteTorHashTable = doc.GetAllEnvironmentalVariables()

        ' Each pair becomes one "key: value" line appended to log.txt in the temp folder.
        For Each entry As DictionaryEntry In evteTorHashTable
            Common.WriteToLog(entry.Key.ToString + ": " + entry.Value.ToString)
        Next

    End Sub

End Module
