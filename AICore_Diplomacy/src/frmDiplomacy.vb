Imports AICore_General.aiGlobals

''' <summary>
''' Shows an empire name for the player's race, made by aiDiplomacy.GenerateEmpireName; Generate
''' makes another.
''' </summary>
Public Class frmDiplomacy
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblEmpire As Label
    Friend WithEvents txtEmpire As TextBox
    Friend WithEvents cmdGenerate As Button
    Friend WithEvents cmdClose As Button

    Public Sub New()
        lblEmpire = New Label With {.Text = "Empire Name", .Location = New Point(12, 15), .AutoSize = True}
        txtEmpire = New TextBox With {.Location = New Point(100, 12), .Width = 260, .ReadOnly = True}
        cmdGenerate = New Button With {.Text = "&Generate", .Location = New Point(184, 44), .Width = 85}
        cmdClose = New Button With {.Text = "&Close", .Location = New Point(275, 44), .Width = 85}
        Me.Text = "Diplomacy"
        Me.ClientSize = New Size(375, 80)
        Me.Controls.AddRange({lblEmpire, txtEmpire, cmdGenerate, cmdClose})
        ' Pressing Escape clicks cmdClose, which closes the form through its own handler.
        Me.CancelButton = cmdClose
    End Sub

    ''' <summary>
    ''' Load calls the Generate handler directly, so the box already holds a name when the form
    ''' first appears and both paths share one code route.
    ''' </summary>
    Private Sub frmDiplomacy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmdGenerate_Click(sender, e)
    End Sub

    Private Sub cmdGenerate_Click(sender As Object, e As EventArgs) Handles cmdGenerate.Click
        ' Each click reads the EmpireTitles table again and rolls again. An empty race name shows
        ' the title alone, and an empty table leaves the box blank.
        txtEmpire.Text = aiDiplomacy.GenerateEmpireName(uRace.raceName)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
