Imports Xunit

''' <summary>
''' Each program's main window, opened as the program opens it.
''' </summary>
<Collection("Database")>
Public Class ProgramTests

    ''' <summary>Types a command into the console and returns what it printed.</summary>
    Friend Shared Function RunCommand(form As AI_Aide.frmMain, command As String) As String
        ' The output box is cleared first, so the returned text is only this command's output.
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
            ' Only the first four characters are read as the command, so "XYZZY" is reported as
            ' XYZZ.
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
            ' The generator lists the folder it runs from, here the test output folder. The delete
            ' list holds the same number of entries.
            Assert.Contains(form.clbUpdate.Items.Cast(Of String), Function(item) item.EndsWith("GarlaRa.exe"))
            Assert.Equal(form.clbUpdate.Items.Count, form.clbDelete.Items.Count)
        Finally
            form.Close()
        End Try
    End Sub
End Class

''' <summary>GarlaRa's manifest, as the update launcher reads it.</summary>
Public Class ManifestTests

    <Fact>
    Public Sub ManifestListsTheTickedFilesWithTheirActions()
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "manifest" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        ' The scratch folder is made current, so Manifest.Dat is written there.
        Environment.CurrentDirectory = folder
        Using dialogs As New Dialogs
            Dim form As New GarlaRa.frmManifestGenerator
            form.Show()
            ' Without a schema version, Create refuses and shows a message.
            form.cmdCreate.PerformClick()
            Assert.Contains("Enter a database schema version.", dialogs.Shown)
            Dim exe = form.clbUpdate.Items.Cast(Of String).ToList().FindIndex(Function(item) item.EndsWith("GarlaRa.exe"))
            form.clbUpdate.SetItemChecked(exe, True)
            ' Tab 1 holds the delete list. chkAll ticks every entry there, and returning to tab 0
            ' clears the box but not the ticks.
            form.tabFiles.SelectedIndex = 1
            form.chkAll.Checked = True
            Assert.Equal(form.clbDelete.Items.Count, form.clbDelete.CheckedItems.Count)
            form.tabFiles.SelectedIndex = 0
            Assert.False(form.chkAll.Checked)
            ' Switching tabs keeps the ticks made by hand in each list.
            Assert.Equal(form.clbDelete.Items.Count, form.clbDelete.CheckedItems.Count)
            Assert.Equal(1, form.clbUpdate.CheckedItems.Count)
            form.txtDBVersion.Text = "2"
            form.cmdCreate.PerformClick()
            form.Close()
        End Using
        Dim lines = IO.File.ReadAllLines(IO.Path.Combine(folder, "Manifest.Dat"))
        Dim exePath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GarlaRa.exe")
        ' The version comes first, then five lines per ticked file ending in its action.
        ' GarlaRa.exe's record opens the file, with its SHA-512 hash as the fifth line.
        Assert.Equal({"2", "GarlaRa.exe", "GarlaRa.exe", "1.0.0.0", AICore_General.fileHelper.sha_512(exePath), "Update"}, lines.Take(6))
        Assert.Equal("Delete", lines.Last())
        ' With one update record and k delete records, the length is 1 + 5(1 + k), so the
        ' remainder is 0.
        Assert.Equal(0, (lines.Length - 1) Mod 5)
    End Sub
End Class
