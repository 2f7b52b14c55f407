<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmResearch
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
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResearch))
		Me.trvTechTree = New System.Windows.Forms.TreeView()
		Me.imgTechTree = New System.Windows.Forms.ImageList(Me.components)
		Me.LabelProjectName = New System.Windows.Forms.Label()
		Me.LabelInitCost = New System.Windows.Forms.Label()
		Me.LabelSustainCost = New System.Windows.Forms.Label()
		Me.LabelReqRP = New System.Windows.Forms.Label()
		Me.LabelDescription = New System.Windows.Forms.Label()
		Me.rtfDescription = New System.Windows.Forms.RichTextBox()
		Me.lblProjectName = New System.Windows.Forms.Label()
		Me.lblInitCost = New System.Windows.Forms.Label()
		Me.lblSustainCost = New System.Windows.Forms.Label()
		Me.lblReqRP = New System.Windows.Forms.Label()
		Me.cmdResearch = New System.Windows.Forms.Button()
		Me.tipResearch = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdComponentDesign = New System.Windows.Forms.Button()
		Me.cmdCompletedProjects = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'trvTechTree
		'
		resources.ApplyResources(Me.trvTechTree, "trvTechTree")
		Me.trvTechTree.ImageList = Me.imgTechTree
		Me.trvTechTree.Name = "trvTechTree"
		'
		'imgTechTree
		'
		Me.imgTechTree.ImageStream = CType(resources.GetObject("imgTechTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.imgTechTree.TransparentColor = System.Drawing.Color.Transparent
		Me.imgTechTree.Images.SetKeyName(0, "advanced.png")
		Me.imgTechTree.Images.SetKeyName(1, "monitor.png")
		Me.imgTechTree.Images.SetKeyName(2, "server.png")
		'
		'LabelProjectName
		'
		resources.ApplyResources(Me.LabelProjectName, "LabelProjectName")
		Me.LabelProjectName.Name = "LabelProjectName"
		'
		'LabelInitCost
		'
		resources.ApplyResources(Me.LabelInitCost, "LabelInitCost")
		Me.LabelInitCost.Name = "LabelInitCost"
		'
		'LabelSustainCost
		'
		resources.ApplyResources(Me.LabelSustainCost, "LabelSustainCost")
		Me.LabelSustainCost.Name = "LabelSustainCost"
		'
		'LabelReqRP
		'
		resources.ApplyResources(Me.LabelReqRP, "LabelReqRP")
		Me.LabelReqRP.Name = "LabelReqRP"
		'
		'LabelDescription
		'
		resources.ApplyResources(Me.LabelDescription, "LabelDescription")
		Me.LabelDescription.Name = "LabelDescription"
		'
		'rtfDescription
		'
		resources.ApplyResources(Me.rtfDescription, "rtfDescription")
		Me.rtfDescription.Name = "rtfDescription"
		'
		'lblProjectName
		'
		resources.ApplyResources(Me.lblProjectName, "lblProjectName")
		Me.lblProjectName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblProjectName.Name = "lblProjectName"
		Me.lblProjectName.UseMnemonic = False
		'
		'lblInitCost
		'
		resources.ApplyResources(Me.lblInitCost, "lblInitCost")
		Me.lblInitCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblInitCost.Name = "lblInitCost"
		Me.lblInitCost.UseMnemonic = False
		'
		'lblSustainCost
		'
		resources.ApplyResources(Me.lblSustainCost, "lblSustainCost")
		Me.lblSustainCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSustainCost.Name = "lblSustainCost"
		Me.lblSustainCost.UseMnemonic = False
		'
		'lblReqRP
		'
		resources.ApplyResources(Me.lblReqRP, "lblReqRP")
		Me.lblReqRP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblReqRP.Name = "lblReqRP"
		Me.lblReqRP.UseMnemonic = False
		'
		'cmdResearch
		'
		resources.ApplyResources(Me.cmdResearch, "cmdResearch")
		Me.cmdResearch.Name = "cmdResearch"
		Me.tipResearch.SetToolTip(Me.cmdResearch, resources.GetString("cmdResearch.ToolTip"))
		Me.cmdResearch.UseVisualStyleBackColor = True
		'
		'cmdComponentDesign
		'
		resources.ApplyResources(Me.cmdComponentDesign, "cmdComponentDesign")
		Me.cmdComponentDesign.Name = "cmdComponentDesign"
		Me.cmdComponentDesign.UseVisualStyleBackColor = True
		'
		'cmdCompletedProjects
		'
		resources.ApplyResources(Me.cmdCompletedProjects, "cmdCompletedProjects")
		Me.cmdCompletedProjects.Name = "cmdCompletedProjects"
		Me.cmdCompletedProjects.UseVisualStyleBackColor = True
		'
		'frmResearch
		'
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.cmdCompletedProjects)
		Me.Controls.Add(Me.cmdComponentDesign)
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
		Me.MaximizeBox = False
		Me.Name = "frmResearch"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents trvTechTree As TreeView
    Friend WithEvents LabelProjectName As Label
    Friend WithEvents LabelInitCost As Label
    Friend WithEvents LabelSustainCost As Label
    Friend WithEvents LabelReqRP As Label
    Friend WithEvents LabelDescription As Label
    Friend WithEvents rtfDescription As RichTextBox
    Friend WithEvents lblProjectName As Label
    Friend WithEvents lblInitCost As Label
    Friend WithEvents lblSustainCost As Label
    Friend WithEvents lblReqRP As Label
    Friend WithEvents imgTechTree As ImageList
    Friend WithEvents cmdResearch As Button
    Friend WithEvents tipResearch As ToolTip
	Friend WithEvents cmdComponentDesign As Button
	Friend WithEvents cmdCompletedProjects As Button
End Class
