' Declares part of this window's control fields as Friend WithEvents references to Windows Forms,
' charting and PowerPacks controls, so that handlers in the same class can bind to them with
' Handles clauses and other code in the assembly can reach them. The names are grouped by the
' suffixes T2 and T1. A declaration here creates no control: each field stays Nothing until an
' instance is assigned, and touching it before then raises a NullReferenceException.
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-bound
    ''' handlers from the old instance to the new one. Setting a field to Nothing detaches those
    ''' handlers.
    ''' </summary>
    Friend WithEvents CheckBox_Y_Mg_T2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Ymg_T2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Mgr_T2 As System.Windows.Forms.Label
    Friend WithEvents Label_Isp_T2 As System.Windows.Forms.Label
    Friend WithEvents Label_Ito_T2 As System.Windows.Forms.Label
    Friend WithEvents Label_M_LEVEL_T2 As System.Windows.Forms.Label
    Friend WithEvents Label_Tburn_T2 As System.Windows.Forms.Label
    Friend WithEvents Label_Favg_T2 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label_Fmax_T2 As System.Windows.Forms.Label
    Friend WithEvents Label_CLASS_T2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_CHC_T2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CHB_T2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CHA_T2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CHT_T2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button_RESET_T2 As System.Windows.Forms.Button
    Friend WithEvents Button_IMG_T2 As System.Windows.Forms.Button
    Friend WithEvents Button_OPEN_T2 As System.Windows.Forms.Button
    Friend WithEvents Button_PLOT_T2 As System.Windows.Forms.Button
    ''' <summary>
    ''' PowerPacks line shapes are not controls themselves. A LineShape is drawn only when its
    ''' Parent is a ShapeContainer, and that container is hosted as a control on a parent surface.
    ''' </summary>
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' A TabPage only displays controls added to its own Controls collection, so the controls below
    ''' appear on this page only when they are placed there.
    ''' </summary>
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The Chart type comes from the System.Windows.Forms.DataVisualization assembly, which the
    ''' project must reference for this field to compile.
    ''' </summary>
    Friend WithEvents Chart_T1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents CheckBox_INCREMENTAL_T1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_WAIVER_T1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a string. Any numeric use of these boxes, such as the limits and
    ''' coefficients below, needs parsing that copes with empty or non-numeric text.
    ''' </summary>
    Friend WithEvents TextBox_STEADY_STATE_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_INCREMENTS_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_WAIVER_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Ymax_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Ymin_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_NOTES_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_T_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_C_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_B_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_A_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MGR_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TRIG_PORT_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TEST_N_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TEST_NAME_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Xmax_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Xmin_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_INPUT_T1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_OUTPUT_T1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_X_Mg_T1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Xmg_T1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_TFmax_T1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Y_Mg_T1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Ymg_T1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Mgr_T1 As System.Windows.Forms.Label
End Class
