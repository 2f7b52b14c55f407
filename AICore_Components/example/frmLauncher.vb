Imports AICore_Components

''' <summary>
''' A launcher window: hosts the update control, which shows the news, checks the update server's
''' manifest and brings the program folder up to date.
''' </summary>
Public Class frmLauncher
    Inherits Form

    Friend WithEvents Launcher As aiLauncherBrowser

    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New frmLauncher)
    End Sub

    Public Sub New()
        Launcher = New aiLauncherBrowser With {.Dock = DockStyle.Fill}
        Me.Text = "AI Aide Launcher"
        Me.ClientSize = Launcher.Size
        Me.Controls.Add(Launcher)
    End Sub

    Private Sub frmLauncher_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Launcher.Start(Me)
    End Sub
End Class
