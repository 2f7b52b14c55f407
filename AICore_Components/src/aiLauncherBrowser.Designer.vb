<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aiLauncherBrowser
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.rtbNews = New System.Windows.Forms.RichTextBox()
        Me.txtUpdate = New System.Windows.Forms.TextBox()
        Me.prgUpdate = New System.Windows.Forms.ProgressBar()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.webUpdate = New System.Windows.Forms.WebBrowser()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtbNews
        '
        Me.rtbNews.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbNews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbNews.Location = New System.Drawing.Point(375, 213)
        Me.rtbNews.Name = "rtbNews"
        Me.rtbNews.ReadOnly = True
        Me.rtbNews.Size = New System.Drawing.Size(242, 94)
        Me.rtbNews.TabIndex = 7
        Me.rtbNews.Text = ""
        '
        'txtUpdate
        '
        Me.txtUpdate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUpdate.Location = New System.Drawing.Point(375, 3)
        Me.txtUpdate.Multiline = True
        Me.txtUpdate.Name = "txtUpdate"
        Me.txtUpdate.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUpdate.Size = New System.Drawing.Size(242, 180)
        Me.txtUpdate.TabIndex = 5
        '
        'prgUpdate
        '
        Me.prgUpdate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prgUpdate.Location = New System.Drawing.Point(375, 189)
        Me.prgUpdate.Name = "prgUpdate"
        Me.prgUpdate.Size = New System.Drawing.Size(242, 18)
        Me.prgUpdate.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.prgUpdate.TabIndex = 4
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.prgUpdate, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtUpdate, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbNews, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.webUpdate, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(620, 310)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'webUpdate
        '
        Me.webUpdate.Location = New System.Drawing.Point(3, 3)
        Me.webUpdate.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webUpdate.Name = "webUpdate"
        Me.TableLayoutPanel1.SetRowSpan(Me.webUpdate, 3)
        Me.webUpdate.Size = New System.Drawing.Size(366, 304)
        Me.webUpdate.TabIndex = 8
        '
        'aiLauncherBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "aiLauncherBrowser"
        Me.Size = New System.Drawing.Size(625, 324)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents rtbNews As RichTextBox
    Public WithEvents txtUpdate As TextBox
    Friend WithEvents prgUpdate As ProgressBar
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents webUpdate As WebBrowser
End Class
