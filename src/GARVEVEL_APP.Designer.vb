Partial Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        InitializeComponentPart1()
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart1()
        Me.components = New System.ComponentModel.Container()
        Me.TextBox_MGR_T2 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox_TRIG_PORT_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_N_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_NAME_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_NOTES_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_T_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_C_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_B_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_A_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_MGR_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_TRIG_PORT_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_N_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_NAME_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_NOTES_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_T_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_C_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_B_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_A_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_MGR_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_TRIG_PORT_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_N_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_NAME_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_NOTES_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_T_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_C_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_B_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_A_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_MGR_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_TRIG_PORT_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_N_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_NAME_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_NOTES_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_T_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_C_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_B_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_A_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_MGR_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_TRIG_PORT_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_N_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_NAME_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_NOTES_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_T_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_C_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_B_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_A_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_MGR_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_TRIG_PORT_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_N_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_NAME_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_NOTES_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_T_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_C_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_B_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_A_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_MGR_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_TRIG_PORT_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_N_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_NAME_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_steady_state = New System.Windows.Forms.TextBox()
        Me.TextBox_increments = New System.Windows.Forms.TextBox()
        Me.TextBox_waiver = New System.Windows.Forms.TextBox()
        Me.TextBox_ENG_NOTES = New System.Windows.Forms.TextBox()
        Me.TextBox_ENG_MAN = New System.Windows.Forms.TextBox()
        Me.TextBox_ENG_MMO = New System.Windows.Forms.TextBox()
        Me.TextBox_ENG_MGR = New System.Windows.Forms.TextBox()
        Me.TextBox_ENG_DELAYS = New System.Windows.Forms.TextBox()
        Me.TextBox_ENG_LENGTH = New System.Windows.Forms.TextBox()
        Me.TextBox_ENG_DIAMETER = New System.Windows.Forms.TextBox()
        Me.TextBox_ENG_CODE = New System.Windows.Forms.TextBox()
        Me.Button_Create_ENG = New System.Windows.Forms.Button()
        Me.Button_ENG_T1 = New System.Windows.Forms.Button()
        Me.Button_ENG_T2 = New System.Windows.Forms.Button()
        Me.Button_ENG_T3 = New System.Windows.Forms.Button()
        Me.Button_ENG_T4 = New System.Windows.Forms.Button()
        Me.Button_ENG_T5 = New System.Windows.Forms.Button()
        Me.Button_ENG_T6 = New System.Windows.Forms.Button()
        Me.Button_ENG_T7 = New System.Windows.Forms.Button()
        Me.Button_ENG_T8 = New System.Windows.Forms.Button()
        Me.CheckBox_OFFSET = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TARE = New System.Windows.Forms.CheckBox()
        Me.CheckBox_GROSS = New System.Windows.Forms.CheckBox()
        Me.CheckBox_NET = New System.Windows.Forms.CheckBox()
        Me.TextBox_CAL_WEIGHT = New System.Windows.Forms.TextBox()
        Me.CheckBox_KG_GR = New System.Windows.Forms.CheckBox()
        Me.Button_DFT = New System.Windows.Forms.Button()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Chart_ENG = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_Reset_ENG = New System.Windows.Forms.Button()
        Me.TextBox_ENG_DATA = New System.Windows.Forms.TextBox()
        Me.ShapeContainer11 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Chart_T8 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_INCREMENTAL_T8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_WAIVER_T8 = New System.Windows.Forms.CheckBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox_STEADY_STATE_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_INCREMENTS_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_WAIVER_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymax_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_INPUT_T8 = New System.Windows.Forms.TextBox()
        Me.TextBox_OUTPUT_T8 = New System.Windows.Forms.TextBox()
        Me.CheckBox_X_Mg_T8 = New System.Windows.Forms.CheckBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.CheckBox_Xmg_T8 = New System.Windows.Forms.CheckBox()
        Me.Label_TFmax_T8 = New System.Windows.Forms.Label()
        Me.CheckBox_Y_Mg_T8 = New System.Windows.Forms.CheckBox()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.CheckBox_Ymg_T8 = New System.Windows.Forms.CheckBox()
        Me.Label_Mgr_T8 = New System.Windows.Forms.Label()
        Me.Label_Isp_T8 = New System.Windows.Forms.Label()
        Me.Label_Ito_T8 = New System.Windows.Forms.Label()
        Me.Label_M_LEVEL_T8 = New System.Windows.Forms.Label()
        Me.Label_Tburn_T8 = New System.Windows.Forms.Label()
        Me.Label_Favg_T8 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T8 = New System.Windows.Forms.Label()
        Me.Label_CLASS_T8 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC_T8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB_T8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHA_T8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT_T8 = New System.Windows.Forms.CheckBox()
        Me.Button_RESET_T8 = New System.Windows.Forms.Button()
        Me.Button_IMG_T8 = New System.Windows.Forms.Button()
        Me.Button_OPEN_T8 = New System.Windows.Forms.Button()
        Me.Button_PLOT_T8 = New System.Windows.Forms.Button()
        Me.ShapeContainer9 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Chart_T7 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_INCREMENTAL_T7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_WAIVER_T7 = New System.Windows.Forms.CheckBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox_STEADY_STATE_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_INCREMENTS_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_WAIVER_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymax_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_INPUT_T7 = New System.Windows.Forms.TextBox()
        Me.TextBox_OUTPUT_T7 = New System.Windows.Forms.TextBox()
        Me.CheckBox_X_Mg_T7 = New System.Windows.Forms.CheckBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.CheckBox_Xmg_T7 = New System.Windows.Forms.CheckBox()
        Me.Label_TFmax_T7 = New System.Windows.Forms.Label()
        Me.CheckBox_Y_Mg_T7 = New System.Windows.Forms.CheckBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.CheckBox_Ymg_T7 = New System.Windows.Forms.CheckBox()
        Me.Label_Mgr_T7 = New System.Windows.Forms.Label()
        Me.Label_Isp_T7 = New System.Windows.Forms.Label()
        Me.Label_Ito_T7 = New System.Windows.Forms.Label()
        Me.Label_M_LEVEL_T7 = New System.Windows.Forms.Label()
        Me.Label_Tburn_T7 = New System.Windows.Forms.Label()
        Me.Label_Favg_T7 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T7 = New System.Windows.Forms.Label()
        Me.Label_CLASS_T7 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC_T7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB_T7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHA_T7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT_T7 = New System.Windows.Forms.CheckBox()
        Me.Button_RESET_T7 = New System.Windows.Forms.Button()
        Me.Button_IMG_T7 = New System.Windows.Forms.Button()
        Me.Button_OPEN_T7 = New System.Windows.Forms.Button()
        Me.Button_PLOT_T7 = New System.Windows.Forms.Button()
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape21 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape20 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.LineShape48 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape47 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape46 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape45 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape44 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape43 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.LineShape42 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape41 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape40 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape39 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape38 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape37 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Chart_T6 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_INCREMENTAL_T6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_WAIVER_T6 = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox_STEADY_STATE_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_INCREMENTS_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_WAIVER_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymax_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_INPUT_T6 = New System.Windows.Forms.TextBox()
        Me.TextBox_OUTPUT_T6 = New System.Windows.Forms.TextBox()
        Me.CheckBox_X_Mg_T6 = New System.Windows.Forms.CheckBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.CheckBox_Xmg_T6 = New System.Windows.Forms.CheckBox()
        Me.Label_TFmax_T6 = New System.Windows.Forms.Label()
        Me.CheckBox_Y_Mg_T6 = New System.Windows.Forms.CheckBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.CheckBox_Ymg_T6 = New System.Windows.Forms.CheckBox()
        Me.Label_Mgr_T6 = New System.Windows.Forms.Label()
        Me.Label_Isp_T6 = New System.Windows.Forms.Label()
        Me.Label_Ito_T6 = New System.Windows.Forms.Label()
        Me.Label_M_LEVEL_T6 = New System.Windows.Forms.Label()
        Me.Label_Tburn_T6 = New System.Windows.Forms.Label()
        Me.Label_Favg_T6 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T6 = New System.Windows.Forms.Label()
        Me.Label_CLASS_T6 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC_T6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB_T6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHA_T6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT_T6 = New System.Windows.Forms.CheckBox()
        Me.Button_RESET_T6 = New System.Windows.Forms.Button()
        Me.Button_IMG_T6 = New System.Windows.Forms.Button()
        Me.Button_OPEN_T6 = New System.Windows.Forms.Button()
        Me.Button_PLOT_T6 = New System.Windows.Forms.Button()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape36 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape35 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape34 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape33 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape32 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape31 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Chart_T5 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_INCREMENTAL_T5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_WAIVER_T5 = New System.Windows.Forms.CheckBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox_STEADY_STATE_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_INCREMENTS_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_WAIVER_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymax_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_INPUT_T5 = New System.Windows.Forms.TextBox()
        Me.TextBox_OUTPUT_T5 = New System.Windows.Forms.TextBox()
        Me.CheckBox_X_Mg_T5 = New System.Windows.Forms.CheckBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.CheckBox_Xmg_T5 = New System.Windows.Forms.CheckBox()
        Me.Label_TFmax_T5 = New System.Windows.Forms.Label()
        Me.CheckBox_Y_Mg_T5 = New System.Windows.Forms.CheckBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.CheckBox_Ymg_T5 = New System.Windows.Forms.CheckBox()
        Me.Label_Mgr_T5 = New System.Windows.Forms.Label()
        Me.Label_Isp_T5 = New System.Windows.Forms.Label()
        Me.Label_Ito_T5 = New System.Windows.Forms.Label()
        Me.Label_M_LEVEL_T5 = New System.Windows.Forms.Label()
        Me.Label_Tburn_T5 = New System.Windows.Forms.Label()
        Me.Label_Favg_T5 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T5 = New System.Windows.Forms.Label()
        Me.Label_CLASS_T5 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC_T5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB_T5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHA_T5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT_T5 = New System.Windows.Forms.CheckBox()
        Me.Button_RESET_T5 = New System.Windows.Forms.Button()
        Me.Button_IMG_T5 = New System.Windows.Forms.Button()
        Me.Button_OPEN_T5 = New System.Windows.Forms.Button()
        Me.Button_PLOT_T5 = New System.Windows.Forms.Button()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape30 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape29 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape28 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape27 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape26 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape25 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Chart_T4 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_INCREMENTAL_T4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_WAIVER_T4 = New System.Windows.Forms.CheckBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox_STEADY_STATE_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_INCREMENTS_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_WAIVER_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymax_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_INPUT_T4 = New System.Windows.Forms.TextBox()
        Me.TextBox_OUTPUT_T4 = New System.Windows.Forms.TextBox()
        Me.CheckBox_X_Mg_T4 = New System.Windows.Forms.CheckBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.CheckBox_Xmg_T4 = New System.Windows.Forms.CheckBox()
        Me.Label_TFmax_T4 = New System.Windows.Forms.Label()
        Me.CheckBox_Y_Mg_T4 = New System.Windows.Forms.CheckBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.CheckBox_Ymg_T4 = New System.Windows.Forms.CheckBox()
        Me.Label_Mgr_T4 = New System.Windows.Forms.Label()
        Me.Label_Isp_T4 = New System.Windows.Forms.Label()
        Me.Label_Ito_T4 = New System.Windows.Forms.Label()
        Me.Label_M_LEVEL_T4 = New System.Windows.Forms.Label()
        Me.Label_Tburn_T4 = New System.Windows.Forms.Label()
        Me.Label_Favg_T4 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T4 = New System.Windows.Forms.Label()
        Me.Label_CLASS_T4 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC_T4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB_T4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHA_T4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT_T4 = New System.Windows.Forms.CheckBox()
        Me.Button_RESET_T4 = New System.Windows.Forms.Button()
        Me.Button_IMG_T4 = New System.Windows.Forms.Button()
        Me.Button_OPEN_T4 = New System.Windows.Forms.Button()
        Me.Button_PLOT_T4 = New System.Windows.Forms.Button()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape24 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape23 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Chart_T3 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_INCREMENTAL_T3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_WAIVER_T3 = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox_STEADY_STATE_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_INCREMENTS_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_WAIVER_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymax_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_INPUT_T3 = New System.Windows.Forms.TextBox()
        Me.TextBox_OUTPUT_T3 = New System.Windows.Forms.TextBox()
        Me.CheckBox_X_Mg_T3 = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.CheckBox_Xmg_T3 = New System.Windows.Forms.CheckBox()
        Me.Label_TFmax_T3 = New System.Windows.Forms.Label()
        Me.CheckBox_Y_Mg_T3 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.CheckBox_Ymg_T3 = New System.Windows.Forms.CheckBox()
        Me.Label_Mgr_T3 = New System.Windows.Forms.Label()
        Me.Label_Isp_T3 = New System.Windows.Forms.Label()
        Me.Label_Ito_T3 = New System.Windows.Forms.Label()
        Me.Label_M_LEVEL_T3 = New System.Windows.Forms.Label()
        Me.Label_Tburn_T3 = New System.Windows.Forms.Label()
        Me.Label_Favg_T3 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T3 = New System.Windows.Forms.Label()
        Me.Label_CLASS_T3 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC_T3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB_T3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHA_T3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT_T3 = New System.Windows.Forms.CheckBox()
        Me.Button_RESET_T3 = New System.Windows.Forms.Button()
        Me.Button_IMG_T3 = New System.Windows.Forms.Button()
        Me.Button_OPEN_T3 = New System.Windows.Forms.Button()
        Me.Button_PLOT_T3 = New System.Windows.Forms.Button()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape18 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Chart_T2 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_INCREMENTAL_T2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_WAIVER_T2 = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox_STEADY_STATE_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_INCREMENTS_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_WAIVER_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymax_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_NOTES_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_T_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_C_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_B_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_A_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_INPUT_T2 = New System.Windows.Forms.TextBox()
        Me.TextBox_OUTPUT_T2 = New System.Windows.Forms.TextBox()
        Me.CheckBox_X_Mg_T2 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBox_Xmg_T2 = New System.Windows.Forms.CheckBox()
        Me.Label_TFmax_T2 = New System.Windows.Forms.Label()
        Me.CheckBox_Y_Mg_T2 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CheckBox_Ymg_T2 = New System.Windows.Forms.CheckBox()
        Me.Label_Mgr_T2 = New System.Windows.Forms.Label()
        Me.Label_Isp_T2 = New System.Windows.Forms.Label()
        Me.Label_Ito_T2 = New System.Windows.Forms.Label()
        Me.Label_M_LEVEL_T2 = New System.Windows.Forms.Label()
        Me.Label_Tburn_T2 = New System.Windows.Forms.Label()
        Me.Label_Favg_T2 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T2 = New System.Windows.Forms.Label()
        Me.Label_CLASS_T2 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC_T2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB_T2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHA_T2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT_T2 = New System.Windows.Forms.CheckBox()
        Me.Button_RESET_T2 = New System.Windows.Forms.Button()
        Me.Button_IMG_T2 = New System.Windows.Forms.Button()
        Me.Button_OPEN_T2 = New System.Windows.Forms.Button()
        Me.Button_PLOT_T2 = New System.Windows.Forms.Button()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Chart_T1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_INCREMENTAL_T1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_WAIVER_T1 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_STEADY_STATE_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_INCREMENTS_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_WAIVER_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymax_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_NOTES_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_T_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_C_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_B_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_COEF_A_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_MGR_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_TRIG_PORT_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_N_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_TEST_NAME_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_INPUT_T1 = New System.Windows.Forms.TextBox()
        Me.TextBox_OUTPUT_T1 = New System.Windows.Forms.TextBox()
        Me.CheckBox_X_Mg_T1 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBox_Xmg_T1 = New System.Windows.Forms.CheckBox()
        Me.Label_TFmax_T1 = New System.Windows.Forms.Label()
        Me.CheckBox_Y_Mg_T1 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox_Ymg_T1 = New System.Windows.Forms.CheckBox()
        Me.Label_Mgr_T1 = New System.Windows.Forms.Label()
        Me.Label_Isp_T1 = New System.Windows.Forms.Label()
        Me.Label_Ito_T1 = New System.Windows.Forms.Label()
        Me.Label_M_LEVEL_T1 = New System.Windows.Forms.Label()
        Me.Label_Tburn_T1 = New System.Windows.Forms.Label()
        Me.Label_Favg_T1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T1 = New System.Windows.Forms.Label()
        Me.Label_CLASS_T1 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC_T1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB_T1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHA_T1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT_T1 = New System.Windows.Forms.CheckBox()
        Me.Button_RESET_T1 = New System.Windows.Forms.Button()
        Me.Button_IMG_T1 = New System.Windows.Forms.Button()
        Me.Button_OPEN_T1 = New System.Windows.Forms.Button()
        Me.Button_PLOT_T1 = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button_IMG_SUMMARY = New System.Windows.Forms.Button()
        Me.Chart_SUMMARY = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Label_Mgr_T2_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Isp_T2_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Ito_T2_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Tburn_T2_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Favg_T2_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Fmax_T2_SUMMARY = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label_Mgr_T8_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Isp_T8_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Ito_T8_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Favg_T8_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Fmax_T8_SUMMARY = New System.Windows.Forms.Label()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.Label_Mgr_T7_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Isp_T7_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Ito_T7_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Tburn_T7_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Favg_T7_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Fmax_T7_SUMMARY = New System.Windows.Forms.Label()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Label_Fmax_T5_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Mgr_T5_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Isp_T5_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Ito_T5_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Tburn_T5_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Favg_T5_SUMMARY = New System.Windows.Forms.Label()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Label_Mgr_T6_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Isp_T6_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Ito_T6_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Tburn_T8_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Tburn_T6_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Favg_T6_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Fmax_T6_SUMMARY = New System.Windows.Forms.Label()
        Me.Label172 = New System.Windows.Forms.Label()
        Me.Label_Mgr_T4_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Isp_T4_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Ito_T4_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Favg_T4_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Fmax_T4_SUMMARY = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label_Mgr_T3_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Isp_T3_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Tburn_T4_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Ito_T3_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Tburn_T3_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Favg_T3_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Fmax_T3_SUMMARY = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label_Mgr_T1_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Isp_T1_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Ito_T1_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Tburn_T1_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Favg_T1_SUMMARY = New System.Windows.Forms.Label()
        Me.Label_Fmax_T1_SUMMARY = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.CheckBox_T6_SUMMARY = New System.Windows.Forms.CheckBox()
        Me.CheckBox_T4_SUMMARY = New System.Windows.Forms.CheckBox()
        Me.CheckBox_T2_SUMMARY = New System.Windows.Forms.CheckBox()
        Me.CheckBox_T8_SUMMARY = New System.Windows.Forms.CheckBox()
        Me.CheckBox_T5_SUMMARY = New System.Windows.Forms.CheckBox()
        Me.CheckBox_T3_SUMMARY = New System.Windows.Forms.CheckBox()
        Me.CheckBox_T1_SUMMARY = New System.Windows.Forms.CheckBox()
        Me.CheckBox_T7_SUMMARY = New System.Windows.Forms.CheckBox()
        Me.ShapeContainer10 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape19 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape18 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape17 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape16 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape15 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape14 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape13 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape12 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape11 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ProgressBar_Main = New System.Windows.Forms.ProgressBar()
        Me.RadioButton_FORMAT = New System.Windows.Forms.RadioButton()
        Me.CheckBox_DL_MEM3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DL_MEM2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DL_MEM1 = New System.Windows.Forms.CheckBox()
        Me.RadioButton_CALIBRATION = New System.Windows.Forms.RadioButton()
        Me.CheckBox_incremental = New System.Windows.Forms.CheckBox()
        Me.CheckBox_waiver = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_Ymax = New System.Windows.Forms.TextBox()
        Me.TextBox_Ymin = New System.Windows.Forms.TextBox()
        Me.TextBox_Notes = New System.Windows.Forms.TextBox()
        Me.TextBox_CoefT = New System.Windows.Forms.TextBox()
        Me.TextBox_CoefC = New System.Windows.Forms.TextBox()
        Me.TextBox_CoefB = New System.Windows.Forms.TextBox()
        Me.TextBox_CoefA = New System.Windows.Forms.TextBox()
        Me.TextBox_Mgr = New System.Windows.Forms.TextBox()
        Me.TextBox_Tiggering_port = New System.Windows.Forms.TextBox()
        Me.TextBox_Test_Number = New System.Windows.Forms.TextBox()
        Me.TextBox_Name = New System.Windows.Forms.TextBox()
        Me.TextBox_Input = New System.Windows.Forms.TextBox()
        Me.TextBox_Output = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmax = New System.Windows.Forms.TextBox()
        Me.TextBox_Xmin = New System.Windows.Forms.TextBox()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox_X_MagorGrid = New System.Windows.Forms.CheckBox()
        Me.Label_Ymax = New System.Windows.Forms.Label()
        Me.CheckBox_X_MinorGrid = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox_CHC = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHB = New System.Windows.Forms.CheckBox()
        Me.Label_R5 = New System.Windows.Forms.Label()
        Me.Label_Status = New System.Windows.Forms.Label()
        Me.CheckBox_Y_MagorGrid = New System.Windows.Forms.CheckBox()
        Me.Label_Ymin = New System.Windows.Forms.Label()
        Me.Button_Reset = New System.Windows.Forms.Button()
        Me.CheckBox_Y_MinorGrid = New System.Windows.Forms.CheckBox()
        Me.Button_Clear_Input_output = New System.Windows.Forms.Button()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.CheckBox_CHA = New System.Windows.Forms.CheckBox()
        Me.CheckBox_CHT = New System.Windows.Forms.CheckBox()
        Me.Label_R3 = New System.Windows.Forms.Label()
        Me.Label_R6 = New System.Windows.Forms.Label()
        Me.Label_R10 = New System.Windows.Forms.Label()
        Me.Button_Open = New System.Windows.Forms.Button()
        Me.Label_R11 = New System.Windows.Forms.Label()
        Me.Button_Image = New System.Windows.Forms.Button()
        Me.Label_R2 = New System.Windows.Forms.Label()
        Me.Label_R9 = New System.Windows.Forms.Label()
        Me.Label_Xmin = New System.Windows.Forms.Label()
        Me.RadioButton_DL_Data = New System.Windows.Forms.RadioButton()
        Me.Button_Apply = New System.Windows.Forms.Button()
        Me.Label_Xmax = New System.Windows.Forms.Label()
        Me.RadioButton_Real_Time = New System.Windows.Forms.RadioButton()
        Me.Label_R1 = New System.Windows.Forms.Label()
        Me.Button_GLCD_THRUST_STAND = New System.Windows.Forms.Button()
        Me.RadioButton_Off_Line = New System.Windows.Forms.RadioButton()
        Me.Label_R7 = New System.Windows.Forms.Label()
        Me.Button_Plot = New System.Windows.Forms.Button()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Label_weight = New System.Windows.Forms.Label()
        Me.OvalShape4 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OvalShape3 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OvalShape2 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.OvalShape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.RectangleShape10 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape9 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape8 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape7 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape6 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape5 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape4 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        CType(Me.Chart_ENG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_T8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_T7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_T6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_T5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_T4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_T3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_T2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_T1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart_SUMMARY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox_TEST_NAME_T1
        '
        Me.TextBox_TEST_NAME_T1.Location = New System.Drawing.Point(861, 56)
        Me.TextBox_TEST_NAME_T1.MaxLength = 6
        Me.TextBox_TEST_NAME_T1.Name = "TextBox_TEST_NAME_T1"
        Me.TextBox_TEST_NAME_T1.Size = New System.Drawing.Size(157, 20)
        Me.TextBox_TEST_NAME_T1.TabIndex = 256
        Me.TextBox_TEST_NAME_T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_NAME_T1, "Test ID/Name")
        '
        'TextBox_TEST_N_T1
        '
        Me.TextBox_TEST_N_T1.Location = New System.Drawing.Point(1066, 4)
        Me.TextBox_TEST_N_T1.MaxLength = 6
        Me.TextBox_TEST_N_T1.Name = "TextBox_TEST_N_T1"
        Me.TextBox_TEST_N_T1.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TEST_N_T1.TabIndex = 257
        Me.TextBox_TEST_N_T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_N_T1, "Test ID/Number")
        '
        'TextBox_TRIG_PORT_T1
        '
        Me.TextBox_TRIG_PORT_T1.Location = New System.Drawing.Point(1066, 30)
        Me.TextBox_TRIG_PORT_T1.MaxLength = 6
        Me.TextBox_TRIG_PORT_T1.Name = "TextBox_TRIG_PORT_T1"
        Me.TextBox_TRIG_PORT_T1.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TRIG_PORT_T1.TabIndex = 258
        Me.TextBox_TRIG_PORT_T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TRIG_PORT_T1, "Triggering Port")
        '
        'TextBox_MGR_T1
        '
        Me.TextBox_MGR_T1.Location = New System.Drawing.Point(1024, 56)
        Me.TextBox_MGR_T1.MaxLength = 6
        Me.TextBox_MGR_T1.Name = "TextBox_MGR_T1"
        Me.TextBox_MGR_T1.Size = New System.Drawing.Size(89, 20)
        Me.TextBox_MGR_T1.TabIndex = 259
        Me.TextBox_MGR_T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_MGR_T1, "Grain Weight")
        '
        'TextBox_COEF_A_T1
        '
        Me.TextBox_COEF_A_T1.Location = New System.Drawing.Point(861, 4)
        Me.TextBox_COEF_A_T1.MaxLength = 6
        Me.TextBox_COEF_A_T1.Name = "TextBox_COEF_A_T1"
        Me.TextBox_COEF_A_T1.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_A_T1.TabIndex = 260
        Me.TextBox_COEF_A_T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_A_T1, "Coefficient Port A")
        '
        'TextBox_COEF_B_T1
        '
        Me.TextBox_COEF_B_T1.Location = New System.Drawing.Point(963, 4)
        Me.TextBox_COEF_B_T1.MaxLength = 6
        Me.TextBox_COEF_B_T1.Name = "TextBox_COEF_B_T1"
        Me.TextBox_COEF_B_T1.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_B_T1.TabIndex = 261
        Me.TextBox_COEF_B_T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_B_T1, "Coefficient Port B")
        '
        'TextBox_COEF_C_T1
        '
        Me.TextBox_COEF_C_T1.Location = New System.Drawing.Point(861, 30)
        Me.TextBox_COEF_C_T1.MaxLength = 6
        Me.TextBox_COEF_C_T1.Name = "TextBox_COEF_C_T1"
        Me.TextBox_COEF_C_T1.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_C_T1.TabIndex = 262
        Me.TextBox_COEF_C_T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_C_T1, "Coefficient Port C")
        '
        'TextBox_COEF_T_T1
        '
        Me.TextBox_COEF_T_T1.Location = New System.Drawing.Point(963, 30)
        Me.TextBox_COEF_T_T1.MaxLength = 6
        Me.TextBox_COEF_T_T1.Name = "TextBox_COEF_T_T1"
        Me.TextBox_COEF_T_T1.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_T_T1.TabIndex = 263
        Me.TextBox_COEF_T_T1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_T_T1, "Coefficient Temperature")
        '
        'TextBox_NOTES_T1
        '
        Me.TextBox_NOTES_T1.Location = New System.Drawing.Point(1119, 4)
        Me.TextBox_NOTES_T1.MaxLength = 150000
        Me.TextBox_NOTES_T1.Multiline = True
        Me.TextBox_NOTES_T1.Name = "TextBox_NOTES_T1"
        Me.TextBox_NOTES_T1.Size = New System.Drawing.Size(230, 72)
        Me.TextBox_NOTES_T1.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.TextBox_NOTES_T1, "Additional Notes")
        '
        'TextBox_MGR_T2
        '
        Me.TextBox_MGR_T2.Location = New System.Drawing.Point(1024, 56)
        '
        'TextBox_COEF_A_T2
        '
        Me.TextBox_COEF_A_T2.Location = New System.Drawing.Point(861, 4)
        Me.TextBox_COEF_A_T2.MaxLength = 6
        Me.TextBox_COEF_A_T2.Name = "TextBox_COEF_A_T2"
        Me.TextBox_COEF_A_T2.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_A_T2.TabIndex = 260
        Me.TextBox_COEF_A_T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_A_T2, "Coefficient Port A")
        '
        'TextBox_COEF_B_T2
        '
        Me.TextBox_COEF_B_T2.Location = New System.Drawing.Point(963, 4)
        Me.TextBox_COEF_B_T2.MaxLength = 6
        Me.TextBox_COEF_B_T2.Name = "TextBox_COEF_B_T2"
        Me.TextBox_COEF_B_T2.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_B_T2.TabIndex = 261
        Me.TextBox_COEF_B_T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_B_T2, "Coefficient Port B")
        '
        'TextBox_COEF_C_T2
        '
        Me.TextBox_COEF_C_T2.Location = New System.Drawing.Point(861, 30)
        Me.TextBox_COEF_C_T2.MaxLength = 6
        Me.TextBox_COEF_C_T2.Name = "TextBox_COEF_C_T2"
        Me.TextBox_COEF_C_T2.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_C_T2.TabIndex = 262
        Me.TextBox_COEF_C_T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_C_T2, "Coefficient Port C")
        '
        'TextBox_COEF_T_T2
        '
        Me.TextBox_COEF_T_T2.Location = New System.Drawing.Point(963, 30)
        Me.TextBox_COEF_T_T2.MaxLength = 6
        Me.TextBox_COEF_T_T2.Name = "TextBox_COEF_T_T2"
        Me.TextBox_COEF_T_T2.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_T_T2.TabIndex = 263
        Me.TextBox_COEF_T_T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_T_T2, "Coefficient Temperature")
        '
        'TextBox_NOTES_T2
        '
        Me.TextBox_NOTES_T2.Location = New System.Drawing.Point(1119, 4)
        Me.TextBox_NOTES_T2.MaxLength = 150000
        Me.TextBox_NOTES_T2.Multiline = True
        Me.TextBox_NOTES_T2.Name = "TextBox_NOTES_T2"
        Me.TextBox_NOTES_T2.Size = New System.Drawing.Size(230, 72)
        Me.TextBox_NOTES_T2.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.TextBox_NOTES_T2, "Additional Notes")
        '
        'TextBox_Name
        '
        Me.TextBox_Name.Location = New System.Drawing.Point(205, 76)
        Me.TextBox_Name.MaxLength = 6
        Me.TextBox_Name.Name = "TextBox_Name"
        Me.TextBox_Name.Size = New System.Drawing.Size(150, 20)
        Me.TextBox_Name.TabIndex = 300
        Me.TextBox_Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_Name, "Test ID/Name")
        '
        'TextBox_Test_Number
        '
        Me.TextBox_Test_Number.Location = New System.Drawing.Point(361, 76)
        Me.TextBox_Test_Number.MaxLength = 6
        Me.TextBox_Test_Number.Name = "TextBox_Test_Number"
        Me.TextBox_Test_Number.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_Test_Number.TabIndex = 301
        Me.TextBox_Test_Number.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_Test_Number, "Test ID/Number")
        '
        'TextBox_Mgr
        '
        Me.TextBox_Mgr.Location = New System.Drawing.Point(427, 76)
        Me.TextBox_Mgr.MaxLength = 6
        Me.TextBox_Mgr.Name = "TextBox_Mgr"
        Me.TextBox_Mgr.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Mgr.TabIndex = 302
        Me.TextBox_Mgr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_Mgr, "Grain Weight")
        '
        'TextBox_Tiggering_port
        '
        Me.TextBox_Tiggering_port.Location = New System.Drawing.Point(513, 76)
        Me.TextBox_Tiggering_port.MaxLength = 6
        Me.TextBox_Tiggering_port.Name = "TextBox_Tiggering_port"
        Me.TextBox_Tiggering_port.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_Tiggering_port.TabIndex = 303
        Me.TextBox_Tiggering_port.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_Tiggering_port, "Triggering Port")
        '
        'TextBox_CoefA
        '
        Me.TextBox_CoefA.Location = New System.Drawing.Point(579, 76)
        Me.TextBox_CoefA.MaxLength = 6
        Me.TextBox_CoefA.Name = "TextBox_CoefA"
        Me.TextBox_CoefA.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_CoefA.TabIndex = 304
        Me.TextBox_CoefA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_CoefA, "Coefficient Port A")
        '
        'TextBox_CoefB
        '
        Me.TextBox_CoefB.Location = New System.Drawing.Point(685, 76)
        Me.TextBox_CoefB.MaxLength = 6
        Me.TextBox_CoefB.Name = "TextBox_CoefB"
        Me.TextBox_CoefB.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_CoefB.TabIndex = 305
        Me.TextBox_CoefB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_CoefB, "Coefficient Port B")
        '
        'TextBox_CoefC
        '
        Me.TextBox_CoefC.Location = New System.Drawing.Point(791, 76)
        Me.TextBox_CoefC.MaxLength = 6
        Me.TextBox_CoefC.Name = "TextBox_CoefC"
        Me.TextBox_CoefC.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_CoefC.TabIndex = 306
        Me.TextBox_CoefC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_CoefC, "Coefficient Port C")
        '
        'TextBox_CoefT
        '
        Me.TextBox_CoefT.Location = New System.Drawing.Point(897, 76)
        Me.TextBox_CoefT.MaxLength = 6
        Me.TextBox_CoefT.Name = "TextBox_CoefT"
        Me.TextBox_CoefT.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_CoefT.TabIndex = 307
        Me.TextBox_CoefT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_CoefT, "Coefficient Temperature")
        '
        'TextBox_Notes
        '
        Me.TextBox_Notes.Location = New System.Drawing.Point(1029, 3)
        Me.TextBox_Notes.MaxLength = 150000
        Me.TextBox_Notes.Multiline = True
        Me.TextBox_Notes.Name = "TextBox_Notes"
        Me.TextBox_Notes.Size = New System.Drawing.Size(133, 94)
        Me.TextBox_Notes.TabIndex = 308
        Me.ToolTip1.SetToolTip(Me.TextBox_Notes, "Additional Notes")
    End Sub

    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Button_RESET_T5 As System.Windows.Forms.Button
    Friend WithEvents Button_IMG_T5 As System.Windows.Forms.Button
    Friend WithEvents Button_OPEN_T5 As System.Windows.Forms.Button
    Friend WithEvents Button_PLOT_T5 As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape30 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape29 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape28 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape27 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape26 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape25 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label_Mgr_T4_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label_Isp_T4_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label_Ito_T4_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label_Mgr_T1_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label_Isp_T1_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label_Ito_T1_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label_Tburn_T1_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label_Favg_T1_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label_Fmax_T1_SUMMARY As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_T6_SUMMARY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_T4_SUMMARY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_T2_SUMMARY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_T8_SUMMARY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_T5_SUMMARY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_T3_SUMMARY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_T1_SUMMARY As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_T7_SUMMARY As System.Windows.Forms.CheckBox
    Friend WithEvents ShapeContainer10 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape19 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape18 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape17 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape16 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape15 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape14 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape13 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape12 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape11 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Button_Save As System.Windows.Forms.Button
    Friend WithEvents Label_R3 As System.Windows.Forms.Label
    Friend WithEvents Label_R6 As System.Windows.Forms.Label
    Friend WithEvents Label_R10 As System.Windows.Forms.Label
    Friend WithEvents Button_Open As System.Windows.Forms.Button
    Friend WithEvents Label_R11 As System.Windows.Forms.Label
    Friend WithEvents Button_Image As System.Windows.Forms.Button
    Friend WithEvents Label_R2 As System.Windows.Forms.Label
    Friend WithEvents Label_Xmin As System.Windows.Forms.Label
    Friend WithEvents Label_Xmax As System.Windows.Forms.Label
    Friend WithEvents Button_GLCD_THRUST_STAND As System.Windows.Forms.Button
    Friend WithEvents Label_R7 As System.Windows.Forms.Label
    Friend WithEvents Button_Plot As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape10 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape9 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape8 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape7 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape6 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape5 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape4 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape

End Class
