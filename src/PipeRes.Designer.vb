<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PipeRes
    Inherits DynamicsShared.UserControlWithEvents

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Friend WithEvents _tabPipRes_TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents _tabPipRes_TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents _tabPipRes_TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents _tabPipRes_TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents tabPipRes As System.Windows.Forms.TabControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FrmMain As System.Windows.Forms.Panel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrmMain = New System.Windows.Forms.Panel()
        Me.tabPipRes = New System.Windows.Forms.TabControl()
        Me._tabPipRes_TabPage0 = New System.Windows.Forms.TabPage()
        Me.UltraGrid_General = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._tabPipRes_TabPage1 = New System.Windows.Forms.TabPage()
        Me.UltraGrid_Velocity = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me._tabPipRes_TabPage2 = New System.Windows.Forms.TabPage()
        Me.UltraGrid_Slip = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me._tabPipRes_TabPage3 = New System.Windows.Forms.TabPage()
        Me.UltraGrid_Properties = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.FrmMain.SuspendLayout()
        Me.tabPipRes.SuspendLayout()
        Me._tabPipRes_TabPage0.SuspendLayout()
        CType(Me.UltraGrid_General, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me._tabPipRes_TabPage1.SuspendLayout()
        CType(Me.UltraGrid_Velocity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabPipRes_TabPage2.SuspendLayout()
        CType(Me.UltraGrid_Slip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabPipRes_TabPage3.SuspendLayout()
        CType(Me.UltraGrid_Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrmMain
        '
        Me.FrmMain.BackColor = System.Drawing.SystemColors.Control
        Me.FrmMain.Controls.Add(Me.tabPipRes)
        Me.FrmMain.Controls.Add(Me.Label1)
        Me.FrmMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.FrmMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrmMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrmMain.Location = New System.Drawing.Point(2, 0)
        Me.FrmMain.Name = "FrmMain"
        Me.FrmMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrmMain.Size = New System.Drawing.Size(644, 315)
        Me.FrmMain.TabIndex = 0
        Me.FrmMain.Text = "Pipe Unit Result"
        '
        'tabPipRes
        '
        Me.tabPipRes.Controls.Add(Me._tabPipRes_TabPage0)
        Me.tabPipRes.Controls.Add(Me._tabPipRes_TabPage1)
        Me.tabPipRes.Controls.Add(Me._tabPipRes_TabPage2)
        Me.tabPipRes.Controls.Add(Me._tabPipRes_TabPage3)
        Me.tabPipRes.Dock = System.Windows.Forms.DockStyle.Left
        Me.tabPipRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPipRes.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabPipRes.Location = New System.Drawing.Point(0, 0)
        Me.tabPipRes.Name = "tabPipRes"
        Me.tabPipRes.SelectedIndex = 0
        Me.tabPipRes.Size = New System.Drawing.Size(641, 315)
        Me.tabPipRes.TabIndex = 1
        '
        '_tabPipRes_TabPage0
        '
        Me._tabPipRes_TabPage0.Controls.Add(Me.UltraGrid_General)
        Me._tabPipRes_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._tabPipRes_TabPage0.Name = "_tabPipRes_TabPage0"
        Me._tabPipRes_TabPage0.Size = New System.Drawing.Size(633, 289)
        Me._tabPipRes_TabPage0.TabIndex = 0
        Me._tabPipRes_TabPage0.Text = "General"
        '
        'UltraGrid_General
        '
        Me.UltraGrid_General.ContextMenuStrip = Me.ContextMenuStrip1
        Me.UltraGrid_General.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraGrid_General.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_General.Name = "UltraGrid_General"
        Me.UltraGrid_General.Size = New System.Drawing.Size(630, 289)
        Me.UltraGrid_General.TabIndex = 1
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(103, 26)
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(102, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        '_tabPipRes_TabPage1
        '
        Me._tabPipRes_TabPage1.Controls.Add(Me.UltraGrid_Velocity)
        Me._tabPipRes_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._tabPipRes_TabPage1.Name = "_tabPipRes_TabPage1"
        Me._tabPipRes_TabPage1.Size = New System.Drawing.Size(633, 289)
        Me._tabPipRes_TabPage1.TabIndex = 1
        Me._tabPipRes_TabPage1.Text = "Velocity"
        '
        'UltraGrid_Velocity
        '
        Me.UltraGrid_Velocity.ContextMenuStrip = Me.ContextMenuStrip1
        Me.UltraGrid_Velocity.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraGrid_Velocity.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Velocity.Name = "UltraGrid_Velocity"
        Me.UltraGrid_Velocity.Size = New System.Drawing.Size(630, 289)
        Me.UltraGrid_Velocity.TabIndex = 2
        '
        '_tabPipRes_TabPage2
        '
        Me._tabPipRes_TabPage2.Controls.Add(Me.UltraGrid_Slip)
        Me._tabPipRes_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._tabPipRes_TabPage2.Name = "_tabPipRes_TabPage2"
        Me._tabPipRes_TabPage2.Size = New System.Drawing.Size(633, 289)
        Me._tabPipRes_TabPage2.TabIndex = 2
        Me._tabPipRes_TabPage2.Text = "Slip"
        '
        'UltraGrid_Slip
        '
        Me.UltraGrid_Slip.ContextMenuStrip = Me.ContextMenuStrip1
        Me.UltraGrid_Slip.Dock = System.Windows.Forms.DockStyle.Left
        Me.UltraGrid_Slip.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Slip.Name = "UltraGrid_Slip"
        Me.UltraGrid_Slip.Size = New System.Drawing.Size(645, 289)
        Me.UltraGrid_Slip.TabIndex = 0
        '
        '_tabPipRes_TabPage3
        '
        Me._tabPipRes_TabPage3.Controls.Add(Me.UltraGrid_Properties)
        Me._tabPipRes_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._tabPipRes_TabPage3.Name = "_tabPipRes_TabPage3"
        Me._tabPipRes_TabPage3.Size = New System.Drawing.Size(633, 289)
        Me._tabPipRes_TabPage3.TabIndex = 3
        Me._tabPipRes_TabPage3.Text = "Properties"
        '
        'UltraGrid_Properties
        '
        Me.UltraGrid_Properties.ContextMenuStrip = Me.ContextMenuStrip1
        Me.UltraGrid_Properties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGrid_Properties.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_Properties.Name = "UltraGrid_Properties"
        Me.UltraGrid_Properties.Size = New System.Drawing.Size(633, 289)
        Me.UltraGrid_Properties.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(293, 62)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Profiles are only available when using the Integrate solution method"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Enabled = False
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox1.Location = New System.Drawing.Point(9, 76)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(512, 114)
        Me.RichTextBox1.TabIndex = 3
        Me.RichTextBox1.Text = "Profiles are only available when using the Integrate solution method"
        '
        'PipeRes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Controls.Add(Me.FrmMain)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Name = "PipeRes"
        Me.Size = New System.Drawing.Size(648, 320)
        Me.FrmMain.ResumeLayout(False)
        Me.tabPipRes.ResumeLayout(False)
        Me._tabPipRes_TabPage0.ResumeLayout(False)
        CType(Me.UltraGrid_General, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me._tabPipRes_TabPage1.ResumeLayout(False)
        CType(Me.UltraGrid_Velocity, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabPipRes_TabPage2.ResumeLayout(False)
        CType(Me.UltraGrid_Slip, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabPipRes_TabPage3.ResumeLayout(False)
        CType(Me.UltraGrid_Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGrid_General As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraGrid_Velocity As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraGrid_Slip As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents UltraGrid_Properties As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
