Imports Infragistics.Win.UltraWinGrid
Imports DynamicsShared
Imports Infragistics.Win

Partial Public Class Pipeconf
    Inherits DynamicsShared.UserControlBase

    ''' <summary>
    ''' Every control is declared WithEvents, so methods of this class can bind to it with Handles
    ''' clauses. Assigning a new instance to one of these fields moves those handlers to the new
    ''' control, and assigning Nothing detaches them.
    ''' </summary>
    Public WithEvents _sstabconfigure_TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Every field starts as Nothing until code assigns a control to it, so reading any of them
    ''' earlier throws a NullReferenceException, and a Handles-bound method cannot fire for a field
    ''' that is still Nothing.
    ''' </summary>
    Public WithEvents Frmsettings As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' From here to chkdiamconst the declarations come as five pairs, each a ComboBox followed by
    ''' the TextBox whose name shares its stem, such as cbolengthuom then txtLength; the five Labels
    ''' after chkdiamconst repeat the same stems.
    ''' </summary>
    Public WithEvents cbolengthuom As System.Windows.Forms.ComboBox
    Public WithEvents txtLength As System.Windows.Forms.TextBox
    Public WithEvents cbodiamuom As System.Windows.Forms.ComboBox
    Public WithEvents txtDiam As System.Windows.Forms.TextBox
    Public WithEvents cboangleuom As System.Windows.Forms.ComboBox
    Public WithEvents txtangle As System.Windows.Forms.TextBox
    Public WithEvents cboruffuom As System.Windows.Forms.ComboBox
    Public WithEvents txtruff As System.Windows.Forms.TextBox
    Public WithEvents cbodiamoutuom As System.Windows.Forms.ComboBox
    Public WithEvents txtdiamout As System.Windows.Forms.TextBox
    Public WithEvents chkdiamconst As System.Windows.Forms.CheckBox
    Public WithEvents lbllength As System.Windows.Forms.Label
    Public WithEvents lbldiam As System.Windows.Forms.Label
    Public WithEvents lblangle As System.Windows.Forms.Label
    Public WithEvents lblruff As System.Windows.Forms.Label
    Public WithEvents Lbldiamout As System.Windows.Forms.Label
    Public WithEvents _sstabconfigure_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents frmFitSet As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' optflange and optscrewed are the only RadioButton fields in the class; their types fix
    ''' nothing about whether the two exclude each other, since Windows Forms groups radio buttons
    ''' by the container they are placed in.
    ''' </summary>
    Public WithEvents optflange As System.Windows.Forms.RadioButton
    Public WithEvents optscrewed As System.Windows.Forms.RadioButton
    Public WithEvents frmNoFit As System.Windows.Forms.GroupBox
    Public WithEvents Lblbtee As System.Windows.Forms.Label
    Public WithEvents frmMisc As System.Windows.Forms.GroupBox
    Public WithEvents txtMisc As System.Windows.Forms.TextBox
    Public WithEvents Lblmisc As System.Windows.Forms.Label
    Public WithEvents chkFitCalc As System.Windows.Forms.CheckBox
    Public WithEvents _sstabconfigure_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents frmviscv As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' As in the settings group, each CheckBox here comes before the TextBox and Label that share
    ''' its stem, chkVapVisc before txtVapVisc and LblVapVisc, while chkLiqVisc sits between txtVisA
    ''' and txtVisB.
    ''' </summary>
    Public WithEvents chkVapVisc As System.Windows.Forms.CheckBox
    Public WithEvents txtVapVisc As System.Windows.Forms.TextBox
    Public WithEvents LblVapVisc As System.Windows.Forms.Label
    Public WithEvents frmviscosity As System.Windows.Forms.GroupBox
    Public WithEvents txtVisA As System.Windows.Forms.TextBox
    Public WithEvents chkLiqVisc As System.Windows.Forms.CheckBox
    Public WithEvents txtVisB As System.Windows.Forms.TextBox
    Public WithEvents LblA As System.Windows.Forms.Label
    Public WithEvents LblB As System.Windows.Forms.Label
    ''' <summary>
    ''' lblrunstat is a Label, so it only shows text; being Public, any code holding this control
    ''' can set that text.
    ''' </summary>
    Public WithEvents lblrunstat As System.Windows.Forms.Label

    ''' <summary>
    ''' These fields are also WithEvents, so the Handles rule above applies to them as well.
    ''' </summary>
    Public WithEvents ChkPFReffect As System.Windows.Forms.CheckBox
    Public WithEvents lblfrictyp As System.Windows.Forms.Label
    Public WithEvents Lblnpts As System.Windows.Forms.Label
    Public WithEvents Lblmomtype As System.Windows.Forms.Label
    Public WithEvents Lblmomcalc As System.Windows.Forms.Label
    Public WithEvents Lblhldtyp As System.Windows.Forms.Label
    Public WithEvents Frmparam As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each of the three ComboBox fields declared here has a Label with a matching stem after it:
    ''' cboPipMeth with lblPipMeth, cboValidPhases with lblValidPhase and cboComponentList with
    ''' lblcomp.
    ''' </summary>
    Public WithEvents cboPipMeth As System.Windows.Forms.ComboBox
    Public WithEvents cboValidPhases As System.Windows.Forms.ComboBox
    Public WithEvents cboComponentList As System.Windows.Forms.ComboBox
    Public WithEvents lblPipMeth As System.Windows.Forms.Label
    Public WithEvents lblValidPhase As System.Windows.Forms.Label
    Public WithEvents lblcomp As System.Windows.Forms.Label

End Class
