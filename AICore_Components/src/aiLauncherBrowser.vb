Imports AICore_General
Imports System.IO
Imports System.Net.Sockets
Imports AICore_Data

''' <summary>
''' A control whose Start method runs the launch sequence. It cleans up old files, fetches the news
''' and update page and lists the local files. It then downloads the remote manifest and, gated by
''' user prompts and flags, replaces files and runs downloaded SQL scripts. Progress goes to
''' txtUpdate and prgUpdate.
''' </summary>
Public Class aiLauncherBrowser
#Region "Variables"
    ''' <summary>
    ''' One entry of a file list; action holds the manifest's instruction, which DownloadFiles
    ''' treats as "Update" or "Delete". Being a Structure, each Add into a dictionary stores a copy,
    ''' so one variable can be refilled for every record.
    ''' </summary>
    Private Structure myFileInfo
        Dim fileName As String
        Dim filePath As String
        Dim fileVersion As Version
        Dim fileHash As String
        Dim action As String
    End Structure

    Property urlReadMe As String
    Property ManifestFile As String
    ''' <summary>
    ''' Copied from _bContinue when Start finishes.
    ''' </summary>
    Property ReadyToLaunch As Boolean = False
    ''' <summary>
    ''' True when the manifest download succeeded; CheckUpgrade also requires _updateAvailable
    ''' before it prompts.
    ''' </summary>
    Property UpdateAvail As Boolean = False

    ''' <summary>
    ''' Filled by ReadManifest, one entry per five-line record, with all five dictionaries keyed by
    ''' the same running index.
    ''' </summary>
    Dim _updatedFiles As Dictionary(Of Integer, String)
    Dim _updatedVersions As Dictionary(Of Integer, String)
    Dim _updatedFilePaths As Dictionary(Of Integer, String)
    Dim _updatedHashes As Dictionary(Of Integer, String)
    Dim _updateActions As Dictionary(Of Integer, String)
    Dim _manifestFileR As String
    Dim _manifestFileL As String
    Dim _newsFileR As String
    Dim _newsFileL As String
    Dim _updateFileR As String
    Dim _updateFileL As String
    Dim _msg As String
    ''' <summary>
    ''' Local files found by CompileLocalFileBase, keyed from 0 in the order the directory scan
    ''' returns them.
    ''' </summary>
    Dim _files As Dictionary(Of Integer, myFileInfo)
    ''' <summary>
    ''' Shared counter: CompileLocalFileBase advances it from 0, and CompareManifests resets it to 0
    ''' before keying remote records.
    ''' </summary>
    Dim _fileIndex As Integer
    ''' <summary>
    ''' Reused buffer for one remote record while the manifest is read.
    ''' </summary>
    Dim _remoteFiles As myFileInfo
    ''' <summary>
    ''' Remote records keyed 0 to Count-1, the exact range DownloadFiles walks.
    ''' </summary>
    Dim _remoteManifest As Dictionary(Of Integer, myFileInfo)

    'remote and local manifests
    Dim _remoteDBVersion As Integer
    ''' <summary>
    ''' Set on entry by each step so Start's NotImplementedException handler can name the step that
    ''' threw.
    ''' </summary>
    Dim _funcName As String
    Dim _updateAvailable As Boolean = False
    ''' <summary>
    ''' Gate for the steps after CheckUpgrade; set False only by CompareManifests on an empty newer
    ''' manifest and by declining CheckSchema's prompt.
    ''' </summary>
    Dim _bContinue As Boolean = True
    ''' <summary>
    ''' One client serves all downloads, and each download uses the credentials set last, so
    ''' DownloadFiles replaces the ones Start set.
    ''' </summary>
    Dim myftp As New ftpClient
    ''' <summary>
    ''' Set when a downloaded file ends in .SQL; together with _bContinue it decides whether Start
    ''' runs UpdateDatabase.
    ''' </summary>
    Dim _bUpdateDatabase As Boolean

    ''' <summary>
    ''' Script paths keyed 0, 1, 2 in download order, the contiguous keys
    ''' aiDBFunctions.UpdateDatabase reads.
    ''' </summary>
    Dim _UpdateSQL As Dictionary(Of Integer, String)
    Dim _localVersion As Integer
