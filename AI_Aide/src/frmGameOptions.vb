''' <summary>
''' Options > Game Options. The game has no options to set yet, so the dialog only opens and
''' closes.
''' </summary>
Public Class frmGameOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblNone As Label
    Friend WithEvents OK_Button As Button

    Public Sub New()
        lblNone = New Label With {.Text = "There are no game options to set.", .Location = New Point(12, 15), .AutoSize = True}
        OK_Button = New Button With {.Text = "&OK", .Location = New Point(187, 45), .DialogResult = DialogResult.OK}
        Me.Text = "Game Options"
        Me.ClientSize = New Size(274, 80)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Controls.AddRange({lblNone, OK_Button})
        Me.AcceptButton = OK_Button
    End Sub
End Class
