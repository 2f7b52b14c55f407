''' <summary>
''' Help > About: the program's title, version and copyright from the assembly, as frmSplash
''' shows them.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblCopyright As Label
    Friend WithEvents OK_Button As Button

    Public Sub New()
        ' The title uses the form's own font family, at 12 point and bold.
        lblTitle = New Label With {.Location = New Point(12, 12), .AutoSize = True, .Font = New Font(Me.Font.FontFamily, 12, FontStyle.Bold)}
        lblVersion = New Label With {.Location = New Point(12, 44), .AutoSize = True}
        lblCopyright = New Label With {.Location = New Point(12, 66), .AutoSize = True}
        ' With DialogResult OK, a click closes the form when it is shown by ShowDialog, and
        ' AcceptButton lets Enter do the same.
        OK_Button = New Button With {.Text = "&OK", .Location = New Point(207, 96), .DialogResult = DialogResult.OK}
        Me.ClientSize = New Size(294, 131)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Controls.AddRange({lblTitle, lblVersion, lblCopyright, OK_Button})
        Me.AcceptButton = OK_Button
    End Sub

    ''' <summary>
    ''' The texts are filled from the assembly's attributes when the form loads, and the title also
    ''' makes the caption "About " plus the title.
    ''' </summary>
    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        lblCopyright.Text = My.Application.Info.Copyright
        Me.Text = "About " & My.Application.Info.Title
    End Sub
End Class
