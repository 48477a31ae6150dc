<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PipeRes3
    Inherits DynamicsShared.UserControlBase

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
        Me.components = New System.ComponentModel.Container()
        Me.UltraGrid_General = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TabPage_General = New System.Windows.Forms.TabPage()
        Me.TabPage_Velocity = New System.Windows.Forms.TabPage()
        Me.UltraGrid_Velocity = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.TabPage_Properties = New System.Windows.Forms.TabPage()
        Me.UltraGrid_Properties = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.tmrResult = New System.Windows.Forms.Timer(Me.components)
        CType(Me.UltraGrid_General, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.TabPage_General.SuspendLayout()
        Me.TabPage_Velocity.SuspendLayout()
        CType(Me.UltraGrid_Velocity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Properties.SuspendLayout()
        CType(Me.UltraGrid_Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGrid_General
        '
        Me.UltraGrid_General.ContextMenuStrip = Me.ContextMenuStrip1
        Me.UltraGrid_General.Location = New System.Drawing.Point(3, 3)
        Me.UltraGrid_General.Name = "UltraGrid_General"
        Me.UltraGrid_General.Size = New System.Drawing.Size(650, 314)
        Me.UltraGrid_General.TabIndex = 0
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
        'TabMain
        '
        Me.TabMain.Controls.Add(Me.TabPage_General)
        Me.TabMain.Controls.Add(Me.TabPage_Velocity)
        Me.TabMain.Controls.Add(Me.TabPage_Properties)
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.TabMain.Location = New System.Drawing.Point(0, 0)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(668, 346)
        Me.TabMain.TabIndex = 1
        '
        'TabPage_General
        '
        Me.TabPage_General.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage_General.Controls.Add(Me.UltraGrid_General)
        Me.TabPage_General.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_General.Name = "TabPage_General"
        Me.TabPage_General.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_General.Size = New System.Drawing.Size(660, 320)
        Me.TabPage_General.TabIndex = 0
        Me.TabPage_General.Text = "General"
        '
        'TabPage_Velocity
        '
        Me.TabPage_Velocity.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage_Velocity.Controls.Add(Me.UltraGrid_Velocity)
        Me.TabPage_Velocity.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Velocity.Name = "TabPage_Velocity"
        Me.TabPage_Velocity.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Velocity.Size = New System.Drawing.Size(660, 320)
        Me.TabPage_Velocity.TabIndex = 1
        Me.TabPage_Velocity.Text = "Velocity"
        '
        'UltraGrid_Velocity
        '
        Me.UltraGrid_Velocity.ContextMenuStrip = Me.ContextMenuStrip1
        Me.UltraGrid_Velocity.Location = New System.Drawing.Point(3, 3)
        Me.UltraGrid_Velocity.Name = "UltraGrid_Velocity"
        Me.UltraGrid_Velocity.Size = New System.Drawing.Size(650, 314)
        Me.UltraGrid_Velocity.TabIndex = 1
        '
        'TabPage_Properties
        '
        Me.TabPage_Properties.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage_Properties.Controls.Add(Me.UltraGrid_Properties)
        Me.TabPage_Properties.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Properties.Name = "TabPage_Properties"
        Me.TabPage_Properties.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Properties.Size = New System.Drawing.Size(660, 320)
        Me.TabPage_Properties.TabIndex = 2
        Me.TabPage_Properties.Text = "Properties"
        '
        'UltraGrid_Properties
        '
        Me.UltraGrid_Properties.ContextMenuStrip = Me.ContextMenuStrip1
        Me.UltraGrid_Properties.Location = New System.Drawing.Point(3, 3)
        Me.UltraGrid_Properties.Name = "UltraGrid_Properties"
        Me.UltraGrid_Properties.Size = New System.Drawing.Size(650, 314)
        Me.UltraGrid_Properties.TabIndex = 2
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
        Me.RichTextBox1.Size = New System.Drawing.Size(625, 114)
        Me.RichTextBox1.TabIndex = 3
        Me.RichTextBox1.Text = "Profiles are only available when using the Integrate solution method"
        '
        'tmrResult
        '
        Me.tmrResult.Interval = 5000
        '
        'PipeRes3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabMain)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Name = "PipeRes3"
        Me.Size = New System.Drawing.Size(676, 346)
        CType(Me.UltraGrid_General, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabMain.ResumeLayout(False)
        Me.TabPage_General.ResumeLayout(False)
        Me.TabPage_Velocity.ResumeLayout(False)
        CType(Me.UltraGrid_Velocity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Properties.ResumeLayout(False)
        CType(Me.UltraGrid_Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGrid_General As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_General As System.Windows.Forms.TabPage
    Friend WithEvents TabPage_Velocity As System.Windows.Forms.TabPage
    Friend WithEvents UltraGrid_Velocity As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TabPage_Properties As System.Windows.Forms.TabPage
    Friend WithEvents UltraGrid_Properties As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrResult As System.Windows.Forms.Timer
End Class
