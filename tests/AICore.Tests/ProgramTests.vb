Imports Xunit

''' <summary>
''' Each program's main window, opened as the program opens it.
''' </summary>
<Collection("Database")>
Public Class ProgramTests

    Private Shared Function RunCommand(form As AI_Aide.frmMain, command As String) As String
        form.txtConsoleOut.Clear()
        form.txtConsole.Text = command
        form.cmdExec.PerformClick()
        Return form.txtConsoleOut.Text
    End Function

    <Fact>
    Public Sub MainWindowConsoleListsCommandsAndRefusesUnknownOnes()
        TestDatabase.Fresh()
        Dim form As New AI_Aide.frmMain
        form.Show()
        Try
            Assert.Equal("&Program", form.ProgramToolStripMenuItem.Text)
            Assert.Contains("CLER = Clear the console output.", RunCommand(form, "HELP"))
            Assert.Contains("INFO>> Game State = GameNotStarted", RunCommand(form, "INFO"))
            Assert.Contains("XYZZ is an invalid command.", RunCommand(form, "XYZZY"))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ManifestGeneratorListsTheProgramFolder()
        Dim form As New GarlaRa.frmManifestGenerator
        form.Show()
        Try
            Assert.Contains(form.clbUpdate.Items.Cast(Of String), Function(item) item.EndsWith("GarlaRa.exe"))
            Assert.Equal(form.clbUpdate.Items.Count, form.clbDelete.Items.Count)
        Finally
            form.Close()
        End Try
    End Sub
End Class
