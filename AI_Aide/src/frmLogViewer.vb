Imports AICore_General.aiGlobals
Imports AICore_General.aiUtilities
Imports System.Resources
Imports System.Reflection
Imports System.ComponentModel
Imports System
Imports System.Net
Imports System.Net.Mail
Imports System.IO
Imports System.IO.Compression
Imports System.Data.SqlClient

Public Class frmLogViewer
    Private ReadOnly _locRm As New System.Resources.ResourceManager("AI_Aide.frmLogViewerStrings", GetType(frmMain).Assembly)
    Dim _Email_Req As String
    Dim _ClipCopy As String
    Shared mailSent As Boolean = false
    Private Sub Localize()
        'Form
        Me.Text = _locRm.GetString("[TITLE]")
        'Buttons
        cmdClose.Text = _locRm.GetString("[BTN_CLOSE]")
        cmdCopy.Text = _locRm.GetString("[BTN_COPY]")
        'Clip Copy message string
        _ClipCopy = _locRm.GetString("[CLIPCOPY]")
        ' mail query
        _Email_Req = _locRm.GetString("[EMAIL_REQ]")
    End Sub

    Private Sub frmLogViewer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each sFile As String In My.Computer.FileSystem.GetFiles(sLogPath)
            ' The last piece after splitting on "/" is the bare file name, e.g. "/game/Logs/run.log"
            ' gives "run.log".
            Dim sLogFile() As String = Split(sFile, "/")
            Dim sLogName As String = sLogFile(sLogFile.Length - 1)
            lstFiles.Items.Add(sLogName)
        Next
        ' This fills _ClipCopy and _Email_Req, which the copy and mail handlers read.
        Localize()
        lblLogName.Text = ""
        ' Setting the index raises SelectedIndexChanged, which loads the first log and overwrites
        ' the blank label set just above. An empty log folder leaves the list without a selection.
        If lstFiles.Items.Count > 0 Then lstFiles.SelectedIndex = 0
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub lstFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFiles.SelectedIndexChanged
        rtfLog.LoadFile(sLogPath & "/" & _
                        lstFiles.SelectedItem.ToString, _
                        RichTextBoxStreamType.PlainText)
        lblLogName.Text = lstFiles.SelectedItem.ToString
    End Sub

    Private Sub cmdCopy_Click(sender As Object, e As EventArgs) Handles cmdCopy.Click
        rtfLog.SelectAll()
        Clipboard.SetText(rtfLog.Text)
        MsgBox(lblLogName.Text & _ClipCopy)
    End Sub

    Private Sub mnuView_Click(sender As Object, e As EventArgs) Handles mnuView.Click
        If lstFiles.SelectedItem Is Nothing Then Exit Sub
        rtfLog.LoadFile(sLogPath & "/" & _
                        lstFiles.SelectedItem.ToString, _
                        RichTextBoxStreamType.PlainText)
        lblLogName.Text = lstFiles.SelectedItem.ToString
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        ' The rebuilt list has no selection, so there is nothing to delete until a log is picked.
        If lstFiles.SelectedItem Is Nothing Then Exit Sub
        File.Delete(sLogPath & "/" & _
                    lstFiles.SelectedItem.ToString)
        ' The list is rebuilt from disk so the deleted file drops out.
        lstFiles.Items.Clear()
        For Each sFile As String In My.Computer.FileSystem.GetFiles(sLogPath)
            Dim sLogFile() As String = Split(sFile, "/")
            Dim sLogName As String = sLogFile(sLogFile.Length - 1)
            lstFiles.Items.Add(sLogName)
        Next
    End Sub

    Private Sub btnMail_Click(sender As Object, e As EventArgs) Handles btnMail.Click
        Dim fromAddress As String = InputBox(_Email_Req)
        ' InputBox returns an empty string on Cancel as well, so either way nothing is zipped or
        ' sent.
        If fromAddress = "" Then Exit Sub
        ' An address the mail classes cannot read is refused before anything is zipped.
        Try
            Dim checkAddress As New MailAddress(fromAddress)
        Catch ex As FormatException
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim folderPath As String = sLogPath
        Dim sZippedLogs As String = sZippedLogsPath & "/logs.zip"
        ' remove previous version.
        File.Delete(sZippedLogs)
        ZipFile.CreateFromDirectory(folderPath, sZippedLogs)
        Dim sclient As New SmtpClient
        Dim mymessage As New MailMessage

        ' Setting this to False clears any credentials already assigned, so it has to come before
        ' the Credentials line.
        sclient.UseDefaultCredentials = False 'Dont send users credentials

        sclient.Credentials = New System.Net.NetworkCredential("logs.sender@mail.example", My.Settings.MailPassword)

        sclient.Port = 587         'Gmail works on this port
        sclient.EnableSsl = True   'Gmail requires SSL
        sclient.Host = "smtp.gmail.com" 'this is special gmail smtp server 

        ' create message
        mymessage.From = New MailAddress(fromAddress)
        mymessage.To.Add("logs.sender+error.logs@mail.example")
        mymessage.Subject = "AI Aide Logs"
        mymessage.IsBodyHtml = False
        mymessage.Body = "Logs from " & fromAddress
        ' create attachment for zip
        Dim mailAttachment As Attachment = New Attachment(sZippedLogs, _
                                Net.Mime.MediaTypeNames.Application.Zip)
        ' Add time stamp information for the file.
        Dim disposition As System.Net.Mime.ContentDisposition = _
            mailAttachment.ContentDisposition
        ' These are read from the zip just written, so they give the time of this send, not of the
        ' logs.
        disposition.CreationDate = System.IO.File.GetCreationTime(sZippedLogs)
        disposition.ModificationDate = System.IO.File.GetLastWriteTime(sZippedLogs)
        disposition.ReadDate = System.IO.File.GetLastAccessTime(sZippedLogs)

        ' Add the file attachment to this e-mail message.
        mymessage.Attachments.Add(mailAttachment)
        ' Only the send is guarded. A failure is written to the log with the attachment details
        ' instead of being shown. The message, its attachment and the client are released
        ' afterwards, so the zip is free for the next send.
        Try
            sclient.Send(mymessage)
        Catch
            ' if it fails, log what it was trying to send.
            Dim cd As System.Net.Mime.ContentDisposition = mailAttachment.ContentDisposition
            Dim sb As New System.Text.StringBuilder()
            ' Err.Description carries the caught exception's message.
            sb.AppendLine(Err.Description)
            sb.Append("Content Disposition")
            sb.Append(vbCrLf)
            sb.AppendLine(cd.ToString())
            sb.Append(vbCrLf)
            sb.AppendFormat("File {0}", cd.FileName)
            sb.Append(vbCrLf)
            sb.AppendFormat("Size {0}", cd.Size)
            sb.Append(vbCrLf)
            sb.AppendFormat("Creation {0}", cd.CreationDate)
            sb.Append(vbCrLf)
            sb.AppendFormat("Modification {0}", cd.ModificationDate)
            sb.Append(vbCrLf)
            sb.AppendFormat("Read {0}", cd.ReadDate)
            sb.Append(vbCrLf)
            sb.AppendFormat("Inline {0}", cd.Inline)
            sb.Append(vbCrLf)
            sb.AppendFormat("Parameters {0}", cd.Parameters.Count)
            sb.Append(vbCrLf)
            For Each d As DictionaryEntry In cd.Parameters
                sb.AppendFormat("{0} = {1}", d.Key, d.Value)
                sb.Append(vbCrLf)
            Next
            WriteLog(sb.ToString)
        Finally
            mymessage.Dispose()
            sclient.Dispose()
        End Try
    End Sub

End Class
