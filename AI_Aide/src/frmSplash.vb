Public NotInheritable Class frmSplash

    ''' <summary>
    ''' The labels come from assembly info, replacing the designer's placeholder text.
    ''' </summary>
    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Set the application title label.
        If My.Application.Info.Title <> "" Then
            Me.ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' If there is no title, the assembly name is used instead.
            Me.ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Version.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub DetailsLayoutPanel_Paint(sender As Object, e As PaintEventArgs) Handles DetailsLayoutPanel.Paint

    End Sub

    Private Sub ApplicationTitle_Click(sender As Object, e As EventArgs) Handles ApplicationTitle.Click

    End Sub
End Class
