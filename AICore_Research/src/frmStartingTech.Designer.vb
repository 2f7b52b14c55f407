<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartingTech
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
        Me.trvTechTree = New System.Windows.Forms.TreeView()
        Me.lblReqRP = New System.Windows.Forms.Label()
        Me.lblSustainCost = New System.Windows.Forms.Label()
        Me.lblInitCost = New System.Windows.Forms.Label()
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.rtfDescription = New System.Windows.Forms.RichTextBox()
        Me.LabelDescription = New System.Windows.Forms.Label()
        Me.LabelReqRP = New System.Windows.Forms.Label()
        Me.LabelSustainCost = New System.Windows.Forms.Label()
        Me.LabelInitCost = New System.Windows.Forms.Label()
        Me.LabelProjectName = New System.Windows.Forms.Label()
        Me.cmdResearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRP = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lvTech = New System.Windows.Forms.ListView()
        Me.Project = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Type = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.RP = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'trvTechTree
        '
        Me.trvTechTree.Location = New System.Drawing.Point(12, 12)
        Me.trvTechTree.Name = "trvTechTree"
        Me.trvTechTree.Size = New System.Drawing.Size(290, 426)
        Me.trvTechTree.TabIndex = 0
        '
        'lblReqRP
        '
        Me.lblReqRP.AutoSize = True
        Me.lblReqRP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReqRP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReqRP.Location = New System.Drawing.Point(426, 99)
        Me.lblReqRP.Name = "lblReqRP"
        Me.lblReqRP.Size = New System.Drawing.Size(2, 15)
        Me.lblReqRP.TabIndex = 20
        Me.lblReqRP.UseMnemonic = False
        Me.lblReqRP.UseCompatibleTextRendering = True
        '
        'lblSustainCost
        '
        Me.lblSustainCost.AutoSize = True
        Me.lblSustainCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSustainCost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSustainCost.Location = New System.Drawing.Point(426, 69)
        Me.lblSustainCost.Name = "lblSustainCost"
        Me.lblSustainCost.Size = New System.Drawing.Size(2, 15)
        Me.lblSustainCost.TabIndex = 19
        Me.lblSustainCost.UseMnemonic = False
        Me.lblSustainCost.UseCompatibleTextRendering = True
        '
        'lblInitCost
        '
        Me.lblInitCost.AutoSize = True
        Me.lblInitCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInitCost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInitCost.Location = New System.Drawing.Point(426, 41)
        Me.lblInitCost.Name = "lblInitCost"
        Me.lblInitCost.Size = New System.Drawing.Size(2, 15)
        Me.lblInitCost.TabIndex = 18
        Me.lblInitCost.UseMnemonic = False
        Me.lblInitCost.UseCompatibleTextRendering = True
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProjectName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProjectName.Location = New System.Drawing.Point(426, 13)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(2, 15)
        Me.lblProjectName.TabIndex = 17
        Me.lblProjectName.UseMnemonic = False
        Me.lblProjectName.UseCompatibleTextRendering = True
        '
        'rtfDescription
        '
        Me.rtfDescription.Location = New System.Drawing.Point(308, 164)
        Me.rtfDescription.Name = "rtfDescription"
        Me.rtfDescription.Size = New System.Drawing.Size(383, 109)
        Me.rtfDescription.TabIndex = 16
        Me.rtfDescription.Text = ""
        '
        'LabelDescription
        '
        Me.LabelDescription.AutoSize = True
        Me.LabelDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelDescription.Location = New System.Drawing.Point(305, 134)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(42, 13)
        Me.LabelDescription.TabIndex = 15
        Me.LabelDescription.Text = "[DESC]"
        '
        'LabelReqRP
        '
        Me.LabelReqRP.AutoSize = True
        Me.LabelReqRP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelReqRP.Location = New System.Drawing.Point(305, 101)
        Me.LabelReqRP.Name = "LabelReqRP"
        Me.LabelReqRP.Size = New System.Drawing.Size(51, 13)
        Me.LabelReqRP.TabIndex = 14
        Me.LabelReqRP.Text = "[REQRP]"
        '
        'LabelSustainCost
        '
        Me.LabelSustainCost.AutoSize = True
        Me.LabelSustainCost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelSustainCost.Location = New System.Drawing.Point(305, 71)
        Me.LabelSustainCost.Name = "LabelSustainCost"
        Me.LabelSustainCost.Size = New System.Drawing.Size(89, 13)
        Me.LabelSustainCost.TabIndex = 13
        Me.LabelSustainCost.Text = "[SUSTAINCOST]"
        '
        'LabelInitCost
        '
        Me.LabelInitCost.AutoSize = True
        Me.LabelInitCost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelInitCost.Location = New System.Drawing.Point(305, 41)
        Me.LabelInitCost.Name = "LabelInitCost"
        Me.LabelInitCost.Size = New System.Drawing.Size(63, 13)
        Me.LabelInitCost.TabIndex = 12
        Me.LabelInitCost.Text = "[INITCOST]"
        '
        'LabelProjectName
        '
        Me.LabelProjectName.AutoSize = True
        Me.LabelProjectName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LabelProjectName.Location = New System.Drawing.Point(305, 13)
        Me.LabelProjectName.Name = "LabelProjectName"
        Me.LabelProjectName.Size = New System.Drawing.Size(93, 13)
        Me.LabelProjectName.TabIndex = 11
        Me.LabelProjectName.Text = "[PROJECTNAME]"
        '
        'cmdResearch
        '
        Me.cmdResearch.Location = New System.Drawing.Point(616, 12)
        Me.cmdResearch.Name = "cmdResearch"
        Me.cmdResearch.Size = New System.Drawing.Size(75, 23)
        Me.cmdResearch.TabIndex = 21
        Me.cmdResearch.Text = "Research"
        Me.cmdResearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(305, 285)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(138, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Remaining Research Points"
        '
        'lblRP
        '
        Me.lblRP.AutoSize = True
        Me.lblRP.Location = New System.Drawing.Point(449, 285)
        Me.lblRP.Name = "lblRP"
        Me.lblRP.Size = New System.Drawing.Size(31, 13)
        Me.lblRP.TabIndex = 23
        Me.lblRP.Text = "0000"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(616, 41)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 24
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lvTech
        '
        Me.lvTech.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Project, Me.Type, Me.RP})
        Me.lvTech.FullRowSelect = True
        Me.lvTech.GridLines = True
        Me.lvTech.Location = New System.Drawing.Point(308, 301)
        Me.lvTech.Name = "lvTech"
        Me.lvTech.Size = New System.Drawing.Size(383, 137)
        Me.lvTech.TabIndex = 25
        Me.lvTech.UseCompatibleStateImageBehavior = False
        Me.lvTech.View = System.Windows.Forms.View.Details
        '
        'Project
        '
        Me.Project.Text = "Project"
        Me.Project.Width = 200
        '
        'Type
        '
        Me.Type.Text = "Type"
        Me.Type.Width = 100
        '
        'RP
        '
        Me.RP.Text = "RP"
        '
        'frmStartingTech
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(703, 450)
        Me.Controls.Add(Me.lvTech)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblRP)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdResearch)
        Me.Controls.Add(Me.lblReqRP)
        Me.Controls.Add(Me.lblSustainCost)
        Me.Controls.Add(Me.lblInitCost)
        Me.Controls.Add(Me.lblProjectName)
        Me.Controls.Add(Me.rtfDescription)
        Me.Controls.Add(Me.LabelDescription)
        Me.Controls.Add(Me.LabelReqRP)
        Me.Controls.Add(Me.LabelSustainCost)
        Me.Controls.Add(Me.LabelInitCost)
        Me.Controls.Add(Me.LabelProjectName)
        Me.Controls.Add(Me.trvTechTree)
        Me.Name = "frmStartingTech"
        Me.Text = "Select Starting Technologies"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents trvTechTree As TreeView
    Friend WithEvents lblReqRP As Label
    Friend WithEvents lblSustainCost As Label
    Friend WithEvents lblInitCost As Label
    Friend WithEvents lblProjectName As Label
    Friend WithEvents rtfDescription As RichTextBox
    Friend WithEvents LabelDescription As Label
    Friend WithEvents LabelReqRP As Label
    Friend WithEvents LabelSustainCost As Label
    Friend WithEvents LabelInitCost As Label
    Friend WithEvents LabelProjectName As Label
    Friend WithEvents cmdResearch As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lblRP As Label
    Friend WithEvents cmdClose As Button
    Friend WithEvents lvTech As ListView
    Friend WithEvents Project As ColumnHeader
    Friend WithEvents Type As ColumnHeader
    Friend WithEvents RP As ColumnHeader
End Class
