<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSystem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystem))
        Me.chkName = New System.Windows.Forms.CheckBox()
        Me.txtCoord = New System.Windows.Forms.TextBox()
        Me.lblSysLoc = New System.Windows.Forms.Label()
        Me.txtSysID = New System.Windows.Forms.TextBox()
        Me.lblSysID = New System.Windows.Forms.Label()
        Me.txtSysName = New System.Windows.Forms.TextBox()
        Me.lblSysName = New System.Windows.Forms.Label()
        Me.tabctlSystemList = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgrdSystem = New System.Windows.Forms.DataGridView()
        Me.txtPrimary = New System.Windows.Forms.TextBox()
        Me.lblPrimary = New System.Windows.Forms.Label()
        Me.cmdNew = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdCustom = New System.Windows.Forms.Button()
        Me.tabctlSystemList.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgrdSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkName
        '
        Me.chkName.AutoSize = True
        Me.chkName.Checked = True
        Me.chkName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkName.Location = New System.Drawing.Point(219, 8)
        Me.chkName.Name = "chkName"
        Me.chkName.Size = New System.Drawing.Size(80, 17)
        Me.chkName.TabIndex = 17
        Me.chkName.Text = "Gen. Name"
        Me.chkName.UseVisualStyleBackColor = True
        '
        'txtCoord
        '
        Me.txtCoord.Location = New System.Drawing.Point(565, 6)
        Me.txtCoord.Name = "txtCoord"
        Me.txtCoord.Size = New System.Drawing.Size(148, 20)
        Me.txtCoord.TabIndex = 16
        Me.txtCoord.Tag = "Displays the X, Y, and Z coordinates of the system."
        '
        'lblSysLoc
        '
        Me.lblSysLoc.AutoSize = True
        Me.lblSysLoc.Location = New System.Drawing.Point(463, 9)
        Me.lblSysLoc.Name = "lblSysLoc"
        Me.lblSysLoc.Size = New System.Drawing.Size(85, 13)
        Me.lblSysLoc.TabIndex = 15
        Me.lblSysLoc.Text = "System Location"
        '
        'txtSysID
        '
        Me.txtSysID.Location = New System.Drawing.Point(376, 6)
        Me.txtSysID.Name = "txtSysID"
        Me.txtSysID.Size = New System.Drawing.Size(81, 20)
        Me.txtSysID.TabIndex = 14
        Me.txtSysID.Tag = "System ID number"
        '
        'lblSysID
        '
        Me.lblSysID.AutoSize = True
        Me.lblSysID.Location = New System.Drawing.Point(315, 9)
        Me.lblSysID.Name = "lblSysID"
        Me.lblSysID.Size = New System.Drawing.Size(55, 13)
        Me.lblSysID.TabIndex = 13
        Me.lblSysID.Text = "System ID"
        '
        'txtSysName
        '
        Me.txtSysName.Location = New System.Drawing.Point(85, 6)
        Me.txtSysName.Name = "txtSysName"
        Me.txtSysName.Size = New System.Drawing.Size(124, 20)
        Me.txtSysName.TabIndex = 12
        Me.txtSysName.Tag = "System Name"
        '
        'lblSysName
        '
        Me.lblSysName.AutoSize = True
        Me.lblSysName.Location = New System.Drawing.Point(7, 9)
        Me.lblSysName.Name = "lblSysName"
        Me.lblSysName.Size = New System.Drawing.Size(72, 13)
        Me.lblSysName.TabIndex = 11
        Me.lblSysName.Text = "System Name"
        '
        'tabctlSystemList
        '
        Me.tabctlSystemList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabctlSystemList.Controls.Add(Me.TabPage1)
        Me.tabctlSystemList.HotTrack = True
        Me.tabctlSystemList.Location = New System.Drawing.Point(10, 45)
        Me.tabctlSystemList.MinimumSize = New System.Drawing.Size(825, 334)
        Me.tabctlSystemList.Name = "tabctlSystemList"
        Me.tabctlSystemList.SelectedIndex = 0
        Me.tabctlSystemList.ShowToolTips = True
        Me.tabctlSystemList.Size = New System.Drawing.Size(825, 334)
        Me.tabctlSystemList.TabIndex = 18
        Me.tabctlSystemList.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgrdSystem)
        Me.TabPage1.Controls.Add(Me.txtPrimary)
        Me.TabPage1.Controls.Add(Me.lblPrimary)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(817, 308)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgrdSystem
        '
        Me.dgrdSystem.AllowUserToAddRows = False
        Me.dgrdSystem.AllowUserToDeleteRows = False
        Me.dgrdSystem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgrdSystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgrdSystem.Location = New System.Drawing.Point(3, 3)
        Me.dgrdSystem.Name = "dgrdSystem"
        Me.dgrdSystem.ReadOnly = True
        Me.dgrdSystem.Size = New System.Drawing.Size(811, 302)
        Me.dgrdSystem.TabIndex = 9
        '
        'txtPrimary
        '
        Me.txtPrimary.Location = New System.Drawing.Point(58, 6)
        Me.txtPrimary.Name = "txtPrimary"
        Me.txtPrimary.Size = New System.Drawing.Size(100, 20)
        Me.txtPrimary.TabIndex = 0
        '
        'lblPrimary
        '
        Me.lblPrimary.AutoSize = True
        Me.lblPrimary.Location = New System.Drawing.Point(6, 13)
        Me.lblPrimary.Name = "lblPrimary"
        Me.lblPrimary.Size = New System.Drawing.Size(0, 13)
        Me.lblPrimary.TabIndex = 8
        '
        'cmdNew
        '
        Me.cmdNew.Location = New System.Drawing.Point(760, 4)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(75, 23)
        Me.cmdNew.TabIndex = 19
        Me.cmdNew.Text = "&New"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(760, 33)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 20
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCustom
        '
        Me.cmdCustom.Location = New System.Drawing.Point(666, 33)
        Me.cmdCustom.Name = "cmdCustom"
        Me.cmdCustom.Size = New System.Drawing.Size(88, 23)
        Me.cmdCustom.TabIndex = 21
        Me.cmdCustom.Text = "Custom System"
        Me.cmdCustom.UseVisualStyleBackColor = True
        '
        'frmSystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 390)
        Me.Controls.Add(Me.cmdCustom)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.tabctlSystemList)
        Me.Controls.Add(Me.chkName)
        Me.Controls.Add(Me.txtCoord)
        Me.Controls.Add(Me.lblSysLoc)
        Me.Controls.Add(Me.txtSysID)
        Me.Controls.Add(Me.lblSysID)
        Me.Controls.Add(Me.txtSysName)
        Me.Controls.Add(Me.lblSysName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSystem"
        Me.Text = "frmSystem"
        Me.tabctlSystemList.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dgrdSystem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkName As CheckBox
    Friend WithEvents txtCoord As TextBox
    Friend WithEvents lblSysLoc As Label
    Friend WithEvents txtSysID As TextBox
    Friend WithEvents lblSysID As Label
    Friend WithEvents txtSysName As TextBox
    Friend WithEvents lblSysName As Label
    Friend WithEvents tabctlSystemList As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents dgrdSystem As DataGridView
    Friend WithEvents txtPrimary As TextBox
    Friend WithEvents lblPrimary As Label
    Friend WithEvents cmdNew As Button
    Friend WithEvents cmdSave As Button
    Friend WithEvents cmdCustom As Button
End Class
