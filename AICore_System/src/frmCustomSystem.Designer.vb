<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomSystem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomSystem))
        Me.lblSysLoc = New System.Windows.Forms.Label()
        Me.lblSysID = New System.Windows.Forms.Label()
        Me.txtSysName = New System.Windows.Forms.TextBox()
        Me.lblSysName = New System.Windows.Forms.Label()
        Me.cmdSysName = New System.Windows.Forms.Button()
        Me.cmdSysID = New System.Windows.Forms.Button()
        Me.cmdX = New System.Windows.Forms.Button()
        Me.cmdY = New System.Windows.Forms.Button()
        Me.cmdZ = New System.Windows.Forms.Button()
        Me.tabSysBodies = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tipCustom = New System.Windows.Forms.ToolTip(Me.components)
        Me.nudSysID = New System.Windows.Forms.NumericUpDown()
        Me.txtXCoord = New System.Windows.Forms.TextBox()
        Me.txtYCoord = New System.Windows.Forms.TextBox()
        Me.txtZCoord = New System.Windows.Forms.TextBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.StellarSystemInfo1 = New AICore_Components.aiStellarSystemInfo()
        Me.tabSysBodies.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.nudSysID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSysLoc
        '
        Me.lblSysLoc.AutoSize = True
        Me.lblSysLoc.Location = New System.Drawing.Point(451, 15)
        Me.lblSysLoc.Name = "lblSysLoc"
        Me.lblSysLoc.Size = New System.Drawing.Size(85, 13)
        Me.lblSysLoc.TabIndex = 22
        Me.lblSysLoc.Text = "System Location"
        '
        'lblSysID
        '
        Me.lblSysID.AutoSize = True
        Me.lblSysID.Location = New System.Drawing.Point(259, 15)
        Me.lblSysID.Name = "lblSysID"
        Me.lblSysID.Size = New System.Drawing.Size(55, 13)
        Me.lblSysID.TabIndex = 20
        Me.lblSysID.Text = "System ID"
        '
        'txtSysName
        '
        Me.txtSysName.Location = New System.Drawing.Point(84, 12)
        Me.txtSysName.Name = "txtSysName"
        Me.txtSysName.Size = New System.Drawing.Size(124, 20)
        Me.txtSysName.TabIndex = 0
        Me.txtSysName.Tag = "System Name"
        '
        'lblSysName
        '
        Me.lblSysName.AutoSize = True
        Me.lblSysName.Location = New System.Drawing.Point(6, 15)
        Me.lblSysName.Name = "lblSysName"
        Me.lblSysName.Size = New System.Drawing.Size(72, 13)
        Me.lblSysName.TabIndex = 18
        Me.lblSysName.Text = "System Name"
        '
        'cmdSysName
        '
        Me.cmdSysName.Location = New System.Drawing.Point(214, 10)
        Me.cmdSysName.Name = "cmdSysName"
        Me.cmdSysName.Size = New System.Drawing.Size(26, 23)
        Me.cmdSysName.TabIndex = 1
        Me.cmdSysName.Text = "..."
        Me.tipCustom.SetToolTip(Me.cmdSysName, "Randomly generate a system name.")
        Me.cmdSysName.UseVisualStyleBackColor = True
        '
        'cmdSysID
        '
        Me.cmdSysID.Location = New System.Drawing.Point(407, 10)
        Me.cmdSysID.Name = "cmdSysID"
        Me.cmdSysID.Size = New System.Drawing.Size(26, 23)
        Me.cmdSysID.TabIndex = 3
        Me.cmdSysID.Text = "..."
        Me.cmdSysID.UseVisualStyleBackColor = True
        '
        'cmdX
        '
        Me.cmdX.Location = New System.Drawing.Point(605, 9)
        Me.cmdX.Name = "cmdX"
        Me.cmdX.Size = New System.Drawing.Size(26, 23)
        Me.cmdX.TabIndex = 5
        Me.cmdX.Text = "..."
        Me.cmdX.UseVisualStyleBackColor = True
        '
        'cmdY
        '
        Me.cmdY.Location = New System.Drawing.Point(701, 9)
        Me.cmdY.Name = "cmdY"
        Me.cmdY.Size = New System.Drawing.Size(26, 23)
        Me.cmdY.TabIndex = 7
        Me.cmdY.Text = "..."
        Me.cmdY.UseVisualStyleBackColor = True
        '
        'cmdZ
        '
        Me.cmdZ.Location = New System.Drawing.Point(797, 9)
        Me.cmdZ.Name = "cmdZ"
        Me.cmdZ.Size = New System.Drawing.Size(26, 23)
        Me.cmdZ.TabIndex = 9
        Me.cmdZ.Text = "..."
        Me.cmdZ.UseVisualStyleBackColor = True
        '
        'tabSysBodies
        '
        Me.tabSysBodies.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabSysBodies.Controls.Add(Me.TabPage1)
        Me.tabSysBodies.Location = New System.Drawing.Point(-2, 73)
        Me.tabSysBodies.Name = "tabSysBodies"
        Me.tabSysBodies.SelectedIndex = 0
        Me.tabSysBodies.Size = New System.Drawing.Size(846, 345)
        Me.tabSysBodies.TabIndex = 32
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.StellarSystemInfo1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(838, 319)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'tipCustom
        '
        Me.tipCustom.IsBalloon = True
        Me.tipCustom.ToolTipTitle = "Custom System"
        '
        'nudSysID
        '
        Me.nudSysID.Location = New System.Drawing.Point(320, 13)
        Me.nudSysID.Name = "nudSysID"
        Me.nudSysID.Size = New System.Drawing.Size(81, 20)
        Me.nudSysID.TabIndex = 2
        '
        'txtXCoord
        '
        Me.txtXCoord.Location = New System.Drawing.Point(542, 11)
        Me.txtXCoord.Name = "txtXCoord"
        Me.txtXCoord.Size = New System.Drawing.Size(57, 20)
        Me.txtXCoord.TabIndex = 4
        '
        'txtYCoord
        '
        Me.txtYCoord.Location = New System.Drawing.Point(638, 10)
        Me.txtYCoord.Name = "txtYCoord"
        Me.txtYCoord.Size = New System.Drawing.Size(57, 20)
        Me.txtYCoord.TabIndex = 6
        '
        'txtZCoord
        '
        Me.txtZCoord.Location = New System.Drawing.Point(734, 11)
        Me.txtZCoord.Name = "txtZCoord"
        Me.txtZCoord.Size = New System.Drawing.Size(57, 20)
        Me.txtZCoord.TabIndex = 8
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(12, 44)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(58, 23)
        Me.cmdAdd.TabIndex = 33
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(76, 44)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(58, 23)
        Me.cmdDelete.TabIndex = 34
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'StellarSystemInfo1
        '
        Me.StellarSystemInfo1.AddDelVisible = True
        Me.StellarSystemInfo1.GridScrollBars = System.Windows.Forms.ScrollBars.None
        Me.StellarSystemInfo1.Location = New System.Drawing.Point(0, 0)
        Me.StellarSystemInfo1.Name = "StellarSystemInfo1"
        Me.StellarSystemInfo1.Size = New System.Drawing.Size(810, 319)
        Me.StellarSystemInfo1.TabIndex = 0
        '
        'frmCustomSystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 418)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.txtZCoord)
        Me.Controls.Add(Me.txtYCoord)
        Me.Controls.Add(Me.txtXCoord)
        Me.Controls.Add(Me.nudSysID)
        Me.Controls.Add(Me.tabSysBodies)
        Me.Controls.Add(Me.cmdZ)
        Me.Controls.Add(Me.cmdY)
        Me.Controls.Add(Me.cmdX)
        Me.Controls.Add(Me.cmdSysID)
        Me.Controls.Add(Me.cmdSysName)
        Me.Controls.Add(Me.lblSysLoc)
        Me.Controls.Add(Me.lblSysID)
        Me.Controls.Add(Me.txtSysName)
        Me.Controls.Add(Me.lblSysName)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustomSystem"
        Me.Text = "frmCustomSystem"
        Me.tabSysBodies.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.nudSysID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSysLoc As Label
    Friend WithEvents lblSysID As Label
    Friend WithEvents txtSysName As TextBox
    Friend WithEvents lblSysName As Label
    Friend WithEvents cmdSysName As Button
    Friend WithEvents cmdSysID As Button
    Friend WithEvents cmdX As Button
    Friend WithEvents cmdY As Button
    Friend WithEvents cmdZ As Button
    Friend WithEvents tabSysBodies As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents tipCustom As ToolTip
    Friend WithEvents nudSysID As NumericUpDown
    Friend WithEvents txtXCoord As TextBox
    Friend WithEvents txtYCoord As TextBox
    Friend WithEvents txtZCoord As TextBox
    Friend WithEvents cmdAdd As Button
    Friend WithEvents cmdDelete As Button
    Friend WithEvents StellarSystemInfo1 As AICore_Components.aiStellarSystemInfo
End Class
