<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesignMode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesignMode))
        Me.tmrDesign = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdRedoTables = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdRunSQL = New System.Windows.Forms.Button()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.cmdRead = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cboTables = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.rdoDataset = New System.Windows.Forms.RadioButton()
        Me.rdoNonQuery = New System.Windows.Forms.RadioButton()
        Me.dgvTable = New System.Windows.Forms.DataGridView()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.dgvTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrDesign
        '
        Me.tmrDesign.Enabled = True
        '
        'cmdRedoTables
        '
        resources.ApplyResources(Me.cmdRedoTables, "cmdRedoTables")
        Me.cmdRedoTables.Name = "cmdRedoTables"
        Me.ToolTip1.SetToolTip(Me.cmdRedoTables, resources.GetString("cmdRedoTables.ToolTip"))
        Me.cmdRedoTables.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        resources.ApplyResources(Me.cmdReset, "cmdReset")
        Me.cmdReset.Name = "cmdReset"
        Me.ToolTip1.SetToolTip(Me.cmdReset, resources.GetString("cmdReset.ToolTip"))
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.cmdRunSQL, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSQL, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdRead, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cboTables, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdReset, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdRedoTables, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvTable, 0, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'cmdRunSQL
        '
        resources.ApplyResources(Me.cmdRunSQL, "cmdRunSQL")
        Me.cmdRunSQL.Name = "cmdRunSQL"
        Me.cmdRunSQL.UseVisualStyleBackColor = True
        '
        'txtSQL
        '
        Me.txtSQL.AcceptsReturn = True
        Me.txtSQL.AcceptsTab = True
        resources.ApplyResources(Me.txtSQL, "txtSQL")
        Me.txtSQL.Name = "txtSQL"
        '
        'cmdRead
        '
        resources.ApplyResources(Me.cmdRead, "cmdRead")
        Me.cmdRead.Name = "cmdRead"
        Me.cmdRead.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'cboTables
        '
        Me.cboTables.FormattingEnabled = True
        resources.ApplyResources(Me.cboTables, "cboTables")
        Me.cboTables.Name = "cboTables"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.rdoDataset, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.rdoNonQuery, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'rdoDataset
        '
        resources.ApplyResources(Me.rdoDataset, "rdoDataset")
        Me.rdoDataset.Name = "rdoDataset"
        Me.rdoDataset.TabStop = True
        Me.rdoDataset.UseVisualStyleBackColor = True
        '
        'rdoNonQuery
        '
        resources.ApplyResources(Me.rdoNonQuery, "rdoNonQuery")
        Me.rdoNonQuery.Name = "rdoNonQuery"
        Me.rdoNonQuery.TabStop = True
        Me.rdoNonQuery.UseVisualStyleBackColor = True
        '
        'dgvTable
        '
        Me.dgvTable.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvTable.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllHeaders
        Me.dgvTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TableLayoutPanel1.SetColumnSpan(Me.dgvTable, 5)
        resources.ApplyResources(Me.dgvTable, "dgvTable")
        Me.dgvTable.Name = "dgvTable"
        '
        'frmDesignMode
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.Name = "frmDesignMode"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.dgvTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tmrDesign As Timer
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents dgvTable As DataGridView
    Friend WithEvents rdoDataset As RadioButton
    Friend WithEvents rdoNonQuery As RadioButton
    Friend WithEvents cmdRunSQL As Button
    Friend WithEvents txtSQL As TextBox
    Friend WithEvents cmdRead As Button
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents cmdReset As Button
    Friend WithEvents cmdRedoTables As Button
    Friend WithEvents cboTables As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
End Class
