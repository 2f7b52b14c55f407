<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboLocal = New System.Windows.Forms.ComboBox()
        Me.cmdDetect = New System.Windows.Forms.Button()
        Me.chkDebug = New System.Windows.Forms.CheckBox()
        Me.chkVoice = New System.Windows.Forms.CheckBox()
        Me.cboVoices = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDBName = New System.Windows.Forms.TextBox()
        Me.chkAlarm = New System.Windows.Forms.CheckBox()
        Me.nudAlarm = New System.Windows.Forms.NumericUpDown()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLogDir = New System.Windows.Forms.TextBox()
        Me.btnSelectLogDir = New System.Windows.Forms.Button()
        Me.btnSelectZipDir = New System.Windows.Forms.Button()
        Me.txtZipDir = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.nudAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.cmdApply, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'cmdApply
        '
        resources.ApplyResources(Me.cmdApply, "cmdApply")
        Me.cmdApply.Name = "cmdApply"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cboLocal
        '
        Me.cboLocal.FormattingEnabled = True
        Me.cboLocal.Items.AddRange(New Object() {resources.GetString("cboLocal.Items"), resources.GetString("cboLocal.Items1")})
        resources.ApplyResources(Me.cboLocal, "cboLocal")
        Me.cboLocal.Name = "cboLocal"
        '
        'cmdDetect
        '
        resources.ApplyResources(Me.cmdDetect, "cmdDetect")
        Me.cmdDetect.Name = "cmdDetect"
        Me.cmdDetect.UseVisualStyleBackColor = True
        '
        'chkDebug
        '
        resources.ApplyResources(Me.chkDebug, "chkDebug")
        Me.chkDebug.Name = "chkDebug"
        Me.chkDebug.UseVisualStyleBackColor = True
        '
        'chkVoice
        '
        resources.ApplyResources(Me.chkVoice, "chkVoice")
        Me.chkVoice.Name = "chkVoice"
        Me.chkVoice.UseVisualStyleBackColor = True
        '
        'cboVoices
        '
        Me.cboVoices.FormattingEnabled = True
        resources.ApplyResources(Me.cboVoices, "cboVoices")
        Me.cboVoices.Name = "cboVoices"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtDBName
        '
        resources.ApplyResources(Me.txtDBName, "txtDBName")
        Me.txtDBName.Name = "txtDBName"
        Me.ToolTip1.SetToolTip(Me.txtDBName, resources.GetString("txtDBName.ToolTip"))
        '
        'chkAlarm
        '
        resources.ApplyResources(Me.chkAlarm, "chkAlarm")
        Me.chkAlarm.Name = "chkAlarm"
        Me.ToolTip1.SetToolTip(Me.chkAlarm, resources.GetString("chkAlarm.ToolTip"))
        Me.chkAlarm.UseVisualStyleBackColor = True
        '
        'nudAlarm
        '
        resources.ApplyResources(Me.nudAlarm, "nudAlarm")
        Me.nudAlarm.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudAlarm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudAlarm.Name = "nudAlarm"
        Me.ToolTip1.SetToolTip(Me.nudAlarm, resources.GetString("nudAlarm.ToolTip"))
        Me.nudAlarm.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtLogDir
        '
        resources.ApplyResources(Me.txtLogDir, "txtLogDir")
        Me.txtLogDir.Name = "txtLogDir"
        '
        'btnSelectLogDir
        '
        resources.ApplyResources(Me.btnSelectLogDir, "btnSelectLogDir")
        Me.btnSelectLogDir.Name = "btnSelectLogDir"
        Me.btnSelectLogDir.UseVisualStyleBackColor = True
        '
        'btnSelectZipDir
        '
        resources.ApplyResources(Me.btnSelectZipDir, "btnSelectZipDir")
        Me.btnSelectZipDir.Name = "btnSelectZipDir"
        Me.btnSelectZipDir.UseVisualStyleBackColor = True
        '
        'txtZipDir
        '
        resources.ApplyResources(Me.txtZipDir, "txtZipDir")
        Me.txtZipDir.Name = "txtZipDir"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'dlgFolder
        '
        Me.dlgFolder.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'frmOptions
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.btnSelectZipDir)
        Me.Controls.Add(Me.txtZipDir)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnSelectLogDir)
        Me.Controls.Add(Me.txtLogDir)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nudAlarm)
        Me.Controls.Add(Me.chkAlarm)
        Me.Controls.Add(Me.txtDBName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboVoices)
        Me.Controls.Add(Me.chkVoice)
        Me.Controls.Add(Me.chkDebug)
        Me.Controls.Add(Me.cmdDetect)
        Me.Controls.Add(Me.cboLocal)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.nudAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLocal As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDetect As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents chkDebug As System.Windows.Forms.CheckBox
    Friend WithEvents chkVoice As System.Windows.Forms.CheckBox
    Friend WithEvents cboVoices As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDBName As System.Windows.Forms.TextBox
    Friend WithEvents chkAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents nudAlarm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents txtLogDir As TextBox
    Friend WithEvents btnSelectLogDir As Button
    Friend WithEvents btnSelectZipDir As Button
    Friend WithEvents txtZipDir As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents dlgFolder As FolderBrowserDialog
End Class
