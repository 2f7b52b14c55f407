<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewGame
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
        Me.cmdCreateRace = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStartDate = New System.Windows.Forms.TextBox()
        Me.cmdCreate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtGameName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRace = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEmpire = New System.Windows.Forms.TextBox()
        Me.cboRace = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdView = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSystemMax = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCoordMax = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSMPassword = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdCreateRace
        '
        Me.cmdCreateRace.Location = New System.Drawing.Point(197, 149)
        Me.cmdCreateRace.Name = "cmdCreateRace"
        Me.cmdCreateRace.Size = New System.Drawing.Size(33, 26)
        Me.cmdCreateRace.TabIndex = 0
        Me.cmdCreateRace.Text = "&Set"
        Me.cmdCreateRace.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Start Date"
        '
        'txtStartDate
        '
        Me.txtStartDate.Location = New System.Drawing.Point(92, 44)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(99, 20)
        Me.txtStartDate.TabIndex = 1
        Me.txtStartDate.Text = "01/01/2500"
        Me.ToolTip1.SetToolTip(Me.txtStartDate, "Starting date for the campaign.")
        '
        'cmdCreate
        '
        Me.cmdCreate.Location = New System.Drawing.Point(228, 365)
        Me.cmdCreate.Name = "cmdCreate"
        Me.cmdCreate.Size = New System.Drawing.Size(56, 30)
        Me.cmdCreate.TabIndex = 4
        Me.cmdCreate.Text = "Create!"
        Me.cmdCreate.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Game Name"
        '
        'txtGameName
        '
        Me.txtGameName.Location = New System.Drawing.Point(92, 70)
        Me.txtGameName.Name = "txtGameName"
        Me.txtGameName.Size = New System.Drawing.Size(100, 20)
        Me.txtGameName.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtGameName, "Game name")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Race"
        '
        'txtRace
        '
        Me.txtRace.BackColor = System.Drawing.SystemColors.Control
        Me.txtRace.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRace.Location = New System.Drawing.Point(92, 99)
        Me.txtRace.Name = "txtRace"
        Me.txtRace.ReadOnly = True
        Me.txtRace.Size = New System.Drawing.Size(190, 13)
        Me.txtRace.TabIndex = 7
        Me.txtRace.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 365)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 30)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Empire Name"
        '
        'txtEmpire
        '
        Me.txtEmpire.Location = New System.Drawing.Point(91, 123)
        Me.txtEmpire.Name = "txtEmpire"
        Me.txtEmpire.Size = New System.Drawing.Size(100, 20)
        Me.txtEmpire.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtEmpire, "Empire Name")
        '
        'cboRace
        '
        Me.cboRace.FormattingEnabled = True
        Me.cboRace.Location = New System.Drawing.Point(91, 153)
        Me.cboRace.Name = "cboRace"
        Me.cboRace.Size = New System.Drawing.Size(100, 21)
        Me.cboRace.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cboRace, "Select race.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Select Race"
        '
        'cmdView
        '
        Me.cmdView.Location = New System.Drawing.Point(236, 149)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(46, 26)
        Me.cmdView.TabIndex = 12
        Me.cmdView.Text = "&View"
        Me.cmdView.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 183)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Max Systems"
        '
        'txtSystemMax
        '
        Me.txtSystemMax.Location = New System.Drawing.Point(91, 180)
        Me.txtSystemMax.Name = "txtSystemMax"
        Me.txtSystemMax.Size = New System.Drawing.Size(100, 20)
        Me.txtSystemMax.TabIndex = 14
        Me.txtSystemMax.Text = "1000"
        Me.ToolTip1.SetToolTip(Me.txtSystemMax, "Maximum number of systems.")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 209)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Max Coords"
        '
        'txtCoordMax
        '
        Me.txtCoordMax.Location = New System.Drawing.Point(91, 206)
        Me.txtCoordMax.Name = "txtCoordMax"
        Me.txtCoordMax.Size = New System.Drawing.Size(100, 20)
        Me.txtCoordMax.TabIndex = 16
        Me.txtCoordMax.Text = "100"
        Me.ToolTip1.SetToolTip(Me.txtCoordMax, "Size of the universe. Value applies to X, Y, and Z coordinates.")
        '
        'txtSMPassword
        '
        Me.txtSMPassword.Location = New System.Drawing.Point(91, 232)
        Me.txtSMPassword.Name = "txtSMPassword"
        Me.txtSMPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSMPassword.Size = New System.Drawing.Size(100, 20)
        Me.txtSMPassword.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.txtSMPassword, "Password to unlock SM functions.")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 235)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "SM Password"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(197, 121)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Rnd Name"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmNewGame
        '
        Me.AcceptButton = Me.cmdCreate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(296, 407)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtSMPassword)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtCoordMax)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSystemMax)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdView)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboRace)
        Me.Controls.Add(Me.txtEmpire)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.txtRace)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtGameName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdCreate)
        Me.Controls.Add(Me.txtStartDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCreateRace)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewGame"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Game"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCreateRace As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStartDate As System.Windows.Forms.TextBox
    Friend WithEvents cmdCreate As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtGameName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRace As System.Windows.Forms.TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEmpire As System.Windows.Forms.TextBox
    Friend WithEvents cboRace As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdView As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSystemMax As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCoordMax As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSMPassword As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
