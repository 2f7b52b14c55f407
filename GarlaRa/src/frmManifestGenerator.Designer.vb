<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManifestGenerator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManifestGenerator))
        Me.tabFiles = New System.Windows.Forms.TabControl()
        Me.tabUpdate = New System.Windows.Forms.TabPage()
        Me.clbUpdate = New System.Windows.Forms.CheckedListBox()
        Me.tabDelete = New System.Windows.Forms.TabPage()
        Me.clbDelete = New System.Windows.Forms.CheckedListBox()
        Me.cmdCreate = New System.Windows.Forms.Button()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDBVersion = New System.Windows.Forms.TextBox()
        Me.lblFileCount = New System.Windows.Forms.Label()
        Me.chkGraphics = New System.Windows.Forms.CheckBox()
        Me.chkSQL = New System.Windows.Forms.CheckBox()
        Me.lblSelected = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tabFiles.SuspendLayout()
        Me.tabUpdate.SuspendLayout()
        Me.tabDelete.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabFiles
        '
        Me.tabFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabFiles.Controls.Add(Me.tabUpdate)
        Me.tabFiles.Controls.Add(Me.tabDelete)
        Me.tabFiles.Location = New System.Drawing.Point(13, 43)
        Me.tabFiles.Name = "tabFiles"
        Me.tabFiles.SelectedIndex = 0
        Me.tabFiles.Size = New System.Drawing.Size(924, 375)
        Me.tabFiles.TabIndex = 0
        '
        'tabUpdate
        '
        Me.tabUpdate.Controls.Add(Me.clbUpdate)
        Me.tabUpdate.Location = New System.Drawing.Point(4, 22)
        Me.tabUpdate.Name = "tabUpdate"
        Me.tabUpdate.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUpdate.Size = New System.Drawing.Size(916, 349)
        Me.tabUpdate.TabIndex = 0
        Me.tabUpdate.Text = "Update"
        Me.tabUpdate.UseVisualStyleBackColor = True
        '
        'clbUpdate
        '
        Me.clbUpdate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbUpdate.FormattingEnabled = True
        Me.clbUpdate.HorizontalScrollbar = True
        Me.clbUpdate.Location = New System.Drawing.Point(0, 3)
        Me.clbUpdate.Name = "clbUpdate"
        Me.clbUpdate.Size = New System.Drawing.Size(916, 379)
        Me.clbUpdate.TabIndex = 1
        '
        'tabDelete
        '
        Me.tabDelete.Controls.Add(Me.clbDelete)
        Me.tabDelete.Location = New System.Drawing.Point(4, 22)
        Me.tabDelete.Name = "tabDelete"
        Me.tabDelete.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDelete.Size = New System.Drawing.Size(916, 349)
        Me.tabDelete.TabIndex = 1
        Me.tabDelete.Text = "Delete"
        Me.tabDelete.UseVisualStyleBackColor = True
        '
        'clbDelete
        '
        Me.clbDelete.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.clbDelete.FormattingEnabled = True
        Me.clbDelete.HorizontalScrollbar = True
        Me.clbDelete.Location = New System.Drawing.Point(0, 0)
        Me.clbDelete.Name = "clbDelete"
        Me.clbDelete.Size = New System.Drawing.Size(916, 349)
        Me.clbDelete.TabIndex = 0
        '
        'cmdCreate
        '
        Me.cmdCreate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdCreate.Location = New System.Drawing.Point(0, 438)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(948, 27)
        Me.cmdCreate.TabIndex = 1
        Me.cmdCreate.Text = "Create Manifest"
        Me.cmdCreate.UseVisualStyleBackColor = True
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(20, 19)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(71, 17)
        Me.chkAll.TabIndex = 2
        Me.chkAll.Text = "Check All"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(146, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Database Schema Version"
        '
        'txtDBVersion
        '
        Me.txtDBVersion.Location = New System.Drawing.Point(285, 21)
        Me.txtDBVersion.Name = "txtDBVersion"
        Me.txtDBVersion.Size = New System.Drawing.Size(100, 20)
        Me.txtDBVersion.TabIndex = 4
        '
        'lblFileCount
        '
        Me.lblFileCount.AutoSize = True
        Me.lblFileCount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFileCount.Location = New System.Drawing.Point(0, 425)
        Me.lblFileCount.Name = "lblFileCount"
        Me.lblFileCount.Size = New System.Drawing.Size(60, 13)
        Me.lblFileCount.TabIndex = 5
        Me.lblFileCount.Text = "File Count: "
        '
        'chkGraphics
        '
        Me.chkGraphics.AutoSize = True
        Me.chkGraphics.Location = New System.Drawing.Point(422, 24)
        Me.chkGraphics.Name = "chkGraphics"
        Me.chkGraphics.Size = New System.Drawing.Size(109, 17)
        Me.chkGraphics.TabIndex = 6
        Me.chkGraphics.Text = "Exclude Graphics"
        Me.chkGraphics.UseVisualStyleBackColor = True
        '
        'chkSQL
        '
        Me.chkSQL.AutoSize = True
        Me.chkSQL.Location = New System.Drawing.Point(532, 24)
        Me.chkSQL.Name = "chkSQL"
        Me.chkSQL.Size = New System.Drawing.Size(112, 17)
        Me.chkSQL.TabIndex = 7
        Me.chkSQL.Tag = "Do NOT check this box if the database schema has been updated."
        Me.chkSQL.Text = "Exclude SQL Files"
        Me.chkSQL.UseVisualStyleBackColor = True
        '
        'lblSelected
        '
        Me.lblSelected.AutoSize = True
        Me.lblSelected.Location = New System.Drawing.Point(815, 422)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.Size = New System.Drawing.Size(96, 13)
        Me.lblSelected.TabIndex = 8
        Me.lblSelected.Text = "Seleted File Count:"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'frmManifestGenerator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(948, 465)
        Me.Controls.Add(Me.lblSelected)
        Me.Controls.Add(Me.chkSQL)
        Me.Controls.Add(Me.chkGraphics)
        Me.Controls.Add(Me.lblFileCount)
        Me.Controls.Add(Me.txtDBVersion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.tabFiles)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmManifestGenerator"
        Me.Text = "Manifest Generator"
        Me.tabFiles.ResumeLayout(False)
        Me.tabUpdate.ResumeLayout(False)
        Me.tabDelete.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabFiles As System.Windows.Forms.TabControl
    Friend WithEvents tabUpdate As System.Windows.Forms.TabPage
    Friend WithEvents tabDelete As System.Windows.Forms.TabPage
    Friend WithEvents clbUpdate As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbDelete As System.Windows.Forms.CheckedListBox
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDBVersion As System.Windows.Forms.TextBox
    Friend WithEvents lblFileCount As System.Windows.Forms.Label
    Friend WithEvents chkGraphics As System.Windows.Forms.CheckBox
    Friend WithEvents chkSQL As System.Windows.Forms.CheckBox
    Friend WithEvents lblSelected As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
