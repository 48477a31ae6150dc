Partial Class Pipeconf3
    Inherits DynamicsShared.UserControlBase

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.chkHeatFlux = New System.Windows.Forms.CheckBox
        Me.txtuht = New System.Windows.Forms.TextBox
        Me.txtT_amb_in = New System.Windows.Forms.TextBox
        Me.txtT_amb_out = New System.Windows.Forms.TextBox
        Me.txtQ_Flux_l = New System.Windows.Forms.TextBox
        Me.cbouhtuom = New System.Windows.Forms.ComboBox
        Me.cboT_amb_inuom = New System.Windows.Forms.ComboBox
        Me.cboT_amb_outuom = New System.Windows.Forms.ComboBox
        Me.cboQ_Flux_luom = New System.Windows.Forms.ComboBox
        Me.cboHeatOpt = New System.Windows.Forms.ComboBox
        Me.ChkAmbQ = New System.Windows.Forms.CheckBox
        Me.cboMass_eqpUOM = New System.Windows.Forms.ComboBox
        Me.txtMass_eqp = New System.Windows.Forms.TextBox
        Me.chkEHT = New System.Windows.Forms.CheckBox
        Me.cboCp_eqpUOM = New System.Windows.Forms.ComboBox
        Me.txtCp_eqp = New System.Windows.Forms.TextBox
        Me._sstabconfigure_TabPage3 = New System.Windows.Forms.TabPage
        Me.frmthspec = New System.Windows.Forms.GroupBox
        Me.cboWallHTC = New System.Windows.Forms.ComboBox
        Me.txtWallHTC = New System.Windows.Forms.TextBox
        Me.txtEnvHTC = New System.Windows.Forms.TextBox
        Me.cboEnvHTC = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblHeatOpt = New System.Windows.Forms.Label
        Me.lblQr = New System.Windows.Forms.Label
        Me.LblT_amb_in = New System.Windows.Forms.Label
        Me.LblT_amb_out = New System.Windows.Forms.Label
        Me.LblQ_Flux_l = New System.Windows.Forms.Label
        Me.LblMass_eqp = New System.Windows.Forms.Label
        Me.LblCp_eqp = New System.Windows.Forms.Label
        Me.lblWallHTC = New System.Windows.Forms.Label
        Me.lblEnvHTC = New System.Windows.Forms.Label
        Me.Lbluht = New System.Windows.Forms.Label
        Me.optflange = New System.Windows.Forms.RadioButton
        Me.optscrewed = New System.Windows.Forms.RadioButton
        Me.frmFitSet = New System.Windows.Forms.GroupBox
        Me.lblrunstat = New System.Windows.Forms.Label
        Me.txtMisc = New System.Windows.Forms.TextBox
        Me.Lblmisc = New System.Windows.Forms.Label
        Me.chkFitCalc = New System.Windows.Forms.CheckBox
        Me.txtVisA = New System.Windows.Forms.TextBox
        Me.chkLiqVisc = New System.Windows.Forms.CheckBox
        Me.txtVisB = New System.Windows.Forms.TextBox
        Me.LblA = New System.Windows.Forms.Label
        Me.LblB = New System.Windows.Forms.Label
        Me.frmviscosity = New System.Windows.Forms.GroupBox
        Me.chkVapVisc = New System.Windows.Forms.CheckBox
        Me.txtVapVisc = New System.Windows.Forms.TextBox
        Me.cboVapViscUOM = New System.Windows.Forms.ComboBox
        Me.LblVapVisc = New System.Windows.Forms.Label
        Me.frmviscv = New System.Windows.Forms.GroupBox
        Me._sstabconfigure_TabPage4 = New System.Windows.Forms.TabPage
        Me.frmMisc = New System.Windows.Forms.GroupBox
        Me._sstabconfigure_TabPage2 = New System.Windows.Forms.TabPage
        Me.frmNoFit = New System.Windows.Forms.GroupBox
        Me.cbobtee = New System.Windows.Forms.NumericUpDown
        Me.cbostee = New System.Windows.Forms.NumericUpDown
        Me.cboelbow = New System.Windows.Forms.NumericUpDown
        Me.cbobvalve = New System.Windows.Forms.NumericUpDown
        Me.cbogvalve = New System.Windows.Forms.NumericUpDown
        Me.Lblgvalve = New System.Windows.Forms.Label
        Me.Lblbvalve = New System.Windows.Forms.Label
        Me.Lblelbow = New System.Windows.Forms.Label
        Me.Lblstee = New System.Windows.Forms.Label
        Me.Lblbtee = New System.Windows.Forms.Label
        Me.txtDiaPart = New System.Windows.Forms.TextBox
        Me.frmPackedBed = New System.Windows.Forms.GroupBox
        Me.cboDiaPartUOM = New System.Windows.Forms.ComboBox
        Me.txtSphericity = New System.Windows.Forms.TextBox
        Me.txtVoidage = New System.Windows.Forms.TextBox
        Me.lblDiaPart = New System.Windows.Forms.Label
        Me.lblSphericity = New System.Windows.Forms.Label
        Me.lblVoidage = New System.Windows.Forms.Label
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
        Me.Txtnpts = New System.Windows.Forms.TextBox
        Me.cbomomtype = New System.Windows.Forms.ComboBox
        Me.frmSolutionMethods = New System.Windows.Forms.GroupBox
        Me.cboflowtyp = New System.Windows.Forms.ComboBox
        Me.cbohldtyp = New System.Windows.Forms.ComboBox
        Me.cbofrictyp = New System.Windows.Forms.ComboBox
        Me.ChkPFReffect = New System.Windows.Forms.CheckBox
        Me.cboDiscMeth = New System.Windows.Forms.ComboBox
        Me.chkChokingCalc = New System.Windows.Forms.CheckBox
        Me.chkPackedBed = New System.Windows.Forms.CheckBox
        Me.lblfrictyp = New System.Windows.Forms.Label
        Me.Lblnpts = New System.Windows.Forms.Label
        Me.Lblmomtype = New System.Windows.Forms.Label
        Me.Lblflowtyp = New System.Windows.Forms.Label
        Me.Lblhldtyp = New System.Windows.Forms.Label
        Me.lblDiscMeth = New System.Windows.Forms.Label
        Me.lblValidPhase = New System.Windows.Forms.Label
        Me.lblcomp = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrmMain = New System.Windows.Forms.Panel
        Me.cmdInitial = New System.Windows.Forms.Button
        Me.cmdhelp = New System.Windows.Forms.Button
        Me.sstabconfigure = New System.Windows.Forms.TabControl
        Me._sstabconfigure_TabPage0 = New System.Windows.Forms.TabPage
        Me.Frmparam = New System.Windows.Forms.GroupBox
        Me.cboPipMeth = New System.Windows.Forms.ComboBox
        Me.cboValidPhases = New System.Windows.Forms.ComboBox
        Me.cboComponentList = New System.Windows.Forms.ComboBox
        Me.lblPipMeth = New System.Windows.Forms.Label
        Me._sstabconfigure_TabPage3.SuspendLayout()
        Me.frmthspec.SuspendLayout()
        Me.frmFitSet.SuspendLayout()
        Me.frmviscosity.SuspendLayout()
        Me.frmviscv.SuspendLayout()
        Me._sstabconfigure_TabPage4.SuspendLayout()
        Me.frmMisc.SuspendLayout()
        Me._sstabconfigure_TabPage2.SuspendLayout()
        Me.frmNoFit.SuspendLayout()
        CType(Me.cbobtee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbostee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboelbow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbobvalve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbogvalve, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmPackedBed.SuspendLayout()
        Me._sstabconfigure_TabPage1.SuspendLayout()
        Me.Frmsettings.SuspendLayout()
        Me.frmSolutionMethods.SuspendLayout()
        Me.FrmMain.SuspendLayout()
        Me.sstabconfigure.SuspendLayout()
        Me._sstabconfigure_TabPage0.SuspendLayout()
        Me.Frmparam.SuspendLayout()
        Me.SuspendLayout()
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
        Me.chkHeatFlux.TabIndex = 32
        Me.chkHeatFlux.Text = "Include heat flux"
        Me.chkHeatFlux.UseVisualStyleBackColor = False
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
        Me.txtuht.TabIndex = 31
        '
        'txtT_amb_in
        '
        Me.txtT_amb_in.AcceptsReturn = True
        Me.txtT_amb_in.BackColor = System.Drawing.SystemColors.Window
        Me.txtT_amb_in.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtT_amb_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT_amb_in.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtT_amb_in.Location = New System.Drawing.Point(164, 114)
        Me.txtT_amb_in.MaxLength = 0
        Me.txtT_amb_in.Name = "txtT_amb_in"
        Me.txtT_amb_in.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtT_amb_in.Size = New System.Drawing.Size(73, 20)
        Me.txtT_amb_in.TabIndex = 30
        '
        'txtT_amb_out
        '
        Me.txtT_amb_out.AcceptsReturn = True
        Me.txtT_amb_out.BackColor = System.Drawing.SystemColors.Window
        Me.txtT_amb_out.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtT_amb_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT_amb_out.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtT_amb_out.Location = New System.Drawing.Point(164, 135)
        Me.txtT_amb_out.MaxLength = 0
        Me.txtT_amb_out.Name = "txtT_amb_out"
        Me.txtT_amb_out.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtT_amb_out.Size = New System.Drawing.Size(73, 20)
        Me.txtT_amb_out.TabIndex = 29
        '
        'txtQ_Flux_l
        '
        Me.txtQ_Flux_l.AcceptsReturn = True
        Me.txtQ_Flux_l.BackColor = System.Drawing.SystemColors.Window
        Me.txtQ_Flux_l.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtQ_Flux_l.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQ_Flux_l.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtQ_Flux_l.Location = New System.Drawing.Point(164, 200)
        Me.txtQ_Flux_l.MaxLength = 0
        Me.txtQ_Flux_l.Name = "txtQ_Flux_l"
        Me.txtQ_Flux_l.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtQ_Flux_l.Size = New System.Drawing.Size(73, 20)
        Me.txtQ_Flux_l.TabIndex = 28
        '
        'cbouhtuom
        '
        Me.cbouhtuom.BackColor = System.Drawing.SystemColors.Window
        Me.cbouhtuom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbouhtuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbouhtuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbouhtuom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbouhtuom.Location = New System.Drawing.Point(240, 72)
        Me.cbouhtuom.Name = "cbouhtuom"
        Me.cbouhtuom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbouhtuom.Size = New System.Drawing.Size(77, 21)
        Me.cbouhtuom.TabIndex = 27
        '
        'cboT_amb_inuom
        '
        Me.cboT_amb_inuom.BackColor = System.Drawing.SystemColors.Window
        Me.cboT_amb_inuom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboT_amb_inuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboT_amb_inuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboT_amb_inuom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboT_amb_inuom.Location = New System.Drawing.Point(240, 114)
        Me.cboT_amb_inuom.Name = "cboT_amb_inuom"
        Me.cboT_amb_inuom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboT_amb_inuom.Size = New System.Drawing.Size(77, 21)
        Me.cboT_amb_inuom.TabIndex = 26
        '
        'cboT_amb_outuom
        '
        Me.cboT_amb_outuom.BackColor = System.Drawing.SystemColors.Window
        Me.cboT_amb_outuom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboT_amb_outuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboT_amb_outuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboT_amb_outuom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboT_amb_outuom.Location = New System.Drawing.Point(240, 135)
        Me.cboT_amb_outuom.Name = "cboT_amb_outuom"
        Me.cboT_amb_outuom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboT_amb_outuom.Size = New System.Drawing.Size(77, 21)
        Me.cboT_amb_outuom.TabIndex = 25
        '
        'cboQ_Flux_luom
        '
        Me.cboQ_Flux_luom.BackColor = System.Drawing.SystemColors.Window
        Me.cboQ_Flux_luom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboQ_Flux_luom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboQ_Flux_luom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboQ_Flux_luom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboQ_Flux_luom.Location = New System.Drawing.Point(240, 200)
        Me.cboQ_Flux_luom.Name = "cboQ_Flux_luom"
        Me.cboQ_Flux_luom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboQ_Flux_luom.Size = New System.Drawing.Size(77, 21)
        Me.cboQ_Flux_luom.TabIndex = 24
        '
        'cboHeatOpt
        '
        Me.cboHeatOpt.BackColor = System.Drawing.SystemColors.Window
        Me.cboHeatOpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboHeatOpt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHeatOpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHeatOpt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboHeatOpt.Location = New System.Drawing.Point(164, 22)
        Me.cboHeatOpt.Name = "cboHeatOpt"
        Me.cboHeatOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboHeatOpt.Size = New System.Drawing.Size(153, 21)
        Me.cboHeatOpt.TabIndex = 23
        '
        'ChkAmbQ
        '
        Me.ChkAmbQ.BackColor = System.Drawing.SystemColors.Control
        Me.ChkAmbQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkAmbQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAmbQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkAmbQ.Location = New System.Drawing.Point(10, 50)
        Me.ChkAmbQ.Name = "ChkAmbQ"
        Me.ChkAmbQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkAmbQ.Size = New System.Drawing.Size(194, 21)
        Me.ChkAmbQ.TabIndex = 22
        Me.ChkAmbQ.Text = "Include heat transfer to ambient"
        Me.ChkAmbQ.UseVisualStyleBackColor = False
        '
        'cboMass_eqpUOM
        '
        Me.cboMass_eqpUOM.BackColor = System.Drawing.SystemColors.Window
        Me.cboMass_eqpUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMass_eqpUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMass_eqpUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMass_eqpUOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboMass_eqpUOM.Location = New System.Drawing.Point(240, 256)
        Me.cboMass_eqpUOM.Name = "cboMass_eqpUOM"
        Me.cboMass_eqpUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMass_eqpUOM.Size = New System.Drawing.Size(77, 21)
        Me.cboMass_eqpUOM.TabIndex = 21
        '
        'txtMass_eqp
        '
        Me.txtMass_eqp.AcceptsReturn = True
        Me.txtMass_eqp.BackColor = System.Drawing.SystemColors.Window
        Me.txtMass_eqp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMass_eqp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMass_eqp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMass_eqp.Location = New System.Drawing.Point(164, 256)
        Me.txtMass_eqp.MaxLength = 0
        Me.txtMass_eqp.Name = "txtMass_eqp"
        Me.txtMass_eqp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMass_eqp.Size = New System.Drawing.Size(73, 20)
        Me.txtMass_eqp.TabIndex = 20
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
        Me.chkEHT.TabIndex = 19
        Me.chkEHT.Text = "Include pipe wall heat capacity"
        Me.chkEHT.UseVisualStyleBackColor = False
        '
        'cboCp_eqpUOM
        '
        Me.cboCp_eqpUOM.BackColor = System.Drawing.SystemColors.Window
        Me.cboCp_eqpUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCp_eqpUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCp_eqpUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCp_eqpUOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCp_eqpUOM.Location = New System.Drawing.Point(240, 277)
        Me.cboCp_eqpUOM.Name = "cboCp_eqpUOM"
        Me.cboCp_eqpUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCp_eqpUOM.Size = New System.Drawing.Size(77, 21)
        Me.cboCp_eqpUOM.TabIndex = 18
        '
        'txtCp_eqp
        '
        Me.txtCp_eqp.AcceptsReturn = True
        Me.txtCp_eqp.BackColor = System.Drawing.SystemColors.Window
        Me.txtCp_eqp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCp_eqp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCp_eqp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCp_eqp.Location = New System.Drawing.Point(164, 277)
        Me.txtCp_eqp.MaxLength = 0
        Me.txtCp_eqp.Name = "txtCp_eqp"
        Me.txtCp_eqp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCp_eqp.Size = New System.Drawing.Size(73, 20)
        Me.txtCp_eqp.TabIndex = 17
        '
        '_sstabconfigure_TabPage3
        '
        Me._sstabconfigure_TabPage3.Controls.Add(Me.frmthspec)
        Me._sstabconfigure_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._sstabconfigure_TabPage3.Name = "_sstabconfigure_TabPage3"
        Me._sstabconfigure_TabPage3.Size = New System.Drawing.Size(337, 343)
        Me._sstabconfigure_TabPage3.TabIndex = 3
        Me._sstabconfigure_TabPage3.Text = "Heat Transfer"
        '
        'frmthspec
        '
        Me.frmthspec.BackColor = System.Drawing.SystemColors.Control
        Me.frmthspec.Controls.Add(Me.chkHeatFlux)
        Me.frmthspec.Controls.Add(Me.txtT_amb_in)
        Me.frmthspec.Controls.Add(Me.txtT_amb_out)
        Me.frmthspec.Controls.Add(Me.txtQ_Flux_l)
        Me.frmthspec.Controls.Add(Me.cbouhtuom)
        Me.frmthspec.Controls.Add(Me.cboT_amb_inuom)
        Me.frmthspec.Controls.Add(Me.cboT_amb_outuom)
        Me.frmthspec.Controls.Add(Me.cboQ_Flux_luom)
        Me.frmthspec.Controls.Add(Me.cboHeatOpt)
        Me.frmthspec.Controls.Add(Me.ChkAmbQ)
        Me.frmthspec.Controls.Add(Me.cboMass_eqpUOM)
        Me.frmthspec.Controls.Add(Me.txtMass_eqp)
        Me.frmthspec.Controls.Add(Me.chkEHT)
        Me.frmthspec.Controls.Add(Me.cboCp_eqpUOM)
        Me.frmthspec.Controls.Add(Me.txtCp_eqp)
        Me.frmthspec.Controls.Add(Me.cboWallHTC)
        Me.frmthspec.Controls.Add(Me.txtWallHTC)
        Me.frmthspec.Controls.Add(Me.txtEnvHTC)
        Me.frmthspec.Controls.Add(Me.cboEnvHTC)
        Me.frmthspec.Controls.Add(Me.Label1)
        Me.frmthspec.Controls.Add(Me.lblHeatOpt)
        Me.frmthspec.Controls.Add(Me.lblQr)
        Me.frmthspec.Controls.Add(Me.LblT_amb_in)
        Me.frmthspec.Controls.Add(Me.LblT_amb_out)
        Me.frmthspec.Controls.Add(Me.LblQ_Flux_l)
        Me.frmthspec.Controls.Add(Me.LblMass_eqp)
        Me.frmthspec.Controls.Add(Me.LblCp_eqp)
        Me.frmthspec.Controls.Add(Me.lblWallHTC)
        Me.frmthspec.Controls.Add(Me.lblEnvHTC)
        Me.frmthspec.Controls.Add(Me.txtuht)
        Me.frmthspec.Controls.Add(Me.Lbluht)
        Me.frmthspec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmthspec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmthspec.Location = New System.Drawing.Point(8, 14)
        Me.frmthspec.Name = "frmthspec"
        Me.frmthspec.Padding = New System.Windows.Forms.Padding(0)
        Me.frmthspec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmthspec.Size = New System.Drawing.Size(327, 321)
        Me.frmthspec.TabIndex = 12
        Me.frmthspec.TabStop = False
        Me.frmthspec.Text = "Heat Transfer Specification"
        '
        'cboWallHTC
        '
        Me.cboWallHTC.BackColor = System.Drawing.SystemColors.Window
        Me.cboWallHTC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboWallHTC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWallHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWallHTC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboWallHTC.Location = New System.Drawing.Point(240, 93)
        Me.cboWallHTC.Name = "cboWallHTC"
        Me.cboWallHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboWallHTC.Size = New System.Drawing.Size(77, 21)
        Me.cboWallHTC.TabIndex = 16
        '
        'txtWallHTC
        '
        Me.txtWallHTC.AcceptsReturn = True
        Me.txtWallHTC.BackColor = System.Drawing.SystemColors.Window
        Me.txtWallHTC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWallHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWallHTC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWallHTC.Location = New System.Drawing.Point(164, 93)
        Me.txtWallHTC.MaxLength = 0
        Me.txtWallHTC.Name = "txtWallHTC"
        Me.txtWallHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWallHTC.Size = New System.Drawing.Size(73, 20)
        Me.txtWallHTC.TabIndex = 15
        '
        'txtEnvHTC
        '
        Me.txtEnvHTC.AcceptsReturn = True
        Me.txtEnvHTC.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnvHTC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnvHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnvHTC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnvHTC.Location = New System.Drawing.Point(164, 72)
        Me.txtEnvHTC.MaxLength = 0
        Me.txtEnvHTC.Name = "txtEnvHTC"
        Me.txtEnvHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnvHTC.Size = New System.Drawing.Size(73, 20)
        Me.txtEnvHTC.TabIndex = 14
        '
        'cboEnvHTC
        '
        Me.cboEnvHTC.BackColor = System.Drawing.SystemColors.Window
        Me.cboEnvHTC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboEnvHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboEnvHTC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboEnvHTC.Location = New System.Drawing.Point(240, 72)
        Me.cboEnvHTC.Name = "cboEnvHTC"
        Me.cboEnvHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboEnvHTC.Size = New System.Drawing.Size(77, 21)
        Me.cboEnvHTC.TabIndex = 13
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
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Label1"
        '
        'lblHeatOpt
        '
        Me.lblHeatOpt.BackColor = System.Drawing.SystemColors.Control
        Me.lblHeatOpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeatOpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeatOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeatOpt.Location = New System.Drawing.Point(12, 24)
        Me.lblHeatOpt.Name = "lblHeatOpt"
        Me.lblHeatOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHeatOpt.Size = New System.Drawing.Size(145, 17)
        Me.lblHeatOpt.TabIndex = 42
        Me.lblHeatOpt.Text = "Thermal specification type:"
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
        Me.lblQr.TabIndex = 41
        Me.lblQr.Text = "Required duty:"
        '
        'LblT_amb_in
        '
        Me.LblT_amb_in.BackColor = System.Drawing.SystemColors.Control
        Me.LblT_amb_in.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblT_amb_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblT_amb_in.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblT_amb_in.Location = New System.Drawing.Point(12, 116)
        Me.LblT_amb_in.Name = "LblT_amb_in"
        Me.LblT_amb_in.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblT_amb_in.Size = New System.Drawing.Size(192, 17)
        Me.LblT_amb_in.TabIndex = 39
        Me.LblT_amb_in.Text = "Inlet ambient temperature:"
        '
        'LblT_amb_out
        '
        Me.LblT_amb_out.BackColor = System.Drawing.SystemColors.Control
        Me.LblT_amb_out.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblT_amb_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblT_amb_out.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblT_amb_out.Location = New System.Drawing.Point(12, 137)
        Me.LblT_amb_out.Name = "LblT_amb_out"
        Me.LblT_amb_out.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblT_amb_out.Size = New System.Drawing.Size(145, 17)
        Me.LblT_amb_out.TabIndex = 38
        Me.LblT_amb_out.Text = "Outlet ambient temperature:"
        '
        'LblQ_Flux_l
        '
        Me.LblQ_Flux_l.BackColor = System.Drawing.SystemColors.Control
        Me.LblQ_Flux_l.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblQ_Flux_l.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQ_Flux_l.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblQ_Flux_l.Location = New System.Drawing.Point(12, 204)
        Me.LblQ_Flux_l.Name = "LblQ_Flux_l"
        Me.LblQ_Flux_l.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblQ_Flux_l.Size = New System.Drawing.Size(70, 17)
        Me.LblQ_Flux_l.TabIndex = 37
        Me.LblQ_Flux_l.Text = "Heat flux:"
        '
        'LblMass_eqp
        '
        Me.LblMass_eqp.BackColor = System.Drawing.SystemColors.Control
        Me.LblMass_eqp.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMass_eqp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMass_eqp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblMass_eqp.Location = New System.Drawing.Point(12, 258)
        Me.LblMass_eqp.Name = "LblMass_eqp"
        Me.LblMass_eqp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMass_eqp.Size = New System.Drawing.Size(109, 17)
        Me.LblMass_eqp.TabIndex = 36
        Me.LblMass_eqp.Text = "Pipe wall mass:"
        '
        'LblCp_eqp
        '
        Me.LblCp_eqp.BackColor = System.Drawing.SystemColors.Control
        Me.LblCp_eqp.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCp_eqp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCp_eqp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCp_eqp.Location = New System.Drawing.Point(12, 279)
        Me.LblCp_eqp.Name = "LblCp_eqp"
        Me.LblCp_eqp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCp_eqp.Size = New System.Drawing.Size(145, 17)
        Me.LblCp_eqp.TabIndex = 35
        Me.LblCp_eqp.Text = "Pipe wall heat capacity:"
        '
        'lblWallHTC
        '
        Me.lblWallHTC.BackColor = System.Drawing.SystemColors.Control
        Me.lblWallHTC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWallHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWallHTC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWallHTC.Location = New System.Drawing.Point(12, 95)
        Me.lblWallHTC.Name = "lblWallHTC"
        Me.lblWallHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWallHTC.Size = New System.Drawing.Size(153, 17)
        Me.lblWallHTC.TabIndex = 34
        Me.lblWallHTC.Text = "Wall heat transfer coeff:"
        '
        'lblEnvHTC
        '
        Me.lblEnvHTC.BackColor = System.Drawing.SystemColors.Control
        Me.lblEnvHTC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnvHTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnvHTC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnvHTC.Location = New System.Drawing.Point(12, 74)
        Me.lblEnvHTC.Name = "lblEnvHTC"
        Me.lblEnvHTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnvHTC.Size = New System.Drawing.Size(153, 17)
        Me.lblEnvHTC.TabIndex = 33
        Me.lblEnvHTC.Text = "Env. heat transfer coeff:"
        '
        'Lbluht
        '
        Me.Lbluht.BackColor = System.Drawing.SystemColors.Control
        Me.Lbluht.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbluht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbluht.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbluht.Location = New System.Drawing.Point(12, 75)
        Me.Lbluht.Name = "Lbluht"
        Me.Lbluht.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbluht.Size = New System.Drawing.Size(153, 17)
        Me.Lbluht.TabIndex = 40
        Me.Lbluht.Text = "Overall heat transfer coeff:"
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
        Me.optflange.Size = New System.Drawing.Size(101, 25)
        Me.optflange.TabIndex = 99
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
        Me.optscrewed.Location = New System.Drawing.Point(10, 34)
        Me.optscrewed.Name = "optscrewed"
        Me.optscrewed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optscrewed.Size = New System.Drawing.Size(69, 25)
        Me.optscrewed.TabIndex = 98
        Me.optscrewed.TabStop = True
        Me.optscrewed.Tag = "Screwed"
        Me.optscrewed.Text = "Screwed"
        Me.optscrewed.UseVisualStyleBackColor = False
        '
        'frmFitSet
        '
        Me.frmFitSet.BackColor = System.Drawing.SystemColors.Control
        Me.frmFitSet.Controls.Add(Me.optflange)
        Me.frmFitSet.Controls.Add(Me.optscrewed)
        Me.frmFitSet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmFitSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmFitSet.Location = New System.Drawing.Point(8, 40)
        Me.frmFitSet.Name = "frmFitSet"
        Me.frmFitSet.Padding = New System.Windows.Forms.Padding(0)
        Me.frmFitSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmFitSet.Size = New System.Drawing.Size(327, 63)
        Me.frmFitSet.TabIndex = 97
        Me.frmFitSet.TabStop = False
        Me.frmFitSet.Text = "Connection Type"
        '
        'lblrunstat
        '
        Me.lblrunstat.BackColor = System.Drawing.SystemColors.Control
        Me.lblrunstat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblrunstat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblrunstat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblrunstat.Location = New System.Drawing.Point(8, 378)
        Me.lblrunstat.Name = "lblrunstat"
        Me.lblrunstat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblrunstat.Size = New System.Drawing.Size(198, 57)
        Me.lblrunstat.TabIndex = 118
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
        Me.txtMisc.TabIndex = 79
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
        Me.Lblmisc.TabIndex = 80
        Me.Lblmisc.Text = "L/D:"
        '
        'chkFitCalc
        '
        Me.chkFitCalc.BackColor = System.Drawing.SystemColors.Control
        Me.chkFitCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFitCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFitCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFitCalc.Location = New System.Drawing.Point(18, 10)
        Me.chkFitCalc.Name = "chkFitCalc"
        Me.chkFitCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFitCalc.Size = New System.Drawing.Size(137, 25)
        Me.chkFitCalc.TabIndex = 60
        Me.chkFitCalc.Text = "Fittings required"
        Me.chkFitCalc.UseVisualStyleBackColor = False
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
        Me.txtVisA.TabIndex = 108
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
        Me.chkLiqVisc.TabIndex = 107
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
        Me.txtVisB.Location = New System.Drawing.Point(40, 73)
        Me.txtVisB.MaxLength = 0
        Me.txtVisB.Name = "txtVisB"
        Me.txtVisB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVisB.Size = New System.Drawing.Size(69, 20)
        Me.txtVisB.TabIndex = 106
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
        Me.LblA.TabIndex = 110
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
        Me.LblB.TabIndex = 109
        Me.LblB.Text = "B:"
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
        Me.frmviscosity.Location = New System.Drawing.Point(8, 32)
        Me.frmviscosity.Name = "frmviscosity"
        Me.frmviscosity.Padding = New System.Windows.Forms.Padding(0)
        Me.frmviscosity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmviscosity.Size = New System.Drawing.Size(327, 111)
        Me.frmviscosity.TabIndex = 105
        Me.frmviscosity.TabStop = False
        Me.frmviscosity.Text = "Liquid Viscosity"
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
        Me.chkVapVisc.TabIndex = 103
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
        Me.txtVapVisc.TabIndex = 102
        '
        'cboVapViscUOM
        '
        Me.cboVapViscUOM.BackColor = System.Drawing.SystemColors.Window
        Me.cboVapViscUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVapViscUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVapViscUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVapViscUOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVapViscUOM.Location = New System.Drawing.Point(206, 51)
        Me.cboVapViscUOM.Name = "cboVapViscUOM"
        Me.cboVapViscUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVapViscUOM.Size = New System.Drawing.Size(61, 21)
        Me.cboVapViscUOM.TabIndex = 101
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
        Me.LblVapVisc.TabIndex = 104
        Me.LblVapVisc.Text = "Vapor viscosity:"
        '
        'frmviscv
        '
        Me.frmviscv.BackColor = System.Drawing.SystemColors.Control
        Me.frmviscv.Controls.Add(Me.chkVapVisc)
        Me.frmviscv.Controls.Add(Me.txtVapVisc)
        Me.frmviscv.Controls.Add(Me.cboVapViscUOM)
        Me.frmviscv.Controls.Add(Me.LblVapVisc)
        Me.frmviscv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmviscv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmviscv.Location = New System.Drawing.Point(8, 152)
        Me.frmviscv.Name = "frmviscv"
        Me.frmviscv.Padding = New System.Windows.Forms.Padding(0)
        Me.frmviscv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmviscv.Size = New System.Drawing.Size(327, 85)
        Me.frmviscv.TabIndex = 100
        Me.frmviscv.TabStop = False
        Me.frmviscv.Text = "Vapor Viscosity"
        '
        '_sstabconfigure_TabPage4
        '
        Me._sstabconfigure_TabPage4.Controls.Add(Me.frmviscv)
        Me._sstabconfigure_TabPage4.Controls.Add(Me.frmviscosity)
        Me._sstabconfigure_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._sstabconfigure_TabPage4.Name = "_sstabconfigure_TabPage4"
        Me._sstabconfigure_TabPage4.Size = New System.Drawing.Size(337, 343)
        Me._sstabconfigure_TabPage4.TabIndex = 4
        Me._sstabconfigure_TabPage4.Text = "Viscosity"
        '
        'frmMisc
        '
        Me.frmMisc.BackColor = System.Drawing.SystemColors.Control
        Me.frmMisc.Controls.Add(Me.txtMisc)
        Me.frmMisc.Controls.Add(Me.Lblmisc)
        Me.frmMisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMisc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmMisc.Location = New System.Drawing.Point(8, 276)
        Me.frmMisc.Name = "frmMisc"
        Me.frmMisc.Padding = New System.Windows.Forms.Padding(0)
        Me.frmMisc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMisc.Size = New System.Drawing.Size(327, 55)
        Me.frmMisc.TabIndex = 78
        Me.frmMisc.TabStop = False
        Me.frmMisc.Text = "Miscellaneous L/D"
        '
        '_sstabconfigure_TabPage2
        '
        Me._sstabconfigure_TabPage2.Controls.Add(Me.chkFitCalc)
        Me._sstabconfigure_TabPage2.Controls.Add(Me.frmMisc)
        Me._sstabconfigure_TabPage2.Controls.Add(Me.frmNoFit)
        Me._sstabconfigure_TabPage2.Controls.Add(Me.frmFitSet)
        Me._sstabconfigure_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._sstabconfigure_TabPage2.Name = "_sstabconfigure_TabPage2"
        Me._sstabconfigure_TabPage2.Size = New System.Drawing.Size(337, 343)
        Me._sstabconfigure_TabPage2.TabIndex = 2
        Me._sstabconfigure_TabPage2.Text = "Fittings"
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
        Me.frmNoFit.Location = New System.Drawing.Point(8, 110)
        Me.frmNoFit.Name = "frmNoFit"
        Me.frmNoFit.Padding = New System.Windows.Forms.Padding(0)
        Me.frmNoFit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmNoFit.Size = New System.Drawing.Size(327, 159)
        Me.frmNoFit.TabIndex = 81
        Me.frmNoFit.TabStop = False
        Me.frmNoFit.Text = "Number of Fittings"
        '
        'cbobtee
        '
        Me.cbobtee.Location = New System.Drawing.Point(158, 125)
        Me.cbobtee.Name = "cbobtee"
        Me.cbobtee.Size = New System.Drawing.Size(40, 20)
        Me.cbobtee.TabIndex = 101
        '
        'cbostee
        '
        Me.cbostee.Location = New System.Drawing.Point(158, 99)
        Me.cbostee.Name = "cbostee"
        Me.cbostee.Size = New System.Drawing.Size(40, 20)
        Me.cbostee.TabIndex = 100
        '
        'cboelbow
        '
        Me.cboelbow.Location = New System.Drawing.Point(158, 69)
        Me.cboelbow.Name = "cboelbow"
        Me.cboelbow.Size = New System.Drawing.Size(40, 20)
        Me.cboelbow.TabIndex = 99
        '
        'cbobvalve
        '
        Me.cbobvalve.Location = New System.Drawing.Point(158, 43)
        Me.cbobvalve.Name = "cbobvalve"
        Me.cbobvalve.Size = New System.Drawing.Size(40, 20)
        Me.cbobvalve.TabIndex = 98
        '
        'cbogvalve
        '
        Me.cbogvalve.Location = New System.Drawing.Point(158, 19)
        Me.cbogvalve.Name = "cbogvalve"
        Me.cbogvalve.Size = New System.Drawing.Size(40, 20)
        Me.cbogvalve.TabIndex = 97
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
        Me.Lblgvalve.TabIndex = 96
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
        Me.Lblbvalve.Size = New System.Drawing.Size(137, 25)
        Me.Lblbvalve.TabIndex = 95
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
        Me.Lblelbow.TabIndex = 94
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
        Me.Lblstee.TabIndex = 93
        Me.Lblstee.Text = "Number of straight tees:"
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
        Me.Lblbtee.TabIndex = 92
        Me.Lblbtee.Text = "Number of branch tees:"
        '
        'txtDiaPart
        '
        Me.txtDiaPart.AcceptsReturn = True
        Me.txtDiaPart.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiaPart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDiaPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiaPart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDiaPart.Location = New System.Drawing.Point(168, 66)
        Me.txtDiaPart.MaxLength = 0
        Me.txtDiaPart.Name = "txtDiaPart"
        Me.txtDiaPart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDiaPart.Size = New System.Drawing.Size(73, 20)
        Me.txtDiaPart.TabIndex = 8
        '
        'frmPackedBed
        '
        Me.frmPackedBed.BackColor = System.Drawing.SystemColors.Control
        Me.frmPackedBed.Controls.Add(Me.txtDiaPart)
        Me.frmPackedBed.Controls.Add(Me.cboDiaPartUOM)
        Me.frmPackedBed.Controls.Add(Me.txtSphericity)
        Me.frmPackedBed.Controls.Add(Me.txtVoidage)
        Me.frmPackedBed.Controls.Add(Me.lblDiaPart)
        Me.frmPackedBed.Controls.Add(Me.lblSphericity)
        Me.frmPackedBed.Controls.Add(Me.lblVoidage)
        Me.frmPackedBed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPackedBed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPackedBed.Location = New System.Drawing.Point(8, 221)
        Me.frmPackedBed.Name = "frmPackedBed"
        Me.frmPackedBed.Padding = New System.Windows.Forms.Padding(0)
        Me.frmPackedBed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPackedBed.Size = New System.Drawing.Size(327, 104)
        Me.frmPackedBed.TabIndex = 4
        Me.frmPackedBed.TabStop = False
        Me.frmPackedBed.Text = "Packed bed parameters"
        '
        'cboDiaPartUOM
        '
        Me.cboDiaPartUOM.BackColor = System.Drawing.SystemColors.Window
        Me.cboDiaPartUOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDiaPartUOM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiaPartUOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDiaPartUOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDiaPartUOM.Location = New System.Drawing.Point(244, 66)
        Me.cboDiaPartUOM.Name = "cboDiaPartUOM"
        Me.cboDiaPartUOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDiaPartUOM.Size = New System.Drawing.Size(61, 21)
        Me.cboDiaPartUOM.TabIndex = 7
        '
        'txtSphericity
        '
        Me.txtSphericity.AcceptsReturn = True
        Me.txtSphericity.BackColor = System.Drawing.SystemColors.Window
        Me.txtSphericity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSphericity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSphericity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSphericity.Location = New System.Drawing.Point(168, 45)
        Me.txtSphericity.MaxLength = 0
        Me.txtSphericity.Name = "txtSphericity"
        Me.txtSphericity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSphericity.Size = New System.Drawing.Size(73, 20)
        Me.txtSphericity.TabIndex = 6
        '
        'txtVoidage
        '
        Me.txtVoidage.AcceptsReturn = True
        Me.txtVoidage.BackColor = System.Drawing.SystemColors.Window
        Me.txtVoidage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVoidage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoidage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVoidage.Location = New System.Drawing.Point(168, 24)
        Me.txtVoidage.MaxLength = 0
        Me.txtVoidage.Name = "txtVoidage"
        Me.txtVoidage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVoidage.Size = New System.Drawing.Size(73, 20)
        Me.txtVoidage.TabIndex = 5
        '
        'lblDiaPart
        '
        Me.lblDiaPart.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiaPart.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDiaPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiaPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiaPart.Location = New System.Drawing.Point(16, 68)
        Me.lblDiaPart.Name = "lblDiaPart"
        Me.lblDiaPart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDiaPart.Size = New System.Drawing.Size(105, 17)
        Me.lblDiaPart.TabIndex = 11
        Me.lblDiaPart.Text = "Particle diameter:"
        '
        'lblSphericity
        '
        Me.lblSphericity.BackColor = System.Drawing.SystemColors.Control
        Me.lblSphericity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSphericity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSphericity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSphericity.Location = New System.Drawing.Point(16, 47)
        Me.lblSphericity.Name = "lblSphericity"
        Me.lblSphericity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSphericity.Size = New System.Drawing.Size(133, 17)
        Me.lblSphericity.TabIndex = 10
        Me.lblSphericity.Text = "Sphericity:"
        '
        'lblVoidage
        '
        Me.lblVoidage.BackColor = System.Drawing.SystemColors.Control
        Me.lblVoidage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVoidage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVoidage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVoidage.Location = New System.Drawing.Point(16, 26)
        Me.lblVoidage.Name = "lblVoidage"
        Me.lblVoidage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVoidage.Size = New System.Drawing.Size(89, 17)
        Me.lblVoidage.TabIndex = 9
        Me.lblVoidage.Text = "Voidage:"
        '
        '_sstabconfigure_TabPage1
        '
        Me._sstabconfigure_TabPage1.Controls.Add(Me.frmPackedBed)
        Me._sstabconfigure_TabPage1.Controls.Add(Me.Frmsettings)
        Me._sstabconfigure_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._sstabconfigure_TabPage1.Name = "_sstabconfigure_TabPage1"
        Me._sstabconfigure_TabPage1.Size = New System.Drawing.Size(337, 343)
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
        Me.Frmsettings.Location = New System.Drawing.Point(8, 22)
        Me.Frmsettings.Name = "Frmsettings"
        Me.Frmsettings.Padding = New System.Windows.Forms.Padding(0)
        Me.Frmsettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frmsettings.Size = New System.Drawing.Size(327, 189)
        Me.Frmsettings.TabIndex = 61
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
        Me.cbolengthuom.TabIndex = 72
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
        Me.txtLength.TabIndex = 71
        '
        'cbodiamuom
        '
        Me.cbodiamuom.BackColor = System.Drawing.SystemColors.Window
        Me.cbodiamuom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbodiamuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbodiamuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbodiamuom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbodiamuom.Location = New System.Drawing.Point(244, 45)
        Me.cbodiamuom.Name = "cbodiamuom"
        Me.cbodiamuom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbodiamuom.Size = New System.Drawing.Size(61, 21)
        Me.cbodiamuom.TabIndex = 70
        '
        'txtDiam
        '
        Me.txtDiam.AcceptsReturn = True
        Me.txtDiam.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiam.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDiam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDiam.Location = New System.Drawing.Point(168, 45)
        Me.txtDiam.MaxLength = 0
        Me.txtDiam.Name = "txtDiam"
        Me.txtDiam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDiam.Size = New System.Drawing.Size(73, 20)
        Me.txtDiam.TabIndex = 69
        '
        'cboangleuom
        '
        Me.cboangleuom.BackColor = System.Drawing.SystemColors.Window
        Me.cboangleuom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboangleuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboangleuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboangleuom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboangleuom.Location = New System.Drawing.Point(244, 66)
        Me.cboangleuom.Name = "cboangleuom"
        Me.cboangleuom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboangleuom.Size = New System.Drawing.Size(61, 21)
        Me.cboangleuom.TabIndex = 68
        '
        'txtangle
        '
        Me.txtangle.AcceptsReturn = True
        Me.txtangle.BackColor = System.Drawing.SystemColors.Window
        Me.txtangle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtangle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtangle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtangle.Location = New System.Drawing.Point(168, 66)
        Me.txtangle.MaxLength = 0
        Me.txtangle.Name = "txtangle"
        Me.txtangle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtangle.Size = New System.Drawing.Size(73, 20)
        Me.txtangle.TabIndex = 67
        '
        'cboruffuom
        '
        Me.cboruffuom.BackColor = System.Drawing.SystemColors.Window
        Me.cboruffuom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboruffuom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboruffuom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboruffuom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboruffuom.Location = New System.Drawing.Point(244, 87)
        Me.cboruffuom.Name = "cboruffuom"
        Me.cboruffuom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboruffuom.Size = New System.Drawing.Size(61, 21)
        Me.cboruffuom.TabIndex = 66
        '
        'txtruff
        '
        Me.txtruff.AcceptsReturn = True
        Me.txtruff.BackColor = System.Drawing.SystemColors.Window
        Me.txtruff.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtruff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtruff.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtruff.Location = New System.Drawing.Point(168, 87)
        Me.txtruff.MaxLength = 0
        Me.txtruff.Name = "txtruff"
        Me.txtruff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtruff.Size = New System.Drawing.Size(73, 20)
        Me.txtruff.TabIndex = 65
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
        Me.cbodiamoutuom.TabIndex = 64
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
        Me.txtdiamout.TabIndex = 63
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
        Me.chkdiamconst.TabIndex = 62
        Me.chkdiamconst.Text = "Pipe diameter varies along the length"
        Me.chkdiamconst.UseVisualStyleBackColor = False
        '
        'lbllength
        '
        Me.lbllength.BackColor = System.Drawing.SystemColors.Control
        Me.lbllength.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbllength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbllength.Location = New System.Drawing.Point(16, 26)
        Me.lbllength.Name = "lbllength"
        Me.lbllength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbllength.Size = New System.Drawing.Size(89, 17)
        Me.lbllength.TabIndex = 77
        Me.lbllength.Text = "Pipe length:"
        '
        'lbldiam
        '
        Me.lbldiam.BackColor = System.Drawing.SystemColors.Control
        Me.lbldiam.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldiam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldiam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbldiam.Location = New System.Drawing.Point(16, 47)
        Me.lbldiam.Name = "lbldiam"
        Me.lbldiam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldiam.Size = New System.Drawing.Size(133, 17)
        Me.lbldiam.TabIndex = 76
        Me.lbldiam.Text = "Pipe inlet inner diameter:"
        '
        'lblangle
        '
        Me.lblangle.BackColor = System.Drawing.SystemColors.Control
        Me.lblangle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblangle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblangle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblangle.Location = New System.Drawing.Point(16, 68)
        Me.lblangle.Name = "lblangle"
        Me.lblangle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblangle.Size = New System.Drawing.Size(105, 17)
        Me.lblangle.TabIndex = 75
        Me.lblangle.Text = "Pipe angle:"
        '
        'lblruff
        '
        Me.lblruff.BackColor = System.Drawing.SystemColors.Control
        Me.lblruff.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblruff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblruff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblruff.Location = New System.Drawing.Point(16, 89)
        Me.lblruff.Name = "lblruff"
        Me.lblruff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblruff.Size = New System.Drawing.Size(105, 17)
        Me.lblruff.TabIndex = 74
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
        Me.Lbldiamout.TabIndex = 73
        Me.Lbldiamout.Text = "Pipe outlet inner diameter:"
        '
        'Txtnpts
        '
        Me.Txtnpts.AcceptsReturn = True
        Me.Txtnpts.BackColor = System.Drawing.SystemColors.Window
        Me.Txtnpts.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Txtnpts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Txtnpts.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Txtnpts.Location = New System.Drawing.Point(168, 24)
        Me.Txtnpts.MaxLength = 0
        Me.Txtnpts.Name = "Txtnpts"
        Me.Txtnpts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Txtnpts.Size = New System.Drawing.Size(119, 20)
        Me.Txtnpts.TabIndex = 53
        '
        'cbomomtype
        '
        Me.cbomomtype.BackColor = System.Drawing.SystemColors.Window
        Me.cbomomtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbomomtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbomomtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbomomtype.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbomomtype.Location = New System.Drawing.Point(168, 45)
        Me.cbomomtype.Name = "cbomomtype"
        Me.cbomomtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbomomtype.Size = New System.Drawing.Size(119, 21)
        Me.cbomomtype.TabIndex = 52
        '
        'frmSolutionMethods
        '
        Me.frmSolutionMethods.BackColor = System.Drawing.SystemColors.Control
        Me.frmSolutionMethods.Controls.Add(Me.Txtnpts)
        Me.frmSolutionMethods.Controls.Add(Me.cbomomtype)
        Me.frmSolutionMethods.Controls.Add(Me.cboflowtyp)
        Me.frmSolutionMethods.Controls.Add(Me.cbohldtyp)
        Me.frmSolutionMethods.Controls.Add(Me.cbofrictyp)
        Me.frmSolutionMethods.Controls.Add(Me.ChkPFReffect)
        Me.frmSolutionMethods.Controls.Add(Me.cboDiscMeth)
        Me.frmSolutionMethods.Controls.Add(Me.chkChokingCalc)
        Me.frmSolutionMethods.Controls.Add(Me.chkPackedBed)
        Me.frmSolutionMethods.Controls.Add(Me.lblfrictyp)
        Me.frmSolutionMethods.Controls.Add(Me.Lblnpts)
        Me.frmSolutionMethods.Controls.Add(Me.Lblmomtype)
        Me.frmSolutionMethods.Controls.Add(Me.Lblflowtyp)
        Me.frmSolutionMethods.Controls.Add(Me.Lblhldtyp)
        Me.frmSolutionMethods.Controls.Add(Me.lblDiscMeth)
        Me.frmSolutionMethods.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmSolutionMethods.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSolutionMethods.Location = New System.Drawing.Point(8, 132)
        Me.frmSolutionMethods.Name = "frmSolutionMethods"
        Me.frmSolutionMethods.Padding = New System.Windows.Forms.Padding(0)
        Me.frmSolutionMethods.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSolutionMethods.Size = New System.Drawing.Size(327, 200)
        Me.frmSolutionMethods.TabIndex = 44
        Me.frmSolutionMethods.TabStop = False
        Me.frmSolutionMethods.Text = "Solution Method Options"
        '
        'cboflowtyp
        '
        Me.cboflowtyp.BackColor = System.Drawing.SystemColors.Window
        Me.cboflowtyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboflowtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboflowtyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboflowtyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboflowtyp.Location = New System.Drawing.Point(168, 66)
        Me.cboflowtyp.Name = "cboflowtyp"
        Me.cboflowtyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboflowtyp.Size = New System.Drawing.Size(119, 21)
        Me.cboflowtyp.TabIndex = 51
        '
        'cbohldtyp
        '
        Me.cbohldtyp.BackColor = System.Drawing.SystemColors.Window
        Me.cbohldtyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbohldtyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbohldtyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbohldtyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbohldtyp.Location = New System.Drawing.Point(168, 87)
        Me.cbohldtyp.Name = "cbohldtyp"
        Me.cbohldtyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbohldtyp.Size = New System.Drawing.Size(119, 21)
        Me.cbohldtyp.TabIndex = 50
        '
        'cbofrictyp
        '
        Me.cbofrictyp.BackColor = System.Drawing.SystemColors.Window
        Me.cbofrictyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbofrictyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbofrictyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbofrictyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbofrictyp.Location = New System.Drawing.Point(168, 108)
        Me.cbofrictyp.Name = "cbofrictyp"
        Me.cbofrictyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbofrictyp.Size = New System.Drawing.Size(119, 21)
        Me.cbofrictyp.TabIndex = 49
        '
        'ChkPFReffect
        '
        Me.ChkPFReffect.BackColor = System.Drawing.SystemColors.Control
        Me.ChkPFReffect.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkPFReffect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPFReffect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPFReffect.Location = New System.Drawing.Point(16, 174)
        Me.ChkPFReffect.Name = "ChkPFReffect"
        Me.ChkPFReffect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPFReffect.Size = New System.Drawing.Size(134, 17)
        Me.ChkPFReffect.TabIndex = 48
        Me.ChkPFReffect.Text = "Model pipe time delay"
        Me.ChkPFReffect.UseVisualStyleBackColor = False
        '
        'cboDiscMeth
        '
        Me.cboDiscMeth.BackColor = System.Drawing.SystemColors.Window
        Me.cboDiscMeth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDiscMeth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDiscMeth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDiscMeth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDiscMeth.Location = New System.Drawing.Point(168, 129)
        Me.cboDiscMeth.Name = "cboDiscMeth"
        Me.cboDiscMeth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDiscMeth.Size = New System.Drawing.Size(119, 21)
        Me.cboDiscMeth.TabIndex = 47
        '
        'chkChokingCalc
        '
        Me.chkChokingCalc.BackColor = System.Drawing.SystemColors.Control
        Me.chkChokingCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkChokingCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChokingCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChokingCalc.Location = New System.Drawing.Point(168, 174)
        Me.chkChokingCalc.Name = "chkChokingCalc"
        Me.chkChokingCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkChokingCalc.Size = New System.Drawing.Size(134, 17)
        Me.chkChokingCalc.TabIndex = 46
        Me.chkChokingCalc.Text = "Model choked flow"
        Me.chkChokingCalc.UseVisualStyleBackColor = False
        '
        'chkPackedBed
        '
        Me.chkPackedBed.BackColor = System.Drawing.SystemColors.Control
        Me.chkPackedBed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPackedBed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPackedBed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPackedBed.Location = New System.Drawing.Point(16, 152)
        Me.chkPackedBed.Name = "chkPackedBed"
        Me.chkPackedBed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPackedBed.Size = New System.Drawing.Size(134, 17)
        Me.chkPackedBed.TabIndex = 45
        Me.chkPackedBed.Text = "Packed bed"
        Me.chkPackedBed.UseVisualStyleBackColor = False
        '
        'lblfrictyp
        '
        Me.lblfrictyp.BackColor = System.Drawing.SystemColors.Control
        Me.lblfrictyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblfrictyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfrictyp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblfrictyp.Location = New System.Drawing.Point(16, 110)
        Me.lblfrictyp.Name = "lblfrictyp"
        Me.lblfrictyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblfrictyp.Size = New System.Drawing.Size(133, 17)
        Me.lblfrictyp.TabIndex = 59
        Me.lblfrictyp.Text = "Friction correlation:"
        '
        'Lblnpts
        '
        Me.Lblnpts.BackColor = System.Drawing.SystemColors.Control
        Me.Lblnpts.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lblnpts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblnpts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lblnpts.Location = New System.Drawing.Point(16, 26)
        Me.Lblnpts.Name = "Lblnpts"
        Me.Lblnpts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lblnpts.Size = New System.Drawing.Size(121, 17)
        Me.Lblnpts.TabIndex = 58
        Me.Lblnpts.Text = "Number of segments:"
        '
        'Lblmomtype
        '
        Me.Lblmomtype.BackColor = System.Drawing.SystemColors.Control
        Me.Lblmomtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lblmomtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblmomtype.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lblmomtype.Location = New System.Drawing.Point(16, 47)
        Me.Lblmomtype.Name = "Lblmomtype"
        Me.Lblmomtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lblmomtype.Size = New System.Drawing.Size(133, 17)
        Me.Lblmomtype.TabIndex = 57
        Me.Lblmomtype.Text = "Momentum balance:"
        '
        'Lblflowtyp
        '
        Me.Lblflowtyp.BackColor = System.Drawing.SystemColors.Control
        Me.Lblflowtyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lblflowtyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblflowtyp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lblflowtyp.Location = New System.Drawing.Point(16, 68)
        Me.Lblflowtyp.Name = "Lblflowtyp"
        Me.Lblflowtyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lblflowtyp.Size = New System.Drawing.Size(149, 17)
        Me.Lblflowtyp.TabIndex = 56
        Me.Lblflowtyp.Text = "Flow type:"
        '
        'Lblhldtyp
        '
        Me.Lblhldtyp.BackColor = System.Drawing.SystemColors.Control
        Me.Lblhldtyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lblhldtyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblhldtyp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lblhldtyp.Location = New System.Drawing.Point(16, 89)
        Me.Lblhldtyp.Name = "Lblhldtyp"
        Me.Lblhldtyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lblhldtyp.Size = New System.Drawing.Size(145, 17)
        Me.Lblhldtyp.TabIndex = 55
        Me.Lblhldtyp.Text = "Holdup correlation:"
        '
        'lblDiscMeth
        '
        Me.lblDiscMeth.BackColor = System.Drawing.SystemColors.Control
        Me.lblDiscMeth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDiscMeth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscMeth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDiscMeth.Location = New System.Drawing.Point(16, 131)
        Me.lblDiscMeth.Name = "lblDiscMeth"
        Me.lblDiscMeth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDiscMeth.Size = New System.Drawing.Size(133, 17)
        Me.lblDiscMeth.TabIndex = 54
        Me.lblDiscMeth.Text = "Discretization method:"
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
        Me.lblValidPhase.TabIndex = 116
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
        Me.lblcomp.TabIndex = 115
        Me.lblcomp.Text = "Property componentlist:"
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
        Me.FrmMain.Location = New System.Drawing.Point(9, 7)
        Me.FrmMain.Name = "FrmMain"
        Me.FrmMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrmMain.Size = New System.Drawing.Size(357, 453)
        Me.FrmMain.TabIndex = 1
        Me.FrmMain.Text = "Pipe Configuration"
        '
        'cmdInitial
        '
        Me.cmdInitial.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInitial.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInitial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInitial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdInitial.Location = New System.Drawing.Point(212, 376)
        Me.cmdInitial.Name = "cmdInitial"
        Me.cmdInitial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInitial.Size = New System.Drawing.Size(65, 23)
        Me.cmdInitial.TabIndex = 2
        Me.cmdInitial.Text = "Initialize"
        Me.cmdInitial.UseVisualStyleBackColor = False
        '
        'cmdhelp
        '
        Me.cmdhelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdhelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdhelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdhelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdhelp.Location = New System.Drawing.Point(282, 376)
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
        Me.sstabconfigure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstabconfigure.ItemSize = New System.Drawing.Size(42, 18)
        Me.sstabconfigure.Location = New System.Drawing.Point(4, 4)
        Me.sstabconfigure.Name = "sstabconfigure"
        Me.sstabconfigure.SelectedIndex = 2
        Me.sstabconfigure.Size = New System.Drawing.Size(345, 369)
        Me.sstabconfigure.TabIndex = 3
        '
        '_sstabconfigure_TabPage0
        '
        Me._sstabconfigure_TabPage0.Controls.Add(Me.Frmparam)
        Me._sstabconfigure_TabPage0.Controls.Add(Me.frmSolutionMethods)
        Me._sstabconfigure_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._sstabconfigure_TabPage0.Name = "_sstabconfigure_TabPage0"
        Me._sstabconfigure_TabPage0.Size = New System.Drawing.Size(337, 343)
        Me._sstabconfigure_TabPage0.TabIndex = 0
        Me._sstabconfigure_TabPage0.Text = "Options"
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
        Me.Frmparam.Location = New System.Drawing.Point(8, 16)
        Me.Frmparam.Name = "Frmparam"
        Me.Frmparam.Padding = New System.Windows.Forms.Padding(0)
        Me.Frmparam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frmparam.Size = New System.Drawing.Size(327, 109)
        Me.Frmparam.TabIndex = 111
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
        Me.cboPipMeth.Location = New System.Drawing.Point(168, 66)
        Me.cboPipMeth.Name = "cboPipMeth"
        Me.cboPipMeth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPipMeth.Size = New System.Drawing.Size(119, 21)
        Me.cboPipMeth.TabIndex = 114
        '
        'cboValidPhases
        '
        Me.cboValidPhases.BackColor = System.Drawing.SystemColors.Window
        Me.cboValidPhases.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboValidPhases.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboValidPhases.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboValidPhases.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboValidPhases.Location = New System.Drawing.Point(168, 45)
        Me.cboValidPhases.Name = "cboValidPhases"
        Me.cboValidPhases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboValidPhases.Size = New System.Drawing.Size(119, 21)
        Me.cboValidPhases.TabIndex = 113
        '
        'cboComponentList
        '
        Me.cboComponentList.BackColor = System.Drawing.SystemColors.Window
        Me.cboComponentList.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboComponentList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComponentList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboComponentList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboComponentList.Location = New System.Drawing.Point(168, 24)
        Me.cboComponentList.Name = "cboComponentList"
        Me.cboComponentList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboComponentList.Size = New System.Drawing.Size(119, 21)
        Me.cboComponentList.TabIndex = 112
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
        Me.lblPipMeth.TabIndex = 117
        Me.lblPipMeth.Text = "Solution method:"
        '
        'Pipeconf3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.FrmMain)
        Me.Name = "Pipeconf3"
        Me.Size = New System.Drawing.Size(375, 463)
        Me._sstabconfigure_TabPage3.ResumeLayout(False)
        Me.frmthspec.ResumeLayout(False)
        Me.frmthspec.PerformLayout()
        Me.frmFitSet.ResumeLayout(False)
        Me.frmviscosity.ResumeLayout(False)
        Me.frmviscosity.PerformLayout()
        Me.frmviscv.ResumeLayout(False)
        Me.frmviscv.PerformLayout()
        Me._sstabconfigure_TabPage4.ResumeLayout(False)
        Me.frmMisc.ResumeLayout(False)
        Me.frmMisc.PerformLayout()
        Me._sstabconfigure_TabPage2.ResumeLayout(False)
        Me.frmNoFit.ResumeLayout(False)
        CType(Me.cbobtee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbostee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboelbow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbobvalve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbogvalve, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmPackedBed.ResumeLayout(False)
        Me.frmPackedBed.PerformLayout()
        Me._sstabconfigure_TabPage1.ResumeLayout(False)
        Me.Frmsettings.ResumeLayout(False)
        Me.Frmsettings.PerformLayout()
        Me.frmSolutionMethods.ResumeLayout(False)
        Me.frmSolutionMethods.PerformLayout()
        Me.FrmMain.ResumeLayout(False)
        Me.sstabconfigure.ResumeLayout(False)
        Me._sstabconfigure_TabPage0.ResumeLayout(False)
        Me.Frmparam.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
