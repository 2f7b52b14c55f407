<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.ctxMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.rtfLog = New System.Windows.Forms.RichTextBox()
        Me.cmdCopy = New System.Windows.Forms.Button()
        Me.lblLogName = New System.Windows.Forms.Label()
        Me.btnMail = New System.Windows.Forms.Button()
        Me.tipLogs = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctxMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(566, 505)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lstFiles
        '
        Me.lstFiles.ContextMenuStrip = Me.ctxMenu
        Me.lstFiles.FormattingEnabled = True
        Me.lstFiles.Location = New System.Drawing.Point(490, 37)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(150, 446)
        Me.lstFiles.TabIndex = 2
        Me.tipLogs.SetToolTip(Me.lstFiles, "Right-click for context menu")
        '
        'ctxMenu
        '
        Me.ctxMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuView, Me.mnuDelete})
        Me.ctxMenu.Name = "ctxMenu"
        Me.ctxMenu.Size = New System.Drawing.Size(131, 48)
        '
        'mnuView
        '
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(130, 22)
        Me.mnuView.Text = "View Log"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(130, 22)
        Me.mnuDelete.Text = "Delete Log"
        '
        'rtfLog
        '
        Me.rtfLog.Location = New System.Drawing.Point(11, 37)
        Me.rtfLog.Name = "rtfLog"
        Me.rtfLog.Size = New System.Drawing.Size(467, 445)
        Me.rtfLog.TabIndex = 3
        Me.rtfLog.Text = ""
        '
        'cmdCopy
        '
        Me.cmdCopy.Location = New System.Drawing.Point(461, 505)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(99, 23)
        Me.cmdCopy.TabIndex = 4
        Me.cmdCopy.Text = "Copy to Clipboard"
        Me.tipLogs.SetToolTip(Me.cmdCopy, "Copy current log contents to the clipboard")
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'lblLogName
        '
        Me.lblLogName.AutoSize = True
        Me.lblLogName.Location = New System.Drawing.Point(12, 21)
        Me.lblLogName.Name = "lblLogName"
        Me.lblLogName.Size = New System.Drawing.Size(39, 13)
        Me.lblLogName.TabIndex = 5
        Me.lblLogName.Text = "Label1"
        '
        'btnMail
        '
        Me.btnMail.Location = New System.Drawing.Point(376, 506)
        Me.btnMail.Name = "btnMail"
        Me.btnMail.Size = New System.Drawing.Size(79, 22)
        Me.btnMail.TabIndex = 6
        Me.btnMail.Text = "&E-Mail Logs"
        Me.tipLogs.SetToolTip(Me.btnMail, "Automatically zip and email all of the log files.")
        Me.btnMail.UseVisualStyleBackColor = True
        '
        'frmLogViewer
        '
        Me.AcceptButton = Me.cmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(654, 540)
        Me.Controls.Add(Me.btnMail)
        Me.Controls.Add(Me.lblLogName)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.rtfLog)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogViewer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Log Viewer"
        Me.ctxMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents rtfLog As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents lblLogName As System.Windows.Forms.Label
    Friend WithEvents ctxMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnMail As System.Windows.Forms.Button
    Friend WithEvents tipLogs As System.Windows.Forms.ToolTip
End Class
