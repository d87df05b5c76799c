''' <summary>
''' Host form that shows one Dialog control at a time and remembers the one it replaced, so GoBack
''' can restore it.
''' </summary>
Public Class BaseDialog

    Protected Property PriorDialog() As Dialog
        Get
            Return _PriorDialog
        End Get
        Set(ByVal value As Dialog)
            _PriorDialog = value
        End Set
    End Property

    ''' <summary>
    ''' Only one level of history is kept, and each ReplaceDialog overwrites it.
    ''' </summary>
    Private _PriorDialog As Dialog = Nothing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(ByVal ucDialog As Dialog)

        ' This call is required by the designer.
        InitializeComponent()

        '' Render the first dialog on the base dialog
        RenderDialog(ucDialog)

    End Sub

    Public Sub ReplaceDialog(ByVal newDialog As Dialog, ByVal oldDialog As Type)
        '' Find and replace a Dialog with a new Dialog:

        '' Enumerate through all of controls on the BaseDialog:
        For Each ctl As Windows.Forms.Control In Me.Controls

            ' Matches by exact runtime type, so every control of that type is removed.
            If ctl.GetType = oldDialog Then
                PriorDialog = ctl      '' Set this to the prior dialog
                Me.Controls.Remove(ctl)       '' And remove it from the BaseDialog
            End If

        Next

        '' Then Render the New Dialog on the base dialog
        RenderDialog(newDialog)

    End Sub

    Private Sub RenderDialog(ByVal ucDialog As Dialog)
        '' Render a Dialog on the Base Dialog:

        '' First position the Dialog
        ucDialog.Location = New Point(5, 5)

        '' Set the dialog on the BaseDialog
        Me.Controls.Add(ucDialog)

        '' Now size the BaseDialog to fit the Dialog
        Me.Width = ucDialog.Width + 20
        ' Adds 20 px of width and 40 px of height for the border and title bar around a control
        ' placed at (5, 5).
        Me.Height = ucDialog.Height + 40

        '' Over-ride the title of the BaseDialog with that of the current dialog

        Me.Text = ucDialog.Title

    End Sub

    Public Sub GoBack(ByVal currentDialog As Dialog)
        '' Go back to the "PriorDialog" and re-render

        '' Enumerate through all of controls on the BaseDialog:
        For Each ctl As Windows.Forms.Control In Me.Controls

            If ctl.GetType = currentDialog.GetType Then
                Me.Controls.Remove(ctl)       '' And remove it from the BaseDialog
            End If

        Next

        ' Removing a control from Controls does not dispose it, so the prior dialog can be shown
        ' again.
        RenderDialog(PriorDialog)

    End Sub

End Class
