Partial Class Pipeconf
	Inherits DynamicsShared.UserControlBase

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.frmthspec = New System.Windows.Forms.GroupBox
		Me.chkHeatFlux = New System.Windows.Forms.CheckBox
		Me.txttambin = New System.Windows.Forms.TextBox
		Me.txttambout = New System.Windows.Forms.TextBox
		Me.txtqad = New System.Windows.Forms.TextBox
		Me.txtEquipMass = New System.Windows.Forms.TextBox
		Me.txtEquipCp = New System.Windows.Forms.TextBox
		Me.txtQr = New System.Windows.Forms.TextBox
		Me.cboQruom = New System.Windows.Forms.ComboBox
		Me.cboWallHTC = New System.Windows.Forms.ComboBox
		Me.txtWallHTC = New System.Windows.Forms.TextBox
		Me.txtEnvHTC = New System.Windows.Forms.TextBox
		Me.cboEnvHTC = New System.Windows.Forms.ComboBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblhtopt = New System.Windows.Forms.Label
		Me.lblQr = New System.Windows.Forms.Label
		Me.Lbltambin = New System.Windows.Forms.Label
		Me.Lbltambout = New System.Windows.Forms.Label
		Me.Lblqad = New System.Windows.Forms.Label
		Me.LblEquipMass = New System.Windows.Forms.Label
		Me.LblEquipCp = New System.Windows.Forms.Label
		Me.lblWallHTC = New System.Windows.Forms.Label
		Me.lblEnvHTC = New System.Windows.Forms.Label
		Me.cbouhtuom = New System.Windows.Forms.ComboBox
		Me.cbotambinuom = New System.Windows.Forms.ComboBox
		Me.cbotamboutuom = New System.Windows.Forms.ComboBox
		Me.cboqaduom = New System.Windows.Forms.ComboBox
		Me.cbohtopt = New System.Windows.Forms.ComboBox
		Me.ChkAmbQ = New System.Windows.Forms.CheckBox
		Me.cboEquipMassUOM = New System.Windows.Forms.ComboBox
		Me.chkEHT = New System.Windows.Forms.CheckBox
		Me.cboEquipCpUOM = New System.Windows.Forms.ComboBox
		Me.txtuht = New System.Windows.Forms.TextBox
		Me.Lbluht = New System.Windows.Forms.Label
		Me.grdQr = New Infragistics.Win.UltraWinGrid.UltraGrid
		Me.Lblgvalve = New System.Windows.Forms.Label
		Me.Lblbvalve = New System.Windows.Forms.Label
		Me.Lblelbow = New System.Windows.Forms.Label
		Me.Lblstee = New System.Windows.Forms.Label
		Me._sstabconfigure_TabPage3 = New System.Windows.Forms.TabPage
		Me.cmdInitial = New System.Windows.Forms.Button
		Me.FrmMain = New System.Windows.Forms.Panel
		Me.cmdhelp = New System.Windows.Forms.Button
		Me.sstabconfigure = New System.Windows.Forms.TabControl
		Me._sstabconfigure_TabPage0 = New System.Windows.Forms.TabPage
		Me.frmSolutionMethods = New System.Windows.Forms.GroupBox
		Me.Txtnpts = New System.Windows.Forms.TextBox
		Me.cbomomtype = New System.Windows.Forms.ComboBox
		Me.cbomomcalc = New System.Windows.Forms.ComboBox
		Me.cbohldtyp = New System.Windows.Forms.ComboBox
		Me.cbofrictyp = New System.Windows.Forms.ComboBox
		Me.ChkPFReffect = New System.Windows.Forms.CheckBox
		Me.lblfrictyp = New System.Windows.Forms.Label
		Me.Lblnpts = New System.Windows.Forms.Label
		Me.Lblmomtype = New System.Windows.Forms.Label
		Me.Lblmomcalc = New System.Windows.Forms.Label
		Me.Lblhldtyp = New System.Windows.Forms.Label
		Me.Frmparam = New System.Windows.Forms.GroupBox
		Me.cboPipMeth = New System.Windows.Forms.ComboBox
		Me.cboValidPhases = New System.Windows.Forms.ComboBox
		Me.cboComponentList = New System.Windows.Forms.ComboBox
		Me.lblPipMeth = New System.Windows.Forms.Label
		Me.lblValidPhase = New System.Windows.Forms.Label
		Me.lblcomp = New System.Windows.Forms.Label
		Me._sstabconfigure_TabPage1 = New System.Windows.Forms.TabPage
		Me.Frmsettings = New System.Windows.Forms.GroupBox
		Me.cbolengthuom = New System.Windows.Forms.ComboBox
		Me.txtLength = New System.Windows.Forms.TextBox
		Me.cbodiamuom = New System.Windows.Forms.ComboBox
		Me.txtDiam = New System.Windows.Forms.TextBox
		Me.cboangleuom = New System.Windows.Forms.ComboBox
		Me.txtangle = New System.Windows.Forms.TextBox
		Me.cboruffuom = New System.Windows.Forms.ComboBox
		Me.txtruff = New System.Windows.Forms.TextBox
		Me.cbodiamoutuom = New System.Windows.Forms.ComboBox
		Me.txtdiamout = New System.Windows.Forms.TextBox
		Me.chkdiamconst = New System.Windows.Forms.CheckBox
		Me.lbllength = New System.Windows.Forms.Label
		Me.lbldiam = New System.Windows.Forms.Label
		Me.lblangle = New System.Windows.Forms.Label
		Me.lblruff = New System.Windows.Forms.Label
		Me.Lbldiamout = New System.Windows.Forms.Label
		Me._sstabconfigure_TabPage2 = New System.Windows.Forms.TabPage
		Me.frmFitSet = New System.Windows.Forms.GroupBox
		Me.optflange = New System.Windows.Forms.RadioButton
		Me.optscrewed = New System.Windows.Forms.RadioButton
		Me.frmNoFit = New System.Windows.Forms.GroupBox
		Me.cbobtee = New System.Windows.Forms.NumericUpDown
		Me.cbostee = New System.Windows.Forms.NumericUpDown
		Me.cboelbow = New System.Windows.Forms.NumericUpDown
		Me.cbobvalve = New System.Windows.Forms.NumericUpDown
		Me.cbogvalve = New System.Windows.Forms.NumericUpDown
		Me.Lblbtee = New System.Windows.Forms.Label
		Me.frmMisc = New System.Windows.Forms.GroupBox
		Me.txtMisc = New System.Windows.Forms.TextBox
		Me.Lblmisc = New System.Windows.Forms.Label
		Me.chkFitCalc = New System.Windows.Forms.CheckBox
		Me._sstabconfigure_TabPage4 = New System.Windows.Forms.TabPage
		Me.frmviscv = New System.Windows.Forms.GroupBox
		Me.cboVapViscUOM = New System.Windows.Forms.ComboBox
		Me.chkVapVisc = New System.Windows.Forms.CheckBox
		Me.txtVapVisc = New System.Windows.Forms.TextBox
		Me.LblVapVisc = New System.Windows.Forms.Label
		Me.frmviscosity = New System.Windows.Forms.GroupBox
		Me.txtVisA = New System.Windows.Forms.TextBox
		Me.chkLiqVisc = New System.Windows.Forms.CheckBox
		Me.txtVisB = New System.Windows.Forms.TextBox
		Me.LblA = New System.Windows.Forms.Label
		Me.LblB = New System.Windows.Forms.Label
		Me.lblrunstat = New System.Windows.Forms.Label
		Me.frmthspec.SuspendLayout()
		CType(Me.grdQr, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._sstabconfigure_TabPage3.SuspendLayout()
		Me.FrmMain.SuspendLayout()
		Me.sstabconfigure.SuspendLayout()
		Me._sstabconfigure_TabPage0.SuspendLayout()
		Me.frmSolutionMethods.SuspendLayout()
		Me.Frmparam.SuspendLayout()
		Me._sstabconfigure_TabPage1.SuspendLayout()
		Me.Frmsettings.SuspendLayout()
		Me._sstabconfigure_TabPage2.SuspendLayout()
		Me.frmFitSet.SuspendLayout()
		Me.frmNoFit.SuspendLayout()
		CType(Me.cbobtee, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cbostee, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboelbow, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cbobvalve, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cbogvalve, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frmMisc.SuspendLayout()
		Me._sstabconfigure_TabPage4.SuspendLayout()
		Me.frmviscv.SuspendLayout()
		Me.frmviscosity.SuspendLayout()
		Me.SuspendLayout()
		'
		'frmthspec
		'
		Me.frmthspec.BackColor = System.Drawing.SystemColors.Control
		Me.frmthspec.Controls.Add(Me.chkHeatFlux)
		Me.frmthspec.Controls.Add(Me.txttambin)
		Me.frmthspec.Controls.Add(Me.txttambout)
		Me.frmthspec.Controls.Add(Me.txtqad)
		Me.frmthspec.Controls.Add(Me.txtEquipMass)
		Me.frmthspec.Controls.Add(Me.txtEquipCp)
		Me.frmthspec.Controls.Add(Me.txtQr)
		Me.frmthspec.Controls.Add(Me.cboQruom)
		Me.frmthspec.Controls.Add(Me.cboWallHTC)
		Me.frmthspec.Controls.Add(Me.txtWallHTC)
		Me.frmthspec.Controls.Add(Me.txtEnvHTC)
		Me.frmthspec.Controls.Add(Me.cboEnvHTC)
		Me.frmthspec.Controls.Add(Me.Label1)
		Me.frmthspec.Controls.Add(Me.lblhtopt)
		Me.frmthspec.Controls.Add(Me.lblQr)
		Me.frmthspec.Controls.Add(Me.Lbltambin)
		Me.frmthspec.Controls.Add(Me.Lbltambout)
		Me.frmthspec.Controls.Add(Me.Lblqad)
		Me.frmthspec.Controls.Add(Me.LblEquipMass)
		Me.frmthspec.Controls.Add(Me.LblEquipCp)
		Me.frmthspec.Controls.Add(Me.lblWallHTC)
		Me.frmthspec.Controls.Add(Me.lblEnvHTC)
		Me.frmthspec.Controls.Add(Me.cbouhtuom)
		Me.frmthspec.Controls.Add(Me.cbotambinuom)
		Me.frmthspec.Controls.Add(Me.cbotamboutuom)
		Me.frmthspec.Controls.Add(Me.cboqaduom)
		Me.frmthspec.Controls.Add(Me.cbohtopt)
		Me.frmthspec.Controls.Add(Me.ChkAmbQ)
		Me.frmthspec.Controls.Add(Me.cboEquipMassUOM)
		Me.frmthspec.Controls.Add(Me.chkEHT)
		Me.frmthspec.Controls.Add(Me.cboEquipCpUOM)
		Me.frmthspec.Controls.Add(Me.txtuht)
		Me.frmthspec.Controls.Add(Me.Lbluht)
		Me.frmthspec.Controls.Add(Me.grdQr)
		Me.frmthspec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmthspec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmthspec.Location = New System.Drawing.Point(5, 9)
		Me.frmthspec.Name = "frmthspec"
		Me.frmthspec.Padding = New System.Windows.Forms.Padding(0)
		Me.frmthspec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmthspec.Size = New System.Drawing.Size(327, 321)
		Me.frmthspec.TabIndex = 4
		Me.frmthspec.TabStop = False
		Me.frmthspec.Text = "Heat Transfer Specification"
		'
		'chkHeatFlux
		'
		Me.chkHeatFlux.BackColor = System.Drawing.SystemColors.Control
		Me.chkHeatFlux.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkHeatFlux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkHeatFlux.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkHeatFlux.Location = New System.Drawing.Point(12, 176)
		Me.chkHeatFlux.Name = "chkHeatFlux"
		Me.chkHeatFlux.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkHeatFlux.Size = New System.Drawing.Size(105, 21)
		Me.chkHeatFlux.TabIndex = 27
		Me.chkHeatFlux.Text = "Include heat flux"
		Me.chkHeatFlux.UseVisualStyleBackColor = False
		'
		'txttambin
		'
		Me.txttambin.AcceptsReturn = True
		Me.txttambin.BackColor = System.Drawing.SystemColors.Window
		Me.txttambin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txttambin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txttambin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txttambin.Location = New System.Drawing.Point(164, 120)
		Me.txttambin.MaxLength = 0
		Me.txttambin.Name = "txttambin"
		Me.txttambin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txttambin.Size = New System.Drawing.Size(73, 20)
		Me.txttambin.TabIndex = 24
		'
		'txttambout
		'
		Me.txttambout.AcceptsReturn = True
		Me.txttambout.BackColor = System.Drawing.SystemColors.Window
		Me.txttambout.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txttambout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txttambout.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txttambout.Location = New System.Drawing.Point(164, 144)
		Me.txttambout.MaxLength = 0
		Me.txttambout.Name = "txttambout"
		Me.txttambout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txttambout.Size = New System.Drawing.Size(73, 20)
		Me.txttambout.TabIndex = 23
		'
		'txtqad
		'
		Me.txtqad.AcceptsReturn = True
		Me.txtqad.BackColor = System.Drawing.SystemColors.Window
		Me.txtqad.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtqad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtqad.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtqad.Location = New System.Drawing.Point(164, 200)
		Me.txtqad.MaxLength = 0
		Me.txtqad.Name = "txtqad"
		Me.txtqad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtqad.Size = New System.Drawing.Size(73, 20)
		Me.txtqad.TabIndex = 22
		'
		'txtEquipMass
		'
		Me.txtEquipMass.AcceptsReturn = True
		Me.txtEquipMass.BackColor = System.Drawing.SystemColors.Window
		Me.txtEquipMass.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEquipMass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEquipMass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEquipMass.Location = New System.Drawing.Point(164, 256)
		Me.txtEquipMass.MaxLength = 0
		Me.txtEquipMass.Name = "txtEquipMass"
		Me.txtEquipMass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEquipMass.Size = New System.Drawing.Size(73, 20)
		Me.txtEquipMass.TabIndex = 14
		'
		'txtEquipCp
		'
		Me.txtEquipCp.AcceptsReturn = True
		Me.txtEquipCp.BackColor = System.Drawing.SystemColors.Window
		Me.txtEquipCp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEquipCp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEquipCp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEquipCp.Location = New System.Drawing.Point(164, 280)
		Me.txtEquipCp.MaxLength = 0
		Me.txtEquipCp.Name = "txtEquipCp"
		Me.txtEquipCp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEquipCp.Size = New System.Drawing.Size(73, 20)
		Me.txtEquipCp.TabIndex = 11
		'
		'txtQr
		'
		Me.txtQr.AcceptsReturn = True
		Me.txtQr.BackColor = System.Drawing.SystemColors.Window
		Me.txtQr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtQr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtQr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtQr.Location = New System.Drawing.Point(163, 48)
		Me.txtQr.MaxLength = 0
		Me.txtQr.Name = "txtQr"
		Me.txtQr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtQr.Size = New System.Drawing.Size(74, 20)
		Me.txtQr.TabIndex = 10
		'
		'cboQruom
		'
		Me.cboQruom.BackColor = System.Drawing.SystemColors.Window
		Me.cboQruom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboQruom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboQruom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboQruom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboQruom.Location = New System.Drawing.Point(240, 50)
		Me.cboQruom.Name = "cboQruom"
		Me.cboQruom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboQruom.Size = New System.Drawing.Size(81, 21)
		Me.cboQruom.TabIndex = 9
		'
		'cboWallHTC
		'
		Me.cboWallHTC.BackColor = System.Drawing.SystemColors.Window
		Me.cboWallHTC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboWallHTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboWallHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboWallHTC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboWallHTC.Location = New System.Drawing.Point(240, 96)
		Me.cboWallHTC.Name = "cboWallHTC"
		Me.cboWallHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboWallHTC.Size = New System.Drawing.Size(77, 21)
		Me.cboWallHTC.TabIndex = 8
		'
		'txtWallHTC
		'
		Me.txtWallHTC.AcceptsReturn = True
		Me.txtWallHTC.BackColor = System.Drawing.SystemColors.Window
		Me.txtWallHTC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWallHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWallHTC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWallHTC.Location = New System.Drawing.Point(164, 96)
		Me.txtWallHTC.MaxLength = 0
		Me.txtWallHTC.Name = "txtWallHTC"
		Me.txtWallHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWallHTC.Size = New System.Drawing.Size(73, 20)
		Me.txtWallHTC.TabIndex = 7
		'
		'txtEnvHTC
		'
		Me.txtEnvHTC.AcceptsReturn = True
		Me.txtEnvHTC.BackColor = System.Drawing.SystemColors.Window
		Me.txtEnvHTC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEnvHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEnvHTC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEnvHTC.Location = New System.Drawing.Point(164, 73)
		Me.txtEnvHTC.MaxLength = 0
		Me.txtEnvHTC.Name = "txtEnvHTC"
		Me.txtEnvHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEnvHTC.Size = New System.Drawing.Size(73, 20)
		Me.txtEnvHTC.TabIndex = 6
		'
		'cboEnvHTC
		'
		Me.cboEnvHTC.BackColor = System.Drawing.SystemColors.Window
		Me.cboEnvHTC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboEnvHTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEnvHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboEnvHTC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboEnvHTC.Location = New System.Drawing.Point(240, 72)
		Me.cboEnvHTC.Name = "cboEnvHTC"
		Me.cboEnvHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboEnvHTC.Size = New System.Drawing.Size(77, 21)
		Me.cboEnvHTC.TabIndex = 5
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(328, 244)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(1, 1)
		Me.Label1.TabIndex = 39
		Me.Label1.Text = "Label1"
		'
		'lblhtopt
		'
		Me.lblhtopt.BackColor = System.Drawing.SystemColors.Control
		Me.lblhtopt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblhtopt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblhtopt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblhtopt.Location = New System.Drawing.Point(12, 24)
		Me.lblhtopt.Name = "lblhtopt"
		Me.lblhtopt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblhtopt.Size = New System.Drawing.Size(145, 17)
		Me.lblhtopt.TabIndex = 38
		Me.lblhtopt.Text = "Thermal specification type:"
		'
		'lblQr
		'
		Me.lblQr.BackColor = System.Drawing.SystemColors.Control
		Me.lblQr.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblQr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblQr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblQr.Location = New System.Drawing.Point(12, 50)
		Me.lblQr.Name = "lblQr"
		Me.lblQr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblQr.Size = New System.Drawing.Size(103, 17)
		Me.lblQr.TabIndex = 37
		Me.lblQr.Text = "Required duty:"
		'
		'Lbltambin
		'
		Me.Lbltambin.BackColor = System.Drawing.SystemColors.Control
		Me.Lbltambin.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbltambin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbltambin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbltambin.Location = New System.Drawing.Point(12, 124)
		Me.Lbltambin.Name = "Lbltambin"
		Me.Lbltambin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbltambin.Size = New System.Drawing.Size(192, 17)
		Me.Lbltambin.TabIndex = 35
		Me.Lbltambin.Text = "Inlet ambient temperature:"
		'
		'Lbltambout
		'
		Me.Lbltambout.BackColor = System.Drawing.SystemColors.Control
		Me.Lbltambout.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbltambout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbltambout.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbltambout.Location = New System.Drawing.Point(12, 148)
		Me.Lbltambout.Name = "Lbltambout"
		Me.Lbltambout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbltambout.Size = New System.Drawing.Size(146, 17)
		Me.Lbltambout.TabIndex = 34
		Me.Lbltambout.Text = "Outlet ambient temperature:"
		'
		'Lblqad
		'
		Me.Lblqad.BackColor = System.Drawing.SystemColors.Control
		Me.Lblqad.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblqad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblqad.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblqad.Location = New System.Drawing.Point(12, 204)
		Me.Lblqad.Name = "Lblqad"
		Me.Lblqad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblqad.Size = New System.Drawing.Size(77, 17)
		Me.Lblqad.TabIndex = 33
		Me.Lblqad.Text = "Heat flux:"
		'
		'LblEquipMass
		'
		Me.LblEquipMass.BackColor = System.Drawing.SystemColors.Control
		Me.LblEquipMass.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquipMass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblEquipMass.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblEquipMass.Location = New System.Drawing.Point(12, 260)
		Me.LblEquipMass.Name = "LblEquipMass"
		Me.LblEquipMass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquipMass.Size = New System.Drawing.Size(109, 17)
		Me.LblEquipMass.TabIndex = 32
		Me.LblEquipMass.Text = "Pipe wall mass:"
		'
		'LblEquipCp
		'
		Me.LblEquipCp.BackColor = System.Drawing.SystemColors.Control
		Me.LblEquipCp.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquipCp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblEquipCp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblEquipCp.Location = New System.Drawing.Point(12, 284)
		Me.LblEquipCp.Name = "LblEquipCp"
		Me.LblEquipCp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquipCp.Size = New System.Drawing.Size(145, 17)
		Me.LblEquipCp.TabIndex = 31
		Me.LblEquipCp.Text = "Pipe wall heat capacity:"
		'
		'lblWallHTC
		'
		Me.lblWallHTC.BackColor = System.Drawing.SystemColors.Control
		Me.lblWallHTC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWallHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWallHTC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWallHTC.Location = New System.Drawing.Point(12, 100)
		Me.lblWallHTC.Name = "lblWallHTC"
		Me.lblWallHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWallHTC.Size = New System.Drawing.Size(153, 17)
		Me.lblWallHTC.TabIndex = 30
		Me.lblWallHTC.Text = "Wall heat transfer coeff:"
		'
		'lblEnvHTC
		'
		Me.lblEnvHTC.BackColor = System.Drawing.SystemColors.Control
		Me.lblEnvHTC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEnvHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEnvHTC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEnvHTC.Location = New System.Drawing.Point(12, 76)
		Me.lblEnvHTC.Name = "lblEnvHTC"
		Me.lblEnvHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEnvHTC.Size = New System.Drawing.Size(153, 17)
		Me.lblEnvHTC.TabIndex = 29
		Me.lblEnvHTC.Text = "Env. heat transfer coeff:"
		'
		'cbouhtuom
		'
		Me.cbouhtuom.BackColor = System.Drawing.SystemColors.Window
		Me.cbouhtuom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbouhtuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbouhtuom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbouhtuom.Location = New System.Drawing.Point(240, 72)
		Me.cbouhtuom.Name = "cbouhtuom"
		Me.cbouhtuom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbouhtuom.Size = New System.Drawing.Size(77, 21)
		Me.cbouhtuom.TabIndex = 21
		'
		'cbotambinuom
		'
		Me.cbotambinuom.BackColor = System.Drawing.SystemColors.Window
		Me.cbotambinuom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbotambinuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbotambinuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbotambinuom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbotambinuom.Location = New System.Drawing.Point(240, 120)
		Me.cbotambinuom.Name = "cbotambinuom"
		Me.cbotambinuom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbotambinuom.Size = New System.Drawing.Size(77, 21)
		Me.cbotambinuom.TabIndex = 20
		'
		'cbotamboutuom
		'
		Me.cbotamboutuom.BackColor = System.Drawing.SystemColors.Window
		Me.cbotamboutuom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbotamboutuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbotamboutuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbotamboutuom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbotamboutuom.Location = New System.Drawing.Point(240, 144)
		Me.cbotamboutuom.Name = "cbotamboutuom"
		Me.cbotamboutuom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbotamboutuom.Size = New System.Drawing.Size(77, 21)
		Me.cbotamboutuom.TabIndex = 19
		'
		'cboqaduom
		'
		Me.cboqaduom.BackColor = System.Drawing.SystemColors.Window
		Me.cboqaduom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboqaduom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboqaduom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboqaduom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboqaduom.Location = New System.Drawing.Point(240, 200)
		Me.cboqaduom.Name = "cboqaduom"
		Me.cboqaduom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboqaduom.Size = New System.Drawing.Size(77, 21)
		Me.cboqaduom.TabIndex = 18
		'
		'cbohtopt
		'
		Me.cbohtopt.BackColor = System.Drawing.SystemColors.Window
		Me.cbohtopt.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbohtopt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbohtopt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbohtopt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbohtopt.Location = New System.Drawing.Point(163, 22)
		Me.cbohtopt.Name = "cbohtopt"
		Me.cbohtopt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbohtopt.Size = New System.Drawing.Size(153, 21)
		Me.cbohtopt.TabIndex = 17
		'
		'ChkAmbQ
		'
		Me.ChkAmbQ.BackColor = System.Drawing.SystemColors.Control
		Me.ChkAmbQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkAmbQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkAmbQ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkAmbQ.Location = New System.Drawing.Point(10, 45)
		Me.ChkAmbQ.Name = "ChkAmbQ"
		Me.ChkAmbQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkAmbQ.Size = New System.Drawing.Size(195, 22)
		Me.ChkAmbQ.TabIndex = 16
		Me.ChkAmbQ.Text = "Include heat transfer to ambient"
		Me.ChkAmbQ.UseVisualStyleBackColor = False
		'
		'cboEquipMassUOM
		'
		Me.cboEquipMassUOM.BackColor = System.Drawing.SystemColors.Window
		Me.cboEquipMassUOM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboEquipMassUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEquipMassUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboEquipMassUOM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboEquipMassUOM.Location = New System.Drawing.Point(240, 256)
		Me.cboEquipMassUOM.Name = "cboEquipMassUOM"
		Me.cboEquipMassUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboEquipMassUOM.Size = New System.Drawing.Size(77, 21)
		Me.cboEquipMassUOM.TabIndex = 15
		'
		'chkEHT
		'
		Me.chkEHT.BackColor = System.Drawing.SystemColors.Control
		Me.chkEHT.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEHT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEHT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEHT.Location = New System.Drawing.Point(14, 232)
		Me.chkEHT.Name = "chkEHT"
		Me.chkEHT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEHT.Size = New System.Drawing.Size(193, 21)
		Me.chkEHT.TabIndex = 13
		Me.chkEHT.Text = "Include pipe wall heat capacity"
		Me.chkEHT.UseVisualStyleBackColor = False
		'
		'cboEquipCpUOM
		'
		Me.cboEquipCpUOM.BackColor = System.Drawing.SystemColors.Window
		Me.cboEquipCpUOM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboEquipCpUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEquipCpUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboEquipCpUOM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboEquipCpUOM.Location = New System.Drawing.Point(240, 280)
		Me.cboEquipCpUOM.Name = "cboEquipCpUOM"
		Me.cboEquipCpUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboEquipCpUOM.Size = New System.Drawing.Size(77, 21)
		Me.cboEquipCpUOM.TabIndex = 12
		'
		'txtuht
		'
		Me.txtuht.AcceptsReturn = True
		Me.txtuht.BackColor = System.Drawing.SystemColors.Window
		Me.txtuht.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtuht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtuht.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtuht.Location = New System.Drawing.Point(164, 72)
		Me.txtuht.MaxLength = 0
		Me.txtuht.Name = "txtuht"
		Me.txtuht.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtuht.Size = New System.Drawing.Size(73, 20)
		Me.txtuht.TabIndex = 25
		'
		'Lbluht
		'
		Me.Lbluht.BackColor = System.Drawing.SystemColors.Control
		Me.Lbluht.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbluht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbluht.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbluht.Location = New System.Drawing.Point(12, 76)
		Me.Lbluht.Name = "Lbluht"
		Me.Lbluht.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbluht.Size = New System.Drawing.Size(153, 17)
		Me.Lbluht.TabIndex = 36
		Me.Lbluht.Text = "Overall heat transfer coeff:"
		'
		'grdQr
		'
		Me.grdQr.Location = New System.Drawing.Point(127, 73)
		Me.grdQr.Name = "grdQr"
		Me.grdQr.Size = New System.Drawing.Size(189, 245)
		Me.grdQr.TabIndex = 40
		Me.grdQr.Visible = False
		'
		'Lblgvalve
		'
		Me.Lblgvalve.BackColor = System.Drawing.SystemColors.Control
		Me.Lblgvalve.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblgvalve.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblgvalve.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblgvalve.Location = New System.Drawing.Point(16, 24)
		Me.Lblgvalve.Name = "Lblgvalve"
		Me.Lblgvalve.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblgvalve.Size = New System.Drawing.Size(137, 25)
		Me.Lblgvalve.TabIndex = 88
		Me.Lblgvalve.Text = "Number of gate valves:"
		'
		'Lblbvalve
		'
		Me.Lblbvalve.BackColor = System.Drawing.SystemColors.Control
		Me.Lblbvalve.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblbvalve.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblbvalve.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblbvalve.Location = New System.Drawing.Point(16, 50)
		Me.Lblbvalve.Name = "Lblbvalve"
		Me.Lblbvalve.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblbvalve.Size = New System.Drawing.Size(145, 25)
		Me.Lblbvalve.TabIndex = 87
		Me.Lblbvalve.Text = "Number of butterfly valves:"
		'
		'Lblelbow
		'
		Me.Lblelbow.BackColor = System.Drawing.SystemColors.Control
		Me.Lblelbow.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblelbow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblelbow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblelbow.Location = New System.Drawing.Point(16, 76)
		Me.Lblelbow.Name = "Lblelbow"
		Me.Lblelbow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblelbow.Size = New System.Drawing.Size(131, 25)
		Me.Lblelbow.TabIndex = 86
		Me.Lblelbow.Text = "Large 90 degree elbows:"
		'
		'Lblstee
		'
		Me.Lblstee.BackColor = System.Drawing.SystemColors.Control
		Me.Lblstee.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblstee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblstee.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblstee.Location = New System.Drawing.Point(16, 102)
		Me.Lblstee.Name = "Lblstee"
		Me.Lblstee.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblstee.Size = New System.Drawing.Size(145, 25)
		Me.Lblstee.TabIndex = 85
		Me.Lblstee.Text = "Number of straight tees:"
		'
		'_sstabconfigure_TabPage3
		'
		Me._sstabconfigure_TabPage3.Controls.Add(Me.frmthspec)
		Me._sstabconfigure_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._sstabconfigure_TabPage3.Name = "_sstabconfigure_TabPage3"
		Me._sstabconfigure_TabPage3.Size = New System.Drawing.Size(345, 343)
		Me._sstabconfigure_TabPage3.TabIndex = 3
		Me._sstabconfigure_TabPage3.Text = "Heat Transfer"
		'
		'cmdInitial
		'
		Me.cmdInitial.BackColor = System.Drawing.SystemColors.Control
		Me.cmdInitial.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdInitial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdInitial.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdInitial.Location = New System.Drawing.Point(219, 376)
		Me.cmdInitial.Name = "cmdInitial"
		Me.cmdInitial.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdInitial.Size = New System.Drawing.Size(65, 23)
		Me.cmdInitial.TabIndex = 2
		Me.cmdInitial.Text = "Initialize"
		Me.cmdInitial.UseVisualStyleBackColor = False
		'
		'FrmMain
		'
		Me.FrmMain.BackColor = System.Drawing.SystemColors.Control
		Me.FrmMain.Controls.Add(Me.cmdInitial)
		Me.FrmMain.Controls.Add(Me.cmdhelp)
		Me.FrmMain.Controls.Add(Me.sstabconfigure)
		Me.FrmMain.Controls.Add(Me.lblrunstat)
		Me.FrmMain.Cursor = System.Windows.Forms.Cursors.Default
		Me.FrmMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FrmMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrmMain.Location = New System.Drawing.Point(0, 3)
		Me.FrmMain.Name = "FrmMain"
		Me.FrmMain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrmMain.Size = New System.Drawing.Size(368, 449)
		Me.FrmMain.TabIndex = 1
		Me.FrmMain.Text = "Pipe Configuration"
		'
		'cmdhelp
		'
		Me.cmdhelp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdhelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdhelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdhelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdhelp.Location = New System.Drawing.Point(289, 376)
		Me.cmdhelp.Name = "cmdhelp"
		Me.cmdhelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdhelp.Size = New System.Drawing.Size(65, 23)
		Me.cmdhelp.TabIndex = 1
		Me.cmdhelp.Text = "Help"
		Me.cmdhelp.UseVisualStyleBackColor = False
		'
		'sstabconfigure
		'
		Me.sstabconfigure.Controls.Add(Me._sstabconfigure_TabPage0)
		Me.sstabconfigure.Controls.Add(Me._sstabconfigure_TabPage1)
		Me.sstabconfigure.Controls.Add(Me._sstabconfigure_TabPage2)
		Me.sstabconfigure.Controls.Add(Me._sstabconfigure_TabPage3)
		Me.sstabconfigure.Controls.Add(Me._sstabconfigure_TabPage4)
		Me.sstabconfigure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.sstabconfigure.ItemSize = New System.Drawing.Size(42, 18)
		Me.sstabconfigure.Location = New System.Drawing.Point(4, 4)
		Me.sstabconfigure.Name = "sstabconfigure"
		Me.sstabconfigure.SelectedIndex = 0
		Me.sstabconfigure.Size = New System.Drawing.Size(353, 369)
		Me.sstabconfigure.TabIndex = 3
		'
		'_sstabconfigure_TabPage0
		'
		Me._sstabconfigure_TabPage0.Controls.Add(Me.frmSolutionMethods)
		Me._sstabconfigure_TabPage0.Controls.Add(Me.Frmparam)
		Me._sstabconfigure_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._sstabconfigure_TabPage0.Name = "_sstabconfigure_TabPage0"
		Me._sstabconfigure_TabPage0.Size = New System.Drawing.Size(345, 343)
		Me._sstabconfigure_TabPage0.TabIndex = 0
		Me._sstabconfigure_TabPage0.Text = "Options"
		'
		'frmSolutionMethods
		'
		Me.frmSolutionMethods.BackColor = System.Drawing.SystemColors.Control
		Me.frmSolutionMethods.Controls.Add(Me.Txtnpts)
		Me.frmSolutionMethods.Controls.Add(Me.cbomomtype)
		Me.frmSolutionMethods.Controls.Add(Me.cbomomcalc)
		Me.frmSolutionMethods.Controls.Add(Me.cbohldtyp)
		Me.frmSolutionMethods.Controls.Add(Me.cbofrictyp)
		Me.frmSolutionMethods.Controls.Add(Me.ChkPFReffect)
		Me.frmSolutionMethods.Controls.Add(Me.lblfrictyp)
		Me.frmSolutionMethods.Controls.Add(Me.Lblnpts)
		Me.frmSolutionMethods.Controls.Add(Me.Lblmomtype)
		Me.frmSolutionMethods.Controls.Add(Me.Lblmomcalc)
		Me.frmSolutionMethods.Controls.Add(Me.Lblhldtyp)
		Me.frmSolutionMethods.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmSolutionMethods.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmSolutionMethods.Location = New System.Drawing.Point(8, 145)
		Me.frmSolutionMethods.Name = "frmSolutionMethods"
		Me.frmSolutionMethods.Padding = New System.Windows.Forms.Padding(0)
		Me.frmSolutionMethods.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmSolutionMethods.Size = New System.Drawing.Size(327, 179)
		Me.frmSolutionMethods.TabIndex = 40
		Me.frmSolutionMethods.TabStop = False
		Me.frmSolutionMethods.Text = "Solution Method Options"
		'
		'Txtnpts
		'
		Me.Txtnpts.AcceptsReturn = True
		Me.Txtnpts.BackColor = System.Drawing.SystemColors.Window
		Me.Txtnpts.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Txtnpts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Txtnpts.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Txtnpts.Location = New System.Drawing.Point(180, 24)
		Me.Txtnpts.MaxLength = 0
		Me.Txtnpts.Name = "Txtnpts"
		Me.Txtnpts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Txtnpts.Size = New System.Drawing.Size(119, 20)
		Me.Txtnpts.TabIndex = 46
		'
		'cbomomtype
		'
		Me.cbomomtype.BackColor = System.Drawing.SystemColors.Window
		Me.cbomomtype.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbomomtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbomomtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbomomtype.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbomomtype.Location = New System.Drawing.Point(180, 48)
		Me.cbomomtype.Name = "cbomomtype"
		Me.cbomomtype.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbomomtype.Size = New System.Drawing.Size(119, 21)
		Me.cbomomtype.TabIndex = 45
		'
		'cbomomcalc
		'
		Me.cbomomcalc.BackColor = System.Drawing.SystemColors.Window
		Me.cbomomcalc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbomomcalc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbomomcalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbomomcalc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbomomcalc.Location = New System.Drawing.Point(180, 72)
		Me.cbomomcalc.Name = "cbomomcalc"
		Me.cbomomcalc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbomomcalc.Size = New System.Drawing.Size(119, 21)
		Me.cbomomcalc.TabIndex = 44
		'
		'cbohldtyp
		'
		Me.cbohldtyp.BackColor = System.Drawing.SystemColors.Window
		Me.cbohldtyp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbohldtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbohldtyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbohldtyp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbohldtyp.Location = New System.Drawing.Point(180, 96)
		Me.cbohldtyp.Name = "cbohldtyp"
		Me.cbohldtyp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbohldtyp.Size = New System.Drawing.Size(119, 21)
		Me.cbohldtyp.TabIndex = 43
		'
		'cbofrictyp
		'
		Me.cbofrictyp.BackColor = System.Drawing.SystemColors.Window
		Me.cbofrictyp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbofrictyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbofrictyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbofrictyp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbofrictyp.Location = New System.Drawing.Point(180, 120)
		Me.cbofrictyp.Name = "cbofrictyp"
		Me.cbofrictyp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbofrictyp.Size = New System.Drawing.Size(119, 21)
		Me.cbofrictyp.TabIndex = 42
		'
		'ChkPFReffect
		'
		Me.ChkPFReffect.BackColor = System.Drawing.SystemColors.Control
		Me.ChkPFReffect.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkPFReffect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ChkPFReffect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkPFReffect.Location = New System.Drawing.Point(16, 148)
		Me.ChkPFReffect.Name = "ChkPFReffect"
		Me.ChkPFReffect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkPFReffect.Size = New System.Drawing.Size(134, 17)
		Me.ChkPFReffect.TabIndex = 41
		Me.ChkPFReffect.Text = "Model pipe time delay"
		Me.ChkPFReffect.UseVisualStyleBackColor = False
		'
		'lblfrictyp
		'
		Me.lblfrictyp.BackColor = System.Drawing.SystemColors.Control
		Me.lblfrictyp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblfrictyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblfrictyp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblfrictyp.Location = New System.Drawing.Point(16, 124)
		Me.lblfrictyp.Name = "lblfrictyp"
		Me.lblfrictyp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblfrictyp.Size = New System.Drawing.Size(133, 17)
		Me.lblfrictyp.TabIndex = 51
		Me.lblfrictyp.Text = "Friction correlation:"
		'
		'Lblnpts
		'
		Me.Lblnpts.BackColor = System.Drawing.SystemColors.Control
		Me.Lblnpts.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblnpts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblnpts.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblnpts.Location = New System.Drawing.Point(16, 28)
		Me.Lblnpts.Name = "Lblnpts"
		Me.Lblnpts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblnpts.Size = New System.Drawing.Size(121, 21)
		Me.Lblnpts.TabIndex = 50
		Me.Lblnpts.Text = "Number of segments:"
		'
		'Lblmomtype
		'
		Me.Lblmomtype.BackColor = System.Drawing.SystemColors.Control
		Me.Lblmomtype.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblmomtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblmomtype.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblmomtype.Location = New System.Drawing.Point(16, 52)
		Me.Lblmomtype.Name = "Lblmomtype"
		Me.Lblmomtype.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblmomtype.Size = New System.Drawing.Size(133, 17)
		Me.Lblmomtype.TabIndex = 49
		Me.Lblmomtype.Text = "Momentum balance:"
		'
		'Lblmomcalc
		'
		Me.Lblmomcalc.BackColor = System.Drawing.SystemColors.Control
		Me.Lblmomcalc.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblmomcalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblmomcalc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblmomcalc.Location = New System.Drawing.Point(16, 76)
		Me.Lblmomcalc.Name = "Lblmomcalc"
		Me.Lblmomcalc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblmomcalc.Size = New System.Drawing.Size(158, 24)
		Me.Lblmomcalc.TabIndex = 48
		Me.Lblmomcalc.Text = "Momentum calculation method:"
		'
		'Lblhldtyp
		'
		Me.Lblhldtyp.BackColor = System.Drawing.SystemColors.Control
		Me.Lblhldtyp.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblhldtyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblhldtyp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblhldtyp.Location = New System.Drawing.Point(16, 100)
		Me.Lblhldtyp.Name = "Lblhldtyp"
		Me.Lblhldtyp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblhldtyp.Size = New System.Drawing.Size(145, 17)
		Me.Lblhldtyp.TabIndex = 47
		Me.Lblhldtyp.Text = "Holdup correlation:"
		'
		'Frmparam
		'
		Me.Frmparam.BackColor = System.Drawing.SystemColors.Control
		Me.Frmparam.Controls.Add(Me.cboPipMeth)
		Me.Frmparam.Controls.Add(Me.cboValidPhases)
		Me.Frmparam.Controls.Add(Me.cboComponentList)
		Me.Frmparam.Controls.Add(Me.lblPipMeth)
		Me.Frmparam.Controls.Add(Me.lblValidPhase)
		Me.Frmparam.Controls.Add(Me.lblcomp)
		Me.Frmparam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frmparam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmparam.Location = New System.Drawing.Point(8, 23)
		Me.Frmparam.Name = "Frmparam"
		Me.Frmparam.Padding = New System.Windows.Forms.Padding(0)
		Me.Frmparam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frmparam.Size = New System.Drawing.Size(327, 109)
		Me.Frmparam.TabIndex = 102
		Me.Frmparam.TabStop = False
		Me.Frmparam.Text = "Model Parameters"
		'
		'cboPipMeth
		'
		Me.cboPipMeth.BackColor = System.Drawing.SystemColors.Window
		Me.cboPipMeth.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPipMeth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPipMeth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPipMeth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPipMeth.Location = New System.Drawing.Point(181, 72)
		Me.cboPipMeth.Name = "cboPipMeth"
		Me.cboPipMeth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPipMeth.Size = New System.Drawing.Size(119, 21)
		Me.cboPipMeth.TabIndex = 105
		'
		'cboValidPhases
		'
		Me.cboValidPhases.BackColor = System.Drawing.SystemColors.Window
		Me.cboValidPhases.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboValidPhases.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboValidPhases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboValidPhases.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboValidPhases.Location = New System.Drawing.Point(181, 48)
		Me.cboValidPhases.Name = "cboValidPhases"
		Me.cboValidPhases.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboValidPhases.Size = New System.Drawing.Size(119, 21)
		Me.cboValidPhases.TabIndex = 104
		'
		'cboComponentList
		'
		Me.cboComponentList.BackColor = System.Drawing.SystemColors.Window
		Me.cboComponentList.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboComponentList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboComponentList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboComponentList.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboComponentList.Location = New System.Drawing.Point(180, 24)
		Me.cboComponentList.Name = "cboComponentList"
		Me.cboComponentList.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboComponentList.Size = New System.Drawing.Size(119, 21)
		Me.cboComponentList.TabIndex = 103
		'
		'lblPipMeth
		'
		Me.lblPipMeth.BackColor = System.Drawing.SystemColors.Control
		Me.lblPipMeth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPipMeth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPipMeth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPipMeth.Location = New System.Drawing.Point(16, 72)
		Me.lblPipMeth.Name = "lblPipMeth"
		Me.lblPipMeth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPipMeth.Size = New System.Drawing.Size(133, 17)
		Me.lblPipMeth.TabIndex = 108
		Me.lblPipMeth.Text = "Solution method:"
		'
		'lblValidPhase
		'
		Me.lblValidPhase.BackColor = System.Drawing.SystemColors.Control
		Me.lblValidPhase.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblValidPhase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblValidPhase.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblValidPhase.Location = New System.Drawing.Point(16, 48)
		Me.lblValidPhase.Name = "lblValidPhase"
		Me.lblValidPhase.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblValidPhase.Size = New System.Drawing.Size(121, 17)
		Me.lblValidPhase.TabIndex = 107
		Me.lblValidPhase.Text = "Valid phases:"
		'
		'lblcomp
		'
		Me.lblcomp.BackColor = System.Drawing.SystemColors.Control
		Me.lblcomp.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblcomp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblcomp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblcomp.Location = New System.Drawing.Point(16, 24)
		Me.lblcomp.Name = "lblcomp"
		Me.lblcomp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblcomp.Size = New System.Drawing.Size(145, 17)
		Me.lblcomp.TabIndex = 106
		Me.lblcomp.Text = "Property componentlist:"
		'
		'_sstabconfigure_TabPage1
		'
		Me._sstabconfigure_TabPage1.Controls.Add(Me.Frmsettings)
		Me._sstabconfigure_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._sstabconfigure_TabPage1.Name = "_sstabconfigure_TabPage1"
		Me._sstabconfigure_TabPage1.Size = New System.Drawing.Size(345, 343)
		Me._sstabconfigure_TabPage1.TabIndex = 1
		Me._sstabconfigure_TabPage1.Text = "Dimensions"
		'
		'Frmsettings
		'
		Me.Frmsettings.BackColor = System.Drawing.SystemColors.Control
		Me.Frmsettings.Controls.Add(Me.cbolengthuom)
		Me.Frmsettings.Controls.Add(Me.txtLength)
		Me.Frmsettings.Controls.Add(Me.cbodiamuom)
		Me.Frmsettings.Controls.Add(Me.txtDiam)
		Me.Frmsettings.Controls.Add(Me.cboangleuom)
		Me.Frmsettings.Controls.Add(Me.txtangle)
		Me.Frmsettings.Controls.Add(Me.cboruffuom)
		Me.Frmsettings.Controls.Add(Me.txtruff)
		Me.Frmsettings.Controls.Add(Me.cbodiamoutuom)
		Me.Frmsettings.Controls.Add(Me.txtdiamout)
		Me.Frmsettings.Controls.Add(Me.chkdiamconst)
		Me.Frmsettings.Controls.Add(Me.lbllength)
		Me.Frmsettings.Controls.Add(Me.lbldiam)
		Me.Frmsettings.Controls.Add(Me.lblangle)
		Me.Frmsettings.Controls.Add(Me.lblruff)
		Me.Frmsettings.Controls.Add(Me.Lbldiamout)
		Me.Frmsettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frmsettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frmsettings.Location = New System.Drawing.Point(8, 38)
		Me.Frmsettings.Name = "Frmsettings"
		Me.Frmsettings.Padding = New System.Windows.Forms.Padding(0)
		Me.Frmsettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frmsettings.Size = New System.Drawing.Size(327, 189)
		Me.Frmsettings.TabIndex = 53
		Me.Frmsettings.TabStop = False
		Me.Frmsettings.Text = "Dimensions"
		'
		'cbolengthuom
		'
		Me.cbolengthuom.BackColor = System.Drawing.SystemColors.Window
		Me.cbolengthuom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbolengthuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbolengthuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbolengthuom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbolengthuom.Location = New System.Drawing.Point(244, 24)
		Me.cbolengthuom.Name = "cbolengthuom"
		Me.cbolengthuom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbolengthuom.Size = New System.Drawing.Size(61, 21)
		Me.cbolengthuom.TabIndex = 64
		'
		'txtLength
		'
		Me.txtLength.AcceptsReturn = True
		Me.txtLength.BackColor = System.Drawing.SystemColors.Window
		Me.txtLength.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLength.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLength.Location = New System.Drawing.Point(168, 24)
		Me.txtLength.MaxLength = 0
		Me.txtLength.Name = "txtLength"
		Me.txtLength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLength.Size = New System.Drawing.Size(73, 20)
		Me.txtLength.TabIndex = 63
		'
		'cbodiamuom
		'
		Me.cbodiamuom.BackColor = System.Drawing.SystemColors.Window
		Me.cbodiamuom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbodiamuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbodiamuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbodiamuom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbodiamuom.Location = New System.Drawing.Point(244, 48)
		Me.cbodiamuom.Name = "cbodiamuom"
		Me.cbodiamuom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbodiamuom.Size = New System.Drawing.Size(61, 21)
		Me.cbodiamuom.TabIndex = 62
		'
		'txtDiam
		'
		Me.txtDiam.AcceptsReturn = True
		Me.txtDiam.BackColor = System.Drawing.SystemColors.Window
		Me.txtDiam.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDiam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDiam.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDiam.Location = New System.Drawing.Point(168, 48)
		Me.txtDiam.MaxLength = 0
		Me.txtDiam.Name = "txtDiam"
		Me.txtDiam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDiam.Size = New System.Drawing.Size(73, 20)
		Me.txtDiam.TabIndex = 61
		'
		'cboangleuom
		'
		Me.cboangleuom.BackColor = System.Drawing.SystemColors.Window
		Me.cboangleuom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboangleuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboangleuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboangleuom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboangleuom.Location = New System.Drawing.Point(244, 72)
		Me.cboangleuom.Name = "cboangleuom"
		Me.cboangleuom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboangleuom.Size = New System.Drawing.Size(61, 21)
		Me.cboangleuom.TabIndex = 60
		'
		'txtangle
		'
		Me.txtangle.AcceptsReturn = True
		Me.txtangle.BackColor = System.Drawing.SystemColors.Window
		Me.txtangle.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtangle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtangle.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtangle.Location = New System.Drawing.Point(168, 72)
		Me.txtangle.MaxLength = 0
		Me.txtangle.Name = "txtangle"
		Me.txtangle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtangle.Size = New System.Drawing.Size(73, 20)
		Me.txtangle.TabIndex = 59
		'
		'cboruffuom
		'
		Me.cboruffuom.BackColor = System.Drawing.SystemColors.Window
		Me.cboruffuom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboruffuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboruffuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboruffuom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboruffuom.Location = New System.Drawing.Point(244, 96)
		Me.cboruffuom.Name = "cboruffuom"
		Me.cboruffuom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboruffuom.Size = New System.Drawing.Size(61, 21)
		Me.cboruffuom.TabIndex = 58
		'
		'txtruff
		'
		Me.txtruff.AcceptsReturn = True
		Me.txtruff.BackColor = System.Drawing.SystemColors.Window
		Me.txtruff.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtruff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtruff.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtruff.Location = New System.Drawing.Point(168, 96)
		Me.txtruff.MaxLength = 0
		Me.txtruff.Name = "txtruff"
		Me.txtruff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtruff.Size = New System.Drawing.Size(73, 20)
		Me.txtruff.TabIndex = 57
		'
		'cbodiamoutuom
		'
		Me.cbodiamoutuom.BackColor = System.Drawing.SystemColors.Window
		Me.cbodiamoutuom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbodiamoutuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbodiamoutuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbodiamoutuom.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbodiamoutuom.Location = New System.Drawing.Point(244, 154)
		Me.cbodiamoutuom.Name = "cbodiamoutuom"
		Me.cbodiamoutuom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbodiamoutuom.Size = New System.Drawing.Size(61, 21)
		Me.cbodiamoutuom.TabIndex = 56
		'
		'txtdiamout
		'
		Me.txtdiamout.AcceptsReturn = True
		Me.txtdiamout.BackColor = System.Drawing.SystemColors.Window
		Me.txtdiamout.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtdiamout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtdiamout.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtdiamout.Location = New System.Drawing.Point(168, 154)
		Me.txtdiamout.MaxLength = 0
		Me.txtdiamout.Name = "txtdiamout"
		Me.txtdiamout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtdiamout.Size = New System.Drawing.Size(73, 20)
		Me.txtdiamout.TabIndex = 55
		'
		'chkdiamconst
		'
		Me.chkdiamconst.BackColor = System.Drawing.SystemColors.Control
		Me.chkdiamconst.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkdiamconst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkdiamconst.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkdiamconst.Location = New System.Drawing.Point(16, 132)
		Me.chkdiamconst.Name = "chkdiamconst"
		Me.chkdiamconst.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkdiamconst.Size = New System.Drawing.Size(233, 17)
		Me.chkdiamconst.TabIndex = 54
		Me.chkdiamconst.Text = "Pipe diameter varies along the length"
		Me.chkdiamconst.UseVisualStyleBackColor = False
		'
		'lbllength
		'
		Me.lbllength.BackColor = System.Drawing.SystemColors.Control
		Me.lbllength.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbllength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbllength.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbllength.Location = New System.Drawing.Point(16, 24)
		Me.lbllength.Name = "lbllength"
		Me.lbllength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbllength.Size = New System.Drawing.Size(89, 17)
		Me.lbllength.TabIndex = 69
		Me.lbllength.Text = "Pipe length:"
		'
		'lbldiam
		'
		Me.lbldiam.BackColor = System.Drawing.SystemColors.Control
		Me.lbldiam.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbldiam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbldiam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbldiam.Location = New System.Drawing.Point(16, 48)
		Me.lbldiam.Name = "lbldiam"
		Me.lbldiam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbldiam.Size = New System.Drawing.Size(133, 17)
		Me.lbldiam.TabIndex = 68
		Me.lbldiam.Text = "Pipe inlet inner diameter:"
		'
		'lblangle
		'
		Me.lblangle.BackColor = System.Drawing.SystemColors.Control
		Me.lblangle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblangle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblangle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblangle.Location = New System.Drawing.Point(16, 72)
		Me.lblangle.Name = "lblangle"
		Me.lblangle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblangle.Size = New System.Drawing.Size(105, 17)
		Me.lblangle.TabIndex = 67
		Me.lblangle.Text = "Pipe angle:"
		'
		'lblruff
		'
		Me.lblruff.BackColor = System.Drawing.SystemColors.Control
		Me.lblruff.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblruff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblruff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblruff.Location = New System.Drawing.Point(16, 96)
		Me.lblruff.Name = "lblruff"
		Me.lblruff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblruff.Size = New System.Drawing.Size(105, 17)
		Me.lblruff.TabIndex = 66
		Me.lblruff.Text = "Pipe roughness:"
		'
		'Lbldiamout
		'
		Me.Lbldiamout.BackColor = System.Drawing.SystemColors.Control
		Me.Lbldiamout.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbldiamout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbldiamout.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbldiamout.Location = New System.Drawing.Point(16, 156)
		Me.Lbldiamout.Name = "Lbldiamout"
		Me.Lbldiamout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbldiamout.Size = New System.Drawing.Size(147, 19)
		Me.Lbldiamout.TabIndex = 65
		Me.Lbldiamout.Text = "Pipe outlet inner diameter:"
		'
		'_sstabconfigure_TabPage2
		'
		Me._sstabconfigure_TabPage2.Controls.Add(Me.frmFitSet)
		Me._sstabconfigure_TabPage2.Controls.Add(Me.frmNoFit)
		Me._sstabconfigure_TabPage2.Controls.Add(Me.frmMisc)
		Me._sstabconfigure_TabPage2.Controls.Add(Me.chkFitCalc)
		Me._sstabconfigure_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._sstabconfigure_TabPage2.Name = "_sstabconfigure_TabPage2"
		Me._sstabconfigure_TabPage2.Size = New System.Drawing.Size(345, 343)
		Me._sstabconfigure_TabPage2.TabIndex = 2
		Me._sstabconfigure_TabPage2.Text = "Fittings"
		'
		'frmFitSet
		'
		Me.frmFitSet.BackColor = System.Drawing.SystemColors.Control
		Me.frmFitSet.Controls.Add(Me.optflange)
		Me.frmFitSet.Controls.Add(Me.optscrewed)
		Me.frmFitSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmFitSet.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmFitSet.Location = New System.Drawing.Point(8, 42)
		Me.frmFitSet.Name = "frmFitSet"
		Me.frmFitSet.Padding = New System.Windows.Forms.Padding(0)
		Me.frmFitSet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmFitSet.Size = New System.Drawing.Size(327, 63)
		Me.frmFitSet.TabIndex = 89
		Me.frmFitSet.TabStop = False
		Me.frmFitSet.Text = "Connection Type"
		'
		'optflange
		'
		Me.optflange.BackColor = System.Drawing.SystemColors.Control
		Me.optflange.Cursor = System.Windows.Forms.Cursors.Default
		Me.optflange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optflange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optflange.Location = New System.Drawing.Point(10, 16)
		Me.optflange.Name = "optflange"
		Me.optflange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optflange.Size = New System.Drawing.Size(124, 25)
		Me.optflange.TabIndex = 91
		Me.optflange.TabStop = True
		Me.optflange.Tag = "Flanged-welded"
		Me.optflange.Text = "Flanged-welded"
		Me.optflange.UseVisualStyleBackColor = False
		'
		'optscrewed
		'
		Me.optscrewed.BackColor = System.Drawing.SystemColors.Control
		Me.optscrewed.Cursor = System.Windows.Forms.Cursors.Default
		Me.optscrewed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optscrewed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optscrewed.Location = New System.Drawing.Point(10, 39)
		Me.optscrewed.Name = "optscrewed"
		Me.optscrewed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optscrewed.Size = New System.Drawing.Size(124, 20)
		Me.optscrewed.TabIndex = 90
		Me.optscrewed.TabStop = True
		Me.optscrewed.Tag = "Screwed"
		Me.optscrewed.Text = "Screwed"
		Me.optscrewed.UseVisualStyleBackColor = False
		'
		'frmNoFit
		'
		Me.frmNoFit.BackColor = System.Drawing.SystemColors.Control
		Me.frmNoFit.Controls.Add(Me.cbobtee)
		Me.frmNoFit.Controls.Add(Me.cbostee)
		Me.frmNoFit.Controls.Add(Me.cboelbow)
		Me.frmNoFit.Controls.Add(Me.cbobvalve)
		Me.frmNoFit.Controls.Add(Me.cbogvalve)
		Me.frmNoFit.Controls.Add(Me.Lblgvalve)
		Me.frmNoFit.Controls.Add(Me.Lblbvalve)
		Me.frmNoFit.Controls.Add(Me.Lblelbow)
		Me.frmNoFit.Controls.Add(Me.Lblstee)
		Me.frmNoFit.Controls.Add(Me.Lblbtee)
		Me.frmNoFit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmNoFit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmNoFit.Location = New System.Drawing.Point(8, 112)
		Me.frmNoFit.Name = "frmNoFit"
		Me.frmNoFit.Padding = New System.Windows.Forms.Padding(0)
		Me.frmNoFit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmNoFit.Size = New System.Drawing.Size(327, 159)
		Me.frmNoFit.TabIndex = 73
		Me.frmNoFit.TabStop = False
		Me.frmNoFit.Text = "Number of Fittings"
		'
		'cbobtee
		'
		Me.cbobtee.Location = New System.Drawing.Point(177, 127)
		Me.cbobtee.Name = "cbobtee"
		Me.cbobtee.Size = New System.Drawing.Size(44, 20)
		Me.cbobtee.TabIndex = 106
		'
		'cbostee
		'
		Me.cbostee.Location = New System.Drawing.Point(177, 101)
		Me.cbostee.Name = "cbostee"
		Me.cbostee.Size = New System.Drawing.Size(44, 20)
		Me.cbostee.TabIndex = 105
		'
		'cboelbow
		'
		Me.cboelbow.Location = New System.Drawing.Point(177, 71)
		Me.cboelbow.Name = "cboelbow"
		Me.cboelbow.Size = New System.Drawing.Size(44, 20)
		Me.cboelbow.TabIndex = 104
		'
		'cbobvalve
		'
		Me.cbobvalve.Location = New System.Drawing.Point(177, 45)
		Me.cbobvalve.Name = "cbobvalve"
		Me.cbobvalve.Size = New System.Drawing.Size(44, 20)
		Me.cbobvalve.TabIndex = 103
		'
		'cbogvalve
		'
		Me.cbogvalve.Location = New System.Drawing.Point(177, 21)
		Me.cbogvalve.Name = "cbogvalve"
		Me.cbogvalve.Size = New System.Drawing.Size(44, 20)
		Me.cbogvalve.TabIndex = 102
		'
		'Lblbtee
		'
		Me.Lblbtee.BackColor = System.Drawing.SystemColors.Control
		Me.Lblbtee.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblbtee.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblbtee.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblbtee.Location = New System.Drawing.Point(16, 128)
		Me.Lblbtee.Name = "Lblbtee"
		Me.Lblbtee.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblbtee.Size = New System.Drawing.Size(145, 25)
		Me.Lblbtee.TabIndex = 84
		Me.Lblbtee.Text = "Number of branch tess:"
		'
		'frmMisc
		'
		Me.frmMisc.BackColor = System.Drawing.SystemColors.Control
		Me.frmMisc.Controls.Add(Me.txtMisc)
		Me.frmMisc.Controls.Add(Me.Lblmisc)
		Me.frmMisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmMisc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmMisc.Location = New System.Drawing.Point(8, 278)
		Me.frmMisc.Name = "frmMisc"
		Me.frmMisc.Padding = New System.Windows.Forms.Padding(0)
		Me.frmMisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmMisc.Size = New System.Drawing.Size(327, 55)
		Me.frmMisc.TabIndex = 70
		Me.frmMisc.TabStop = False
		Me.frmMisc.Text = "Miscellaneous L/D"
		'
		'txtMisc
		'
		Me.txtMisc.AcceptsReturn = True
		Me.txtMisc.BackColor = System.Drawing.SystemColors.Window
		Me.txtMisc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMisc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMisc.Location = New System.Drawing.Point(48, 24)
		Me.txtMisc.MaxLength = 0
		Me.txtMisc.Name = "txtMisc"
		Me.txtMisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMisc.Size = New System.Drawing.Size(97, 20)
		Me.txtMisc.TabIndex = 71
		Me.txtMisc.Text = "0"
		'
		'Lblmisc
		'
		Me.Lblmisc.BackColor = System.Drawing.SystemColors.Control
		Me.Lblmisc.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lblmisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lblmisc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lblmisc.Location = New System.Drawing.Point(16, 28)
		Me.Lblmisc.Name = "Lblmisc"
		Me.Lblmisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lblmisc.Size = New System.Drawing.Size(33, 19)
		Me.Lblmisc.TabIndex = 72
		Me.Lblmisc.Text = "L/D:"
		'
		'chkFitCalc
		'
		Me.chkFitCalc.BackColor = System.Drawing.SystemColors.Control
		Me.chkFitCalc.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFitCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFitCalc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFitCalc.Location = New System.Drawing.Point(18, 12)
		Me.chkFitCalc.Name = "chkFitCalc"
		Me.chkFitCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFitCalc.Size = New System.Drawing.Size(137, 25)
		Me.chkFitCalc.TabIndex = 52
		Me.chkFitCalc.Text = "Fittings required"
		Me.chkFitCalc.UseVisualStyleBackColor = False
		'
		'_sstabconfigure_TabPage4
		'
		Me._sstabconfigure_TabPage4.Controls.Add(Me.frmviscv)
		Me._sstabconfigure_TabPage4.Controls.Add(Me.frmviscosity)
		Me._sstabconfigure_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._sstabconfigure_TabPage4.Name = "_sstabconfigure_TabPage4"
		Me._sstabconfigure_TabPage4.Size = New System.Drawing.Size(345, 343)
		Me._sstabconfigure_TabPage4.TabIndex = 4
		Me._sstabconfigure_TabPage4.Text = "Viscosity"
		'
		'frmviscv
		'
		Me.frmviscv.BackColor = System.Drawing.SystemColors.Control
		Me.frmviscv.Controls.Add(Me.cboVapViscUOM)
		Me.frmviscv.Controls.Add(Me.chkVapVisc)
		Me.frmviscv.Controls.Add(Me.txtVapVisc)
		Me.frmviscv.Controls.Add(Me.LblVapVisc)
		Me.frmviscv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmviscv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmviscv.Location = New System.Drawing.Point(8, 158)
		Me.frmviscv.Name = "frmviscv"
		Me.frmviscv.Padding = New System.Windows.Forms.Padding(0)
		Me.frmviscv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmviscv.Size = New System.Drawing.Size(327, 85)
		Me.frmviscv.TabIndex = 92
		Me.frmviscv.TabStop = False
		Me.frmviscv.Text = "Vapor Viscosity"
		'
		'cboVapViscUOM
		'
		Me.cboVapViscUOM.BackColor = System.Drawing.SystemColors.Window
		Me.cboVapViscUOM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboVapViscUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboVapViscUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboVapViscUOM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboVapViscUOM.Location = New System.Drawing.Point(207, 51)
		Me.cboVapViscUOM.Name = "cboVapViscUOM"
		Me.cboVapViscUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboVapViscUOM.Size = New System.Drawing.Size(61, 21)
		Me.cboVapViscUOM.TabIndex = 102
		'
		'chkVapVisc
		'
		Me.chkVapVisc.BackColor = System.Drawing.SystemColors.Control
		Me.chkVapVisc.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVapVisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVapVisc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVapVisc.Location = New System.Drawing.Point(14, 26)
		Me.chkVapVisc.Name = "chkVapVisc"
		Me.chkVapVisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVapVisc.Size = New System.Drawing.Size(177, 17)
		Me.chkVapVisc.TabIndex = 94
		Me.chkVapVisc.Text = "Fix vapor viscosity"
		Me.chkVapVisc.UseVisualStyleBackColor = False
		'
		'txtVapVisc
		'
		Me.txtVapVisc.AcceptsReturn = True
		Me.txtVapVisc.BackColor = System.Drawing.SystemColors.Window
		Me.txtVapVisc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtVapVisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVapVisc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtVapVisc.Location = New System.Drawing.Point(126, 52)
		Me.txtVapVisc.MaxLength = 0
		Me.txtVapVisc.Name = "txtVapVisc"
		Me.txtVapVisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtVapVisc.Size = New System.Drawing.Size(77, 20)
		Me.txtVapVisc.TabIndex = 93
		'
		'LblVapVisc
		'
		Me.LblVapVisc.BackColor = System.Drawing.SystemColors.Control
		Me.LblVapVisc.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVapVisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblVapVisc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVapVisc.Location = New System.Drawing.Point(16, 56)
		Me.LblVapVisc.Name = "LblVapVisc"
		Me.LblVapVisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVapVisc.Size = New System.Drawing.Size(125, 17)
		Me.LblVapVisc.TabIndex = 95
		Me.LblVapVisc.Text = "Vapor viscosity in cP:"
		'
		'frmviscosity
		'
		Me.frmviscosity.BackColor = System.Drawing.SystemColors.Control
		Me.frmviscosity.Controls.Add(Me.txtVisA)
		Me.frmviscosity.Controls.Add(Me.chkLiqVisc)
		Me.frmviscosity.Controls.Add(Me.txtVisB)
		Me.frmviscosity.Controls.Add(Me.LblA)
		Me.frmviscosity.Controls.Add(Me.LblB)
		Me.frmviscosity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmviscosity.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmviscosity.Location = New System.Drawing.Point(8, 38)
		Me.frmviscosity.Name = "frmviscosity"
		Me.frmviscosity.Padding = New System.Windows.Forms.Padding(0)
		Me.frmviscosity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmviscosity.Size = New System.Drawing.Size(327, 111)
		Me.frmviscosity.TabIndex = 96
		Me.frmviscosity.TabStop = False
		Me.frmviscosity.Text = "Liquid Viscosity"
		'
		'txtVisA
		'
		Me.txtVisA.AcceptsReturn = True
		Me.txtVisA.BackColor = System.Drawing.SystemColors.Window
		Me.txtVisA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtVisA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVisA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtVisA.Location = New System.Drawing.Point(40, 52)
		Me.txtVisA.MaxLength = 0
		Me.txtVisA.Name = "txtVisA"
		Me.txtVisA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtVisA.Size = New System.Drawing.Size(69, 20)
		Me.txtVisA.TabIndex = 99
		'
		'chkLiqVisc
		'
		Me.chkLiqVisc.BackColor = System.Drawing.SystemColors.Control
		Me.chkLiqVisc.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkLiqVisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkLiqVisc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkLiqVisc.Location = New System.Drawing.Point(16, 24)
		Me.chkLiqVisc.Name = "chkLiqVisc"
		Me.chkLiqVisc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkLiqVisc.Size = New System.Drawing.Size(281, 17)
		Me.chkLiqVisc.TabIndex = 98
		Me.chkLiqVisc.Text = "Liquid viscosity in cP = exp (A+B/T), T in Kelvin"
		Me.chkLiqVisc.UseVisualStyleBackColor = False
		'
		'txtVisB
		'
		Me.txtVisB.AcceptsReturn = True
		Me.txtVisB.BackColor = System.Drawing.SystemColors.Window
		Me.txtVisB.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtVisB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVisB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtVisB.Location = New System.Drawing.Point(40, 76)
		Me.txtVisB.MaxLength = 0
		Me.txtVisB.Name = "txtVisB"
		Me.txtVisB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtVisB.Size = New System.Drawing.Size(69, 20)
		Me.txtVisB.TabIndex = 97
		'
		'LblA
		'
		Me.LblA.BackColor = System.Drawing.SystemColors.Control
		Me.LblA.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblA.Location = New System.Drawing.Point(16, 56)
		Me.LblA.Name = "LblA"
		Me.LblA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblA.Size = New System.Drawing.Size(17, 17)
		Me.LblA.TabIndex = 101
		Me.LblA.Text = "A:"
		'
		'LblB
		'
		Me.LblB.BackColor = System.Drawing.SystemColors.Control
		Me.LblB.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblB.Location = New System.Drawing.Point(16, 80)
		Me.LblB.Name = "LblB"
		Me.LblB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblB.Size = New System.Drawing.Size(17, 17)
		Me.LblB.TabIndex = 100
		Me.LblB.Text = "B:"
		'
		'lblrunstat
		'
		Me.lblrunstat.BackColor = System.Drawing.SystemColors.Control
		Me.lblrunstat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblrunstat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblrunstat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblrunstat.Location = New System.Drawing.Point(9, 373)
		Me.lblrunstat.Name = "lblrunstat"
		Me.lblrunstat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblrunstat.Size = New System.Drawing.Size(204, 64)
		Me.lblrunstat.TabIndex = 109
		'
		'Pipeconf
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.FrmMain)
		Me.Name = "Pipeconf"
		Me.Size = New System.Drawing.Size(368, 455)
		Me.frmthspec.ResumeLayout(False)
		Me.frmthspec.PerformLayout()
		CType(Me.grdQr, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstabconfigure_TabPage3.ResumeLayout(False)
		Me.FrmMain.ResumeLayout(False)
		Me.sstabconfigure.ResumeLayout(False)
		Me._sstabconfigure_TabPage0.ResumeLayout(False)
		Me.frmSolutionMethods.ResumeLayout(False)
		Me.frmSolutionMethods.PerformLayout()
		Me.Frmparam.ResumeLayout(False)
		Me._sstabconfigure_TabPage1.ResumeLayout(False)
		Me.Frmsettings.ResumeLayout(False)
		Me.Frmsettings.PerformLayout()
		Me._sstabconfigure_TabPage2.ResumeLayout(False)
		Me.frmFitSet.ResumeLayout(False)
		Me.frmNoFit.ResumeLayout(False)
		CType(Me.cbobtee, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cbostee, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboelbow, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cbobvalve, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cbogvalve, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frmMisc.ResumeLayout(False)
		Me.frmMisc.PerformLayout()
		Me._sstabconfigure_TabPage4.ResumeLayout(False)
		Me.frmviscv.ResumeLayout(False)
		Me.frmviscv.PerformLayout()
		Me.frmviscosity.ResumeLayout(False)
		Me.frmviscosity.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

End Class