#End Region

    ''' <summary>
    ''' Runs every step synchronously on the caller's thread with one-second pauses between them;
    ''' each step reads flags set by the earlier ones, so the order below must be kept.
    ''' </summary>
    Public Sub Start(fCallingForm As Form)
        _files = New Dictionary(Of Integer, myFileInfo)
        _remoteManifest = New Dictionary(Of Integer, myFileInfo)
        ' Runs before any download so files renamed to .ToDelete by an earlier update are removed
        ' before this run creates new ones.
        DeleteExpiredFiles()
        Try
            Dim msg As String
            Dim ftpPath As String = "ftp://ftp.updates.example/public_html/launcher/AI_Aide/"
            Dim ftp_HashPath As String = ""
            Dim filePath As String = My.Computer.FileSystem.CurrentDirectory & "/"
            _newsFileR = ftpPath & "News.rtf"
            _newsFileL = filePath & "News.rtf"
            myftp.userName = "launcher@updates.example"
            myftp.userPWD = "<FTP_PASSWORD>"
            myftp.FTPDownLoad(_newsFileL, _newsFileR)
            ' LoadFile with no stream type reads the downloaded file as RTF.
            rtbNews.LoadFile(_newsFileL)

            Threading.Thread.Sleep(1000)

            _updateFileL = filePath & "Update.htm"
            _updateFileR = ftpPath & "Update.htm"
            myftp.FTPDownLoad(_updateFileL, _updateFileR)
            Dim uri As Uri
            If _updateFileL.Length = 0 Then uri = New Uri("http://www.updates.example") Else uri = New Uri(_updateFileL)
            webUpdate.Url = uri
            fCallingForm.Show()

            Threading.Thread.Sleep(1000)

            ' Fills _files and leaves _fileIndex at the local file count, which CompareManifests
            ' resets.
            CompileLocalFileBase()

            _manifestFileL = filePath & "Manifest.dat"
            _manifestFileR = ftpPath & "Manifest.dat"

            'Delete old manifest
            Try
                ' Any delete error, such as the file being absent on a first run, is ignored.
                My.Computer.FileSystem.DeleteFile(_manifestFileL)
            Catch ex As Exception
            End Try

            Threading.Thread.Sleep(1000)

            'Download new manifest and kick off the update
            UpdateAvail = myftp.FTPDownLoad(_manifestFileL, _manifestFileR)
            ' The remote path goes to CompareManifests only for its log line; the file it reads is
            ' the local copy at _manifestFileL.
            msg = _manifestFileR
            If UpdateAvail Then
                Threading.Thread.Sleep(1000)
                CompareManifests(msg)

                Threading.Thread.Sleep(1000)
                ' CheckUpgrade's prompt comes before CheckSchema and DownloadFiles, so answering
                ' No clears _updateAvailable before any file is touched.
                CheckUpgrade()

                Threading.Thread.Sleep(1000)
                If _bContinue And _updateAvailable Then CheckSchema()

                Threading.Thread.Sleep(1000)
                ' Downloading comes after the schema prompt, so declining the database upgrade
                ' leaves every file as it was.
                If _bContinue And _updateAvailable Then DownloadFiles()

                Threading.Thread.Sleep(1000)
                ' This second cleanup removes the .ToDelete files just made; any still in use stay
                ' for the cleanup at the start of the next launch.
                If _bContinue And _updateAvailable Then DeleteExpiredFiles()

                Threading.Thread.Sleep(1000)
                ' Runs after the file swap so the downloaded scripts are on disk when
                ' aiDBFunctions reads them.
                If _bContinue And _bUpdateDatabase Then UpdateDatabase()

                Threading.Thread.Sleep(1000)
                txtUpdate.AppendText(vbCrLf & "Deleting update manifest.")
                My.Computer.FileSystem.DeleteFile(_manifestFileL)

                Threading.Thread.Sleep(1000)
            End If

        Catch ex As NotImplementedException
            ' Only NotImplementedException is handled here; any other exception leaves Start after
            ' the Finally block has run.
            txtUpdate.AppendText(vbCrLf & "Function (" & _funcName & ") not implemented yet.")
        Finally
            txtUpdate.AppendText(vbCrLf & "All files are up to date.")
            txtUpdate.AppendText(vbCrLf & "AI Aide ready to launch. Please enjoy conquering the universe.")
            ' An update skipped at CheckUpgrade still leaves _bContinue, and so ReadyToLaunch,
            ' True.
            ReadyToLaunch = _bContinue
        End Try
    End Sub

    ''' <summary>
    ''' Reads five-line records in the order name, version, path, hash, action, adding each line to
    ''' its own dictionary under the record's index. The Using block disposes the reader when the
    ''' loop ends.
    ''' </summary>
    Private Sub ReadManifest(file As System.IO.StreamReader)
        Dim msg As String
        Dim index As Integer = 0

        Using file

            While Not file.EndOfStream
                'read file name
                msg = file.ReadLine
                _updatedFiles.Add(index, msg)

                'read file version
                msg = file.ReadLine
                _updatedVersions.Add(index, msg)

                'read file path
                msg = file.ReadLine
                _updatedFilePaths.Add(index, msg)

                'read file hash
                msg = file.ReadLine
                _updatedHashes.Add(index, msg)

                'read file action
                msg = file.ReadLine
                _updateActions.Add(index, msg)

                index += 1
            End While
        End Using
    End Sub

    ''' <summary>
    ''' Logs in through ftpClient.LogInFTP and appends the server's replies to the name and password
    ''' to txtUpdate.
    ''' </summary>
    Public Sub FtpConnect()
        _funcName = "FTPConnect"
        'create ftp object
        Dim host As String = "ftp.updates.example"
        Dim userName As String = "launcher@updates.example"
        Dim userPwd As String = "<FTP_PASSWORD>"
        txtUpdate.AppendText(vbCrLf & "Connecting to FTP server: " & host)

        myftp.LogInFTP(userName, userPwd, host)
        txtUpdate.AppendText(vbCrLf & myftp.GetReturnNameMessage)
        txtUpdate.AppendText(vbCrLf & myftp.GetReturnPwdMessage)
    End Sub

    ''' <summary>
    ''' Scans the application base directory recursively, keeping .dll, .exe, .sql and .bmp files.
    ''' Each kept file is stored with its hash, version and path relative to that directory. Every
    ''' file, kept or not, gets a log line.
    ''' </summary>
    Private Sub CompileLocalFileBase()
        Dim fileVersion As Version
        Dim temp As myFileInfo

        Dim files As List(Of String) = fileHelper.GetFilesRecursive(AppDomain.CurrentDomain.BaseDirectory)
        If files Is Nothing Then
            WriteLog(_msg, logFiles.SystemLog, logLevel.Warning)
            Exit Sub
        End If

        txtUpdate.AppendText(vbCrLf & "Compiling local file base.")
        For Each f As String In files
            If (f.ToUpper.EndsWith(".DLL") Or f.ToUpper.EndsWith(".EXE") Or f.ToUpper.EndsWith(".SQL") Or f.ToUpper.EndsWith(".BMP")) Then
                ' Both tests use the whole upper-cased path, so any path containing "SYSTEM.",
                ' folder names included, is skipped; for example C:\Game\System.Data.dll is
                ' skipped.
                If (f.ToUpper.EndsWith(".VSHOST.EXE") Or f.ToUpper.Contains("SYSTEM.")) Then
                    'skip these microsoft generated files
                Else
                    fileVersion = GetFileVersionInfo(f)
                    temp.fileHash = fileHelper.sha_512(f)
                    temp.fileName = Path.GetFileName(f)
                    temp.filePath = fileHelper.ExtractSubPath(f, AppDomain.CurrentDomain.BaseDirectory)
                    temp.fileVersion = fileVersion

                    _files.Add(_fileIndex, temp)
                    _fileIndex += 1
                    _msg = f & ": " & fileVersion.Major & "." & fileVersion.Minor & "." & fileVersion.Revision &
                        "." & fileVersion.Build
                End If
            Else
                _msg = f & ": " & "File skipped."

            End If

            WriteLog(_msg, logFiles.SystemLog, logLevel.Warning)

        Next
    End Sub

    Private Function GetFileVersionInfo(fileName As String) As Version
        If (fileName.ToLower.EndsWith(".sql") Or fileName.ToLower.EndsWith(".bmp")) Then
            Dim tempVer As Version = New Version("0.0.0.0")
            Return tempVer
        Else
            Dim info As System.Diagnostics.FileVersionInfo = FileVersionInfo.GetVersionInfo(fileName)
            Dim version As Version = Nothing
            ' A file without a version resource, or with a version text that is not plain dotted
            ' numbers, gets 0.0.0.0.
            If System.Version.TryParse(info.FileVersion, version) Then Return version

            Return New Version("0.0.0.0")
        End If
    End Function

    ''' <summary>
    ''' Reads the local copy of the remote manifest. Its first line is an integer database version,
    ''' followed by five-line records of name, path, version, hash and action. Records are read only
    ''' when that version is higher than the local one.
    ''' </summary>
    Private Sub CompareManifests(manifestFile As String)
        If _remoteManifest Is Nothing Then
            _remoteManifest = New Dictionary(Of Integer, myFileInfo)
        End If
        _funcName = "CompareManifests"

        ' Needed because CompileLocalFileBase left the counter at the local file count; without
        ' the reset, remote keys would start there and DownloadFiles, which walks keys from 0,
        ' would miss them.
        _fileIndex = 0

        Dim remoteManifestReader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(_manifestFileL)
        WriteLog("Reading remote manifest file: " & manifestFile, logFiles.SystemLog, logLevel.Warning)

        'read database version
        _remoteDBVersion = CInt(remoteManifestReader.ReadLine)

        _localVersion = My.Application.Info.Version.Revision
        If _remoteDBVersion > _localVersion Then
            'local version is behind remote version, check program files
            While Not remoteManifestReader.EndOfStream
                _remoteFiles.fileName = remoteManifestReader.ReadLine
                _remoteFiles.filePath = remoteManifestReader.ReadLine
                ' Each record must be five whole lines with a parsable version in its third line;
                ' a malformed or truncated record throws here.
                Dim fileVersion As Version = Version.Parse(remoteManifestReader.ReadLine)
                _remoteFiles.fileVersion = fileVersion
                _remoteFiles.fileHash = remoteManifestReader.ReadLine
                _remoteFiles.action = remoteManifestReader.ReadLine

                'add the remote file info to dictionary
                _remoteManifest.Add(_fileIndex, _remoteFiles)
                _fileIndex += 1
            End While

            ' Each "Update" entry advances the bar three times and each "Delete" entry once; with
            ' 4 entries the maximum is 12.
            prgUpdate.Maximum = _fileIndex * 3

            'if no files to update -> don't update
            If _remoteManifest.Count = 0 Then
                ' An empty record list after a newer version stops all later steps and makes
                ' ReadyToLaunch False.
                _updateAvailable = False
                _bContinue = False
            Else
                _updateAvailable = True
                _bContinue = True
            End If
        Else
            'remote and local versions are the same.
            WriteLog("Remote and local versions are the same.", logFiles.SystemLog, logLevel.Warning)
            txtUpdate.AppendText("Versions are the same. Not update necessary.")

        End If
        remoteManifestReader.Close()
    End Sub

    ''' <summary>
    ''' Runs only after the update was accepted. It reads the schema version stored under the
    ''' "Database Schema" component and compares it numerically with the manifest's version. A
    ''' mismatch asks the user, and No halts the remaining steps.
    ''' </summary>
    Private Sub CheckSchema()

        _funcName = "CheckSchema"
        Dim prgInfo As New crudProgramInfo

        ' The path is relative to the current directory; with no database file there is nothing to
        ' lose, so the upgrade goes on without asking.
        If File.Exists("Database/" & dbName) Then
            'A database exists -> check schema
            prgInfo.ReadProgramInfoByComp("Database Schema")

            Dim i As Integer = prgInfo.RowCount
            If i > 0 Then
                ' Only the first row is used; when no row is found, sSchemaVersion keeps the value
                ' it held before. Example: "12" against a manifest version of 12 counts as
                ' current.
                sSchemaVersion = prgInfo.Version(0)
                WriteLog("Schema Version:" & sSchemaVersion, logFiles.SystemLog, logLevel.Warning)
            Else
                WriteLog("Error reading database schema version.", logFiles.DebugLog, logLevel.Error)
            End If

            If CDbl(sSchemaVersion) = _remoteDBVersion Then
                'Schema is current
                _bContinue = True
            Else
                Dim msg As MsgBoxResult = MsgBox("There is a database upgrade. This will result in saved games being lost. Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal, "AI Aide Launcher")

                'if user hit "No" then skip upgrade
                If msg = vbNo Then
                    txtUpdate.AppendText(vbCrLf & "Database upgrade skipped.")
                    _bContinue = False
                Else
                    txtUpdate.AppendText(vbCrLf & "Database updgrade progressing...")
                    _bContinue = True
                End If
            End If
        Else
            'No database exists, so no schema.
            _bContinue = True
        End If

    End Sub

    ''' <summary>
    ''' Prompts only when CompareManifests found records and the manifest download succeeded. No
    ''' clears _updateAvailable, which skips the schema check, download and cleanup, but keeps
    ''' _bContinue True so launching is still allowed.
    ''' </summary>
    Private Sub CheckUpgrade()
        _funcName = "CheckUpgrade"
        'upgrade the database and local program files
        If _updateAvailable And UpdateAvail Then
            Dim msg As MsgBoxResult = MsgBox("There is an update available. Do you wish to update? Note: This may erase older games.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.SystemModal, "AI Aide Launcher")

            'if user hit "No" then skip upgrade
            If msg = vbNo Then
                _bContinue = True
                _updateAvailable = False
                txtUpdate.AppendText(vbCrLf & "Program update skipped. Please enjoy conquering the universe.")
            Else
                txtUpdate.AppendText(vbCrLf & "Program update in progress...")
                _bContinue = True
            End If
        Else
            _bContinue = True
            txtUpdate.AppendText(vbCrLf & "AI Aide is up to date. Please enjoy conquering the universe.")
        End If

    End Sub

    ''' <summary>
    ''' Handles each manifest entry in key order after checking that its path stays inside the
    ''' working folder. An update downloads to name.NEW, renames the current file to .ToDelete and
    ''' moves the new one into place; a delete only renames. Any failure is logged and that entry is
    ''' skipped.
    ''' </summary>
    Private Sub DownloadFiles()
        _funcName = "DownloadFiles"
        Dim index As Integer = 0
        Dim FileName As String
        Dim ftpPath As String = "ftp://ftp.updates.example/public_html/launcher/AI_Aide/"
        Dim ftp_HashPath As String = ""
        Dim localPath As String = My.Computer.FileSystem.CurrentDirectory & "/"
        Dim i As Integer = 0

        ' These credentials replace the ones Start set on the same client, so every download below
        ' uses them.
        myftp.userName = "updateuser"
        myftp.userPWD = "<FTP_UPDATE_PASSWORD>"

        _UpdateSQL = New Dictionary(Of Integer, String)

        Do Until i = _remoteManifest.Count

            Try
                'Download new file with .NEW extension (so we don't overwrite existing file just yet)
                'If locked by windows system, the operation will fail, but the app will close and thus release the lock on program files.
                'Subsequently, we will move lock old file with ".ToDelete" extension so next time the program executes, it will delete
                ' all files with that extension. (a deleteExpiredFiles() sub will do this.

                FileName = _remoteManifest(i).fileName
                ' The IOException thrown here reaches the catch below, which logs it and moves to
                ' the next entry before any file is written.
                If Not IsInsideFolder(localPath, _remoteManifest(i).filePath) Then
                    Throw New IOException("Invalid file name in manifest: " & FileName)
                End If
                With _remoteManifest(i)
                    ' An action other than "Update" or "Delete" does nothing, yet the entry still
                    ' counts as processed.
                    Select Case .action
                        Case Is = "Update"
                            txtUpdate.AppendText(vbCrLf & "Downloading " & FileName)
                            aiUtilities.WriteDebugLog("Downloading " & FileName)
                            ' The remote file is fetched by name from one flat folder, while the
                            ' local target comes from filePath, so subfolders exist only on the
                            ' local side.
                            If Not myftp.FTPDownLoad(localPath & .filePath & ".NEW", ftpPath & FileName) Then
                                Throw New IOException("Download failed: " & FileName)
                            End If
                            prgUpdate.Increment(1)

                            'Update database if there is a SQL
                            If FileName.ToUpper.EndsWith(".SQL") Then
                                _bUpdateDatabase = True
                                ' The stored path is built from the name under SQL/, not from
                                ' filePath, so aiDBFunctions.UpdateDatabase finds the downloaded
                                ' script only when its manifest path places it there.
                                _UpdateSQL.Add(index, localPath & "SQL/" & FileName)
                                index += 1
                            End If

                            Threading.Thread.Sleep(1000)
                            'rename existing program file using ".TODELETE" extension next time application is opened
                            If File.Exists(localPath & .filePath) Then
                                ' MoveFile does not overwrite, so a .ToDelete copy still present
                                ' from earlier makes it throw an IOException; the entry is then
                                ' skipped with the new copy left as .NEW.
                                My.Computer.FileSystem.MoveFile(localPath & .filePath, localPath & .filePath & ".ToDelete")
                                txtUpdate.AppendText(vbCrLf & "Marking " & FileName & " for deletion.")
                                aiUtilities.WriteDebugLog("Marking " & FileName & " for deletion.")
                            End If
                            prgUpdate.Increment(1)

                            Threading.Thread.Sleep(1000)
                            'copy .NEW (new program) over to existing filename
                            My.Computer.FileSystem.MoveFile(localPath & .filePath & ".NEW", localPath & .filePath)
                            txtUpdate.AppendText(vbCrLf & "Incorporating new file: " & FileName)
                            aiUtilities.WriteDebugLog("Incorporating new file: " & FileName)
                            prgUpdate.Increment(1)
                            Threading.Thread.Sleep(1000)

                        Case Is = "Delete"
                            'a file to be deleted in new version
                            'rename existing program file using ".TODELETE" extension for future deletion
                            My.Computer.FileSystem.MoveFile(localPath & .filePath, localPath & .filePath & ".ToDelete")
                            txtUpdate.AppendText(vbCrLf & "Marking " & FileName & " for deletion.")
                            aiUtilities.WriteDebugLog("Marking " & FileName & " for deletion.")
                            prgUpdate.Increment(1)
                            Threading.Thread.Sleep(1000)
                    End Select

                End With

            Catch ioEx As IOException
                txtUpdate.AppendText(vbCrLf & ioEx.Message)
                aiUtilities.WriteDebugLog(ioEx.Message)
                ' Continue Do jumps past the increment at the end of the loop, so without this the
                ' failing entry would be retried forever.
                i += 1
                Continue Do
            Catch ex As Exception
                txtUpdate.AppendText(vbCrLf & ex.Message)
                aiUtilities.WriteDebugLog(ex.Message)
                i += 1
                Continue Do
            Finally
            End Try

            i += 1

        Loop
    End Sub

    ''' <summary>
    ''' Resolves relativeName against baseFolder and accepts it only if the result still starts with
    ''' the base path. Example: base C:\Game with bin\a.dll gives C:\Game\bin\a.dll and passes,
    ''' while ..\a.dll gives C:\a.dll and fails. Empty or null names fail.
    ''' </summary>
    Private Function IsInsideFolder(baseFolder As String, relativeName As String) As Boolean
        If String.IsNullOrEmpty(relativeName) Then Return False
        Dim basePath As String = Path.GetFullPath(baseFolder)
        ' The trailing separator keeps a sibling such as C:\GameX from passing the prefix test
        ' against C:\Game.
        If Not basePath.EndsWith(Path.DirectorySeparatorChar.ToString()) Then basePath &= Path.DirectorySeparatorChar
        Dim fullPath As String = Path.GetFullPath(Path.Combine(basePath, relativeName))
        Return fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Deletes every file ending in .TODELETE, whatever its letter case, under the application base
    ''' directory and its subfolders. A file that cannot be deleted, for example because it is in
    ''' use, is left and reported.
    ''' </summary>
    Private Sub DeleteExpiredFiles()
        _funcName = "DeleteExpiredFiles"
        Dim index As Integer = 0
        Dim LocalPath As String = My.Computer.FileSystem.CurrentDirectory & "/"

        txtUpdate.AppendText(vbCrLf & "Performing cleanup...")
        Dim files As List(Of String) = fileHelper.GetFilesRecursive(AppDomain.CurrentDomain.BaseDirectory)

        For Each f As String In files
            If f.ToUpper.EndsWith(".TODELETE") Then
                Try
                    My.Computer.FileSystem.DeleteFile(f)
                Catch ex As Exception
                    txtUpdate.AppendText(vbCrLf & "Deleting " & f & " later.")
                End Try
                prgUpdate.Increment(index)
                index += 1
                txtUpdate.AppendText(vbCrLf & "Deleting " & f)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Throwing NotImplementedException lets Start's handler report the step under the name stored
    ''' in _funcName.
    ''' </summary>
    Private Sub FtpDisconnect()
        _funcName = "FTPDisconnect"
        Throw New NotImplementedException
    End Sub

    ''' <summary>
    ''' Runs the scripts collected in _UpdateSQL through aiDBFunctions on the sConnString
    ''' connection; that method stops at the first script that fails.
    ''' </summary>
    Private Sub UpdateDatabase()
        _funcName = "UpdateDatabase"

        Dim myDBFunctions As New aiDBFunctions(sConnString)
        myDBFunctions.UpdateDatabase(_UpdateSQL)
        txtUpdate.AppendText(vbCrLf & "Database Updated")

    End Sub

End Class
