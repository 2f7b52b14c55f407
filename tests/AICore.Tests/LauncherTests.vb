Imports System.IO
Imports Xunit

''' <summary>
''' The update launcher against a real FTP server on this machine (ftpserver.py, with the host the
''' launcher names pointed at this machine), fed with a manifest that GarlaRa writes.
''' </summary>
<Collection("Database")>
Public Class LauncherTests

    ''' <summary>
    ''' Runs the launcher end to end. The manifest generator writes the manifest, a local FTP server
    ''' serves the release, and the launcher's changes to a scratch program folder and to the
    ''' database are checked afterwards.
    ''' </summary>
    <Fact>
    Public Sub LauncherShowsTheNewsAndReplacesTheChangedFile()
        TestDatabase.Fresh()
        ' A fresh GUID in "N" form (32 hex digits, no hyphens) gives each run its own scratch
        ' folder, so leftover files from an earlier run cannot satisfy the checks.
        Dim work = Path.Combine(Path.GetTempPath(), "launch" & Guid.NewGuid().ToString("N"))
        Dim server = Path.Combine(work, "server")
        ' The files the launcher downloads go in this path, below the root that is later handed to
        ' the FTP script.
        Dim folder = Path.Combine(server, "public_html", "launcher", "AI_Aide")
        Dim program = Path.Combine(work, "program")
        Directory.CreateDirectory(folder)
        Directory.CreateDirectory(program)
        ' The released picture is the real bitmap from the test output folder. The installed copy
        ' only holds the text "old picture", so the byte comparison at the end passes only if the
        ' file was replaced.
        Dim release = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Graphics", "RacePics", "Race001.bmp")
        File.Copy(release, Path.Combine(folder, "Race001.bmp"))
        File.WriteAllText(Path.Combine(folder, "News.rtf"), "{\rtf1\ansi Welcome to the new update.\par}")
        File.WriteAllText(Path.Combine(folder, "Update.htm"), "<html><body>Update notes</body></html>")
        Dim picture = Path.Combine(program, "Graphics", "RacePics", "Race001.bmp")
        Directory.CreateDirectory(Path.GetDirectoryName(picture))
        File.WriteAllText(picture, "old picture")
        Directory.CreateDirectory(Path.Combine(program, "SQL"))
        ' These installed files are the ones the manifest will mark for deletion and for an update
        ' that cannot be fetched.
        File.WriteAllText(Path.Combine(program, "Obsolete.bmp"), "old")
        File.WriteAllText(Path.Combine(program, "Plain.dll"), "old")
        ' GarlaRa lists the files of the folder it runs from; these two are the release's new and dropped files.
        Dim script = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SQL", "Update2.sql")
        Dim obsolete = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Obsolete.bmp")
        File.WriteAllText(script, "UPDATE Atmosphere SET AtmoName = 'Updated' WHERE AtmosphereID = 1;")
        File.WriteAllText(obsolete, "old")
        ' A library without a version resource, which the server does not hold.
        Dim plain = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Plain.dll")
        File.WriteAllText(plain, "new")
        ' The script is put on the server, but Plain.dll is not, so its update cannot be
        ' downloaded.
        File.Copy(script, Path.Combine(folder, "Update2.sql"))

        ' The generator writes Manifest.Dat into the current directory, so it lands in the program
        ' folder and is moved from there.
        Environment.CurrentDirectory = program
        Using dialogs As New Dialogs
            Dim generator As New GarlaRa.frmManifestGenerator
            generator.Show()
            ' The delete list is indexed with positions taken from the update list. This relies on
            ' both lists holding the same files in the same order.
            Dim items = generator.clbUpdate.Items.Cast(Of String).ToList()
            generator.clbUpdate.SetItemChecked(items.FindIndex(Function(item) item.EndsWith("Race001.bmp")), True)
            generator.clbUpdate.SetItemChecked(items.FindIndex(Function(item) item.EndsWith("Update2.sql")), True)
            generator.clbDelete.SetItemChecked(items.FindIndex(Function(item) item.EndsWith("Obsolete.bmp")), True)
            generator.clbUpdate.SetItemChecked(items.FindIndex(Function(item) item.EndsWith("Plain.dll")), True)
            generator.txtDBVersion.Text = "1"
            generator.cmdCreate.PerformClick()
            generator.Close()
            ' These files sit in the test output folder that the generator lists. They are removed
            ' so that later generator runs do not see them.
            File.Delete(script)
            File.Delete(obsolete)
            File.Delete(plain)
            File.Move(Path.Combine(program, "Manifest.Dat"), Path.Combine(folder, "Manifest.dat"))

            ' Both paths are quoted so that spaces survive. The server is started as a plain
            ' process, so it can be killed below.
            Dim ftp = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format("""{0}"" ""{1}""", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ftpserver.py"), server)) With {.UseShellExecute = False})
            Try
                ' There is no readiness check. This fixed wait is all that stands between starting
                ' the server and the launcher connecting to it.
                Threading.Thread.Sleep(1500)
                Dim form As New Form
                Dim launcher As New AICore_Components.aiLauncherBrowser
                form.Controls.Add(launcher)
                launcher.Start(form)
                Assert.Contains("Welcome to the new update.", launcher.rtbNews.Text)
                Assert.Contains("Incorporating new file: Race001.bmp", launcher.txtUpdate.Text)
                Assert.True(launcher.ReadyToLaunch)
                form.Close()
            Finally
                ' The server is killed in Finally, so that a failed assertion does not leave it
                ' running.
                ftp.Kill()
            End Try
            Assert.Contains(dialogs.Shown, Function(m) m.StartsWith("There is an update available."))
        End Using
        Assert.Equal(File.ReadAllBytes(release), File.ReadAllBytes(picture))
        Assert.Contains("'Updated'", File.ReadAllText(Path.Combine(program, "SQL", "Update2.sql")))
        Assert.False(File.Exists(Path.Combine(program, "Obsolete.bmp")))
        ' Plain.dll was missing on the server, so the installed copy keeps its old text.
        Assert.Equal("old", File.ReadAllText(Path.Combine(program, "Plain.dll")))
        ' The Atmosphere table is read back to show that the downloaded script was run against the
        ' database.
        Dim atmosphere = New AICore_Data.aiDBFunctions(AICore_General.aiGlobals.sConnString).ReadTableAll("Atmosphere")
        Assert.Equal("Updated", atmosphere.Tables(0).Rows(0).Item("AtmoName"))
    End Sub
End Class
