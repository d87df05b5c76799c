Imports System

Public Class Fingerprint
    Inherits EvteTor.Dialog

#Region "Fields"

    Private Const DIALOG_TITLE As String = "Hardware Identification Number"
    Private Const BUY_URL = "http://www.vendor.example/buy"
    ''' <summary>
    ''' Defaults to True, so a panel created without setting IsAlone hides Back and Continue.
    ''' </summary>
    Private _IsAlone As Boolean = True

#End Region

#Region "Properties"

    ' Property: DialogTitle
    ' =====================
    ' This property allows a parent window to query the dialog for its title.
    ' When the dialog is used in a Wizard then the dialog is another tab, and has no
    ' title of its own on its parent window.
    Public Overrides ReadOnly Property Title() As String
        Get
            Return DIALOG_TITLE
        End Get
    End Property

    ' Property: IsAlone
    ' =================
    ' This setting determines whether or not the buttons should be enabled. This is
    ' normally false when the Dialog is called from the Register screen or True
    ' when it is called by itself.
    Public Property IsAlone() As Boolean
        Get
            Return _IsAlone
        End Get
        Set(ByVal value As Boolean)
            _IsAlone = value
        End Set
    End Property

#End Region

#Region "Event Handlers"

    Private Sub Fingerprint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetHWID runs first, so if it throws, the catch leaves the text box empty and all three
        ' buttons visible.
        Try
            ' Display Hardware ID
            Me.txtHardwareID.Text = Common.GetHWID()
            ' IsAlone is read only here, so set it before Load. It changes Visible, not Enabled,
            ' and when False, Back and Continue keep their designer visibility.
            If IsAlone Then
                Me.btnBack.Visible = False
                Me.btnContinue.Visible = False
            Else
                btnOK.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ' Sub: CopyToClipBoard
    ' ====================
    ' Copies the text in txtHardwareID to the Clipboard.
    Private Sub CopyToClipBoard()
        ' SetText throws on an empty string, as after a failed GetHWID, and needs an STA thread.
        Clipboard.SetText(txtHardwareID.Text)
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Common.ExitEvteTor()
    End Sub
    ' Event Handler: btnBack_Click
    ' ============================
    ' Goes back to the Register dialog
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Common.GoBackToPriorDialog(Me)
    End Sub

    ' Event Handler: btnContinue_Click
    ' ================================
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Try
            ' run URL
            If Not String.IsNullOrEmpty(BUY_URL) Then
                Dim info As New ProcessStartInfo(BUY_URL)
                ' Opens the page through the shell's default handler, and any failure is swallowed
                ' without a message.
                System.Diagnostics.Process.Start(info)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
