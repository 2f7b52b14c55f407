' Builds a manifest file that lists chosen application files for update or deletion. On load it
' walks the application's base directory and keeps DLL, EXE, SQL and BMP files. For each kept file
' it records the name, relative path, version and SHA-512 hash in `_files` under a running key,
' and adds the same compacted path to both the Update and Delete check lists. Keys and list
' positions are assigned in the same step, so `cmdCreate_Click` can use a checked index directly
' as a dictionary key. `chkAll` and the tab switch share `_tabCheckState` to remember each tab's
' select-all state.
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Security.Cryptography
Imports AICore_General
Imports AICore_General.aiUtilities


Public Class frmManifestGenerator

    ''' <summary>
    ''' Per-file record. As a Structure it is copied on `Dictionary.Add`, so reusing the single
    ''' variable `fi` across loop iterations does not overwrite earlier entries.
    ''' </summary>
    Private Structure myFileInfo
        Public fileName As String
        Public filePath As String
        Public fileVersion As Version
        Public fileHash As String
    End Structure

    Dim _fileVer As Version
    ''' <summary>
    ''' Key i matches item i in both `clbUpdate` and `clbDelete`, because each kept file is added to
    ''' all three in one iteration.
    ''' </summary>
    Dim _files As Dictionary(Of Integer, myFileInfo)
    ''' <summary>
    ''' Next dictionary key; starts at zero and rises only for kept files, so keys run 0 to n-1
    ''' without gaps.
    ''' </summary>
    Dim _fileIndex As Integer
    ''' <summary>
    ''' Declares indices 0 to 2. `chkAll_CheckedChanged` writes only 0 and 1, and
    ''' `tabFiles_SelectedIndexChanged` reads by the selected tab's index.
    ''' </summary>
    Dim _tabCheckState(2) As Boolean

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myMessage As String = String.Empty

        ' Set form title
        Me.Text = Me.Text & " " & GetFileVersionInfo(My.Application.Info.DirectoryPath & "/" & "GarlaRa.exe").ToString

        ' Instantiate file dictionary
        _files = New Dictionary(Of Integer, myFileInfo)

        Dim fi As myFileInfo
        Dim counter As Integer

        Dim myFileList As List(Of String)
        ' Every file under the base directory, including subfolders, is visited and produces one
        ' log line.
        myFileList = fileHelper.GetFilesRecursive(AppDomain.CurrentDomain.BaseDirectory)

        For Each filePath As String In myFileList
            ' The extension test is case-insensitive through `ToUpper`, so "Core.Dll" and
            ' "core.DLL" both pass.
            If filePath.ToUpper.EndsWith(".DLL") Or filePath.ToUpper.EndsWith(".EXE") Or
                    filePath.ToUpper.EndsWith(".SQL") Or filePath.ToUpper.EndsWith(".BMP") Then
                ' Matching files are left out of the dictionary and both lists entirely.
                If filePath.ToUpper.EndsWith(".VSHOST.EXE") Or filePath.ToUpper.Contains("SYSTEM.") Then

                Else
                    ' Get file version info
                    _fileVer = GetFileVersionInfo(filePath)

                    ' Store version and calculate file hash
                    fi.fileVersion = _fileVer
                    fi.fileHash = CStr(fileHelper.sha_512(filePath))

                    ' Isolate the file path
                    fi.filePath = fileHelper.ExtractSubPath(filePath, AppDomain.CurrentDomain.BaseDirectory)

                    ' Isolate the file name
                    fi.fileName = Path.GetFileName(filePath)

                    ' Add to files collection
                    _files.Add(_fileIndex, fi)
                    ' Incrementing only here keeps the key in step with the next list index.
                    _fileIndex += 1

                    ' Add to check lists
                    Dim myCString As String = CompactString(filePath, clbUpdate.Width, Me.clbUpdate.Font, TextFormatFlags.PathEllipsis)

                    ' Both lists get the same display text at the same position, so index i in
                    ' either list refers to `_files(i)`.
                    Me.clbUpdate.Items.Add(myCString)
                    Me.clbDelete.Items.Add(myCString)

                    ' Set counter & message
                    counter = counter + 1
                    ' The log prints Revision before Build, so a version with Major 1, Minor 2,
                    ' Build 3, Revision 4 is logged as 1.2.4.3.
                    myMessage = filePath & ": " & _fileVer.Major & "." & _fileVer.Minor & "." & _fileVer.Revision & "." & _fileVer.Build
                End If
            Else
                ' Files with other extensions are only logged and get no dictionary key or list
                ' item.
                myMessage = filePath & ": " & "File Skipped"
            End If

            WriteLog(myMessage, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Normal)
        Next

        ' Set file count label
        Me.lblFileCount.Text = Me.lblFileCount.Text & counter.ToString
    End Sub

    Private Function GetFileVersionInfo(fileName As String) As Version
        If fileName.ToLower.EndsWith(".sql") Or fileName.ToLower.EndsWith(".bmp") Then
            Return New Version("0.0.0.0")
        Else
            ' A file without a version resource, or whose FileVersion text is not plain dotted
            ' numbers, gets 0.0.0.0 as well.
            Dim fileV As Version = Nothing
            If Version.TryParse(FileVersionInfo.GetVersionInfo(fileName).FileVersion, fileV) Then Return fileV
            Return New Version("0.0.0.0")
        End If
    End Function

    'This function truncates the path of the passed string.
    Public Function CompactString(ByVal myString As String,
                                     ByVal myWidth As Integer, ByVal myFont As Font,
                                     ByVal formatFlags As TextFormatFlags) As String
        ' First make a copy of the input string.
        Dim myReturnValue As String = String.Copy(myString)

        ' The returned size is discarded. The `ModifyString` flag makes `MeasureText` rewrite the
        ' characters of `myReturnValue` in place with the path ellipsis applied to fit `myWidth`,
        ' which is why a copy is made so the caller's string is not changed.
        TextRenderer.MeasureText(myReturnValue, myFont,
            New Size(myWidth, 0), formatFlags Or TextFormatFlags.ModifyString)

        Return myReturnValue
    End Function

    Private Sub cmdCreate_Click(sender As Object, e As EventArgs) Handles cmdCreate.Click
        ' Without a schema version nothing is written and the existing manifest is left alone.
        If txtDBVersion.TextLength = 0 Then
            MsgBox("Enter a database schema version.")
            Exit Sub
        End If

        Dim index As Integer
        Dim dbVersion As String = txtDBVersion.Text
        ' A relative name resolves against the current working directory, not necessarily the
        ' application folder.
        Dim fileName As String = "Manifest.Dat"

        ' The writer below opens in append mode (`True`), so deleting first keeps records from a
        ' previous run out of the new manifest.
        If File.Exists(fileName) Then
            File.Delete(fileName)
        End If

        ' Create the file.
        Dim writer As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(fileName, True)
        WriteLog("Generating manifest file: " & fileName, aiUtilities.logFiles.SystemLog, aiUtilities.logLevel.Normal)
        ' File layout: one line holding the schema version, then five lines per chosen file (name,
        ' relative path, version, hash, and "Update" or "Delete").
        writer.WriteLine(dbVersion)

        ' Write checked items in Update tab. The indices are copied first, because unchecking
        ' an item changes the live collection.
        For Each index In Me.clbUpdate.CheckedIndices.Cast(Of Integer).ToList()
            ' The checked index is used as the dictionary key, relying on the list and dictionary
            ' staying aligned from load.
            writer.WriteLine(_files(index).fileName)
            writer.WriteLine(_files(index).filePath)
            writer.WriteLine(_files(index).fileVersion.ToString)
            writer.WriteLine(_files(index).fileHash)
            writer.WriteLine("Update")
            ' Each item is cleared after it is written. A file checked on both tabs yields two
            ' records, the Update one first.
            Me.clbUpdate.SetItemChecked(index, False)
        Next

        ' Write checked items in Delete tab
        For Each index In Me.clbDelete.CheckedIndices.Cast(Of Integer).ToList()
            writer.WriteLine(_files(index).fileName)
            writer.WriteLine(_files(index).filePath)
            writer.WriteLine(_files(index).fileVersion.ToString)
            writer.WriteLine(_files(index).fileHash)
            writer.WriteLine("Delete")
            Me.clbDelete.SetItemChecked(index, False)
        Next

        writer.Close()

        MsgBox("Manifest file " & fileName & " has been created. Please upload now.", MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' Acts on the tab page whose `Visible` is true and stores that tab's state so a later tab
    ''' switch can restore the checkbox.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        Dim index As Integer

        ' True if Check All
        If chkAll.Checked = True Then
            ' Check the active tab
            If tabFiles.TabPages.Item(0).Visible Then

                ' Set Update tab
                For index = 0 To Me.clbUpdate.Items.Count - 1
                    Me.clbUpdate.SetItemChecked(index, True)
                Next

                ' Save tab check state
                Me._tabCheckState(0) = True
            End If

            ' A separate If rather than ElseIf, so both lists are set if both pages report
            ' visible.
            If tabFiles.TabPages.Item(1).Visible Then

                ' Set Delete tab
                For index = 0 To Me.clbDelete.Items.Count - 1
                    Me.clbDelete.SetItemChecked(index, True)
                Next

                ' Save tab check state
                Me._tabCheckState(1) = True
            End If
        Else
            ' Check the active tab
            If tabFiles.TabPages.Item(0).Visible Then

                ' Set Update tab
                For index = 0 To Me.clbUpdate.Items.Count - 1
                    Me.clbUpdate.SetItemChecked(index, False)
                Next

                ' Save tab check state
                Me._tabCheckState(0) = False
            End If

            If tabFiles.TabPages.Item(1).Visible Then

                ' Set Delete tab
                For index = 0 To Me.clbDelete.Items.Count - 1
                    Me.clbDelete.SetItemChecked(index, False)
                Next

                ' Save tab check state
                Me._tabCheckState(1) = False
            End If
        End If
    End Sub

    Private Sub tabFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabFiles.SelectedIndexChanged
        ' Set the check all checkbox to track the selected tab, without checking or clearing the
        ' tab's list
        RemoveHandler chkAll.CheckedChanged, AddressOf chkAll_CheckedChanged
        ' For example, with Update all checked and Delete not, switching to Delete silently sets
        ' the box to False while Update keeps its checks.
        chkAll.Checked = _tabCheckState(tabFiles.SelectedIndex)
        AddHandler chkAll.CheckedChanged, AddressOf chkAll_CheckedChanged
    End Sub

    ''' <summary>
    ''' Only the Update list is affected. Ticking this box clears BMP items and unticking it checks
    ''' them again, matching on the display text.
    ''' </summary>
    Private Sub chkGraphics_CheckedChanged(sender As Object, e As EventArgs) Handles chkGraphics.CheckedChanged
        Dim index As Integer
        If chkGraphics.Checked = True Then

            ' Uncheck graphics
            For index = 0 To Me.clbUpdate.Items.Count - 1
                ' The test is on the compacted display path, so a folder name containing ".bmp"
                ' also matches.
                If Me.clbUpdate.Items.Item(index).ToString.ToUpper.Contains(".BMP") Then
                    Me.clbUpdate.SetItemCheckState(index, CheckState.Unchecked)
                End If
            Next
        Else
            ' Check graphics
            For index = 0 To Me.clbUpdate.Items.Count - 1
                If Me.clbUpdate.Items.Item(index).ToString.ToUpper.Contains(".BMP") Then
                    Me.clbUpdate.SetItemCheckState(index, CheckState.Checked)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Works like `chkGraphics_CheckedChanged`, but for items whose display text contains ".SQL".
    ''' </summary>
    Private Sub chkSQL_CheckedChanged(sender As Object, e As EventArgs) Handles chkSQL.CheckedChanged
        Dim index As Integer
        If chkSQL.Checked = True Then

            ' Uncheck SQL files
            For index = 0 To Me.clbUpdate.Items.Count - 1
                If Me.clbUpdate.Items.Item(index).ToString.ToUpper.Contains(".SQL") Then
                    Me.clbUpdate.SetItemCheckState(index, CheckState.Unchecked)
                End If
            Next
        Else
            ' Check SQL files
            For index = 0 To Me.clbUpdate.Items.Count - 1
                If Me.clbUpdate.Items.Item(index).ToString.ToUpper.Contains(".SQL") Then
                    Me.clbUpdate.SetItemCheckState(index, CheckState.Checked)
                End If
            Next
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Counts highlighted items in the Update list, not checked ones, and is refreshed on every
        ' tick.
        Me.lblSelected.Text = "Selected File Count: " & clbUpdate.SelectedItems.Count
    End Sub
End Class
