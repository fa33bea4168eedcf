Imports System.Data.OleDb

Imports System.Deployment.Application
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Numerics
Imports DSPLib
Imports System.Net.NetworkInformation
Imports System.Math

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim ChartArea21 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend21 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series41 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea25 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend25 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series49 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series50 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series51 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series52 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series53 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series54 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea22 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend22 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series42 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series43 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series44 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series45 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series46 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series47 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        '
        'ChartArea_ENG
        '
        ChartArea21.Name = "ChartArea_ENG"
        Chart_ENG.ChartAreas.Add(ChartArea21)
        '
        'Legend21
        '
        Legend21.Alignment = System.Drawing.StringAlignment.Center
        Legend21.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.Top
        Legend21.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend21.Enabled = False
        Legend21.Name = "Legend1"
        Chart_ENG.Legends.Add(Legend21)
        Chart_ENG.Location = New System.Drawing.Point(232, 86)
        Chart_ENG.Name = "Chart_ENG"
        Series41.BorderWidth = 2
        Series41.ChartArea = "ChartArea_ENG"
        Series41.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series41.IsVisibleInLegend = False
        Series41.Legend = "Legend1"
        Series41.Name = "ENG"
        Chart_ENG.Series.Add(Series41)
        Chart_ENG.Size = New System.Drawing.Size(1114, 668)
        Chart_ENG.TabIndex = 78
        Chart_ENG.Text = "Chart1"
        '
        'Label65
        '
        Label65.AutoSize = True
        Label65.ForeColor = System.Drawing.Color.WhiteSmoke
        Label65.Location = New System.Drawing.Point(1202, 3)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(44, 13)
        Label65.TabIndex = 76
        Label65.Text = "NOTES"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Label7.Location = New System.Drawing.Point(969, 29)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(97, 13)
        Label7.TabIndex = 74
        Label7.Text = "MANUFACTURER"
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.ForeColor = System.Drawing.Color.WhiteSmoke
        Label63.Location = New System.Drawing.Point(843, 29)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(94, 13)
        Label63.TabIndex = 69
        Label63.Text = "MOTOR WEIGHT"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Label9.Location = New System.Drawing.Point(743, 29)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(88, 13)
        Label9.TabIndex = 68
        Label9.Text = "GRAIN WEIGHT"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.ForeColor = System.Drawing.Color.WhiteSmoke
        Label10.Location = New System.Drawing.Point(660, 29)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(49, 13)
        Label10.TabIndex = 67
        Label10.Text = "DELAYS"
        '
        'Label60
        '
        Label60.AutoSize = True
        Label60.ForeColor = System.Drawing.Color.WhiteSmoke
        Label60.Location = New System.Drawing.Point(556, 29)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(51, 13)
        Label60.TabIndex = 66
        Label60.Text = "LENGTH"
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.ForeColor = System.Drawing.Color.WhiteSmoke
        Label59.Location = New System.Drawing.Point(447, 29)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(63, 13)
        Label59.TabIndex = 64
        Label59.Text = "DIAMETER"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.ForeColor = System.Drawing.Color.WhiteSmoke
        Label11.Location = New System.Drawing.Point(339, 29)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(73, 13)
        Label11.TabIndex = 62
        Label11.Text = "CODE/NAME"
        '
        'Button_Reset_ENG
        '
        Button_Reset_ENG.BackColor = System.Drawing.Color.White
        Button_Reset_ENG.Location = New System.Drawing.Point(232, 45)
        Button_Reset_ENG.Name = "Button_Reset_ENG"
        Button_Reset_ENG.Size = New System.Drawing.Size(85, 28)
        Button_Reset_ENG.TabIndex = 61
        Button_Reset_ENG.Text = "RESET"
        Button_Reset_ENG.UseVisualStyleBackColor = False
        '
        'TextBox_ENG_DATA
        '
        TextBox_ENG_DATA.BackColor = System.Drawing.Color.Navy
        TextBox_ENG_DATA.ForeColor = System.Drawing.Color.WhiteSmoke
        TextBox_ENG_DATA.Location = New System.Drawing.Point(0, 3)
        TextBox_ENG_DATA.MaxLength = 4500000
        TextBox_ENG_DATA.Multiline = True
        TextBox_ENG_DATA.Name = "TextBox_ENG_DATA"
        TextBox_ENG_DATA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TextBox_ENG_DATA.Size = New System.Drawing.Size(218, 751)
        TextBox_ENG_DATA.TabIndex = 59
        '
        'ShapeContainer11
        '
        ShapeContainer11.Location = New System.Drawing.Point(3, 3)
        ShapeContainer11.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer11.Name = "ShapeContainer11"
        ShapeContainer11.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {RectangleShape21, RectangleShape20})
        ShapeContainer11.Size = New System.Drawing.Size(1346, 751)
        ShapeContainer11.TabIndex = 79
        ShapeContainer11.TabStop = False
        '
        'RectangleShape21
        '
        RectangleShape21.BorderColor = System.Drawing.Color.WhiteSmoke
        RectangleShape21.Location = New System.Drawing.Point(221, 76)
        RectangleShape21.Name = "RectangleShape21"
        RectangleShape21.Size = New System.Drawing.Size(1129, 681)
        '
        'RectangleShape20
        '
        RectangleShape20.BorderColor = System.Drawing.Color.WhiteSmoke
        RectangleShape20.Location = New System.Drawing.Point(221, -4)
        RectangleShape20.Name = "RectangleShape20"
        RectangleShape20.Size = New System.Drawing.Size(1129, 80)
        '
        'TabPage10
        '
        TabPage10.BackColor = System.Drawing.Color.Navy
        TabPage10.Controls.Add(Me.Button_ENG_T8)
        TabPage10.Controls.Add(Me.Chart_T8)
        TabPage10.Controls.Add(Me.CheckBox_INCREMENTAL_T8)
        TabPage10.Controls.Add(Me.CheckBox_WAIVER_T8)
        TabPage10.Controls.Add(Me.Label103)
        TabPage10.Controls.Add(Me.TextBox_STEADY_STATE_T8)
        TabPage10.Controls.Add(Me.TextBox_INCREMENTS_T8)
        TabPage10.Controls.Add(Me.TextBox_WAIVER_T8)
        TabPage10.Controls.Add(Me.TextBox_Ymax_T8)
        TabPage10.Controls.Add(Me.TextBox_Ymin_T8)
        TabPage10.Controls.Add(Me.TextBox_NOTES_T8)
        TabPage10.Controls.Add(Me.TextBox_COEF_T_T8)
        TabPage10.Controls.Add(Me.TextBox_COEF_C_T8)
        TabPage10.Controls.Add(Me.TextBox_COEF_B_T8)
        TabPage10.Controls.Add(Me.TextBox_COEF_A_T8)
        TabPage10.Controls.Add(Me.TextBox_MGR_T8)
        TabPage10.Controls.Add(Me.TextBox_TRIG_PORT_T8)
        TabPage10.Controls.Add(Me.TextBox_TEST_N_T8)
        TabPage10.Controls.Add(Me.TextBox_TEST_NAME_T8)
        TabPage10.Controls.Add(Me.TextBox_Xmax_T8)
        TabPage10.Controls.Add(Me.TextBox_Xmin_T8)
        TabPage10.Controls.Add(Me.TextBox_INPUT_T8)
        TabPage10.Controls.Add(Me.TextBox_OUTPUT_T8)
        TabPage10.Controls.Add(Me.CheckBox_X_Mg_T8)
        TabPage10.Controls.Add(Me.Label104)
        TabPage10.Controls.Add(Me.CheckBox_Xmg_T8)
        TabPage10.Controls.Add(Me.Label_TFmax_T8)
        TabPage10.Controls.Add(Me.CheckBox_Y_Mg_T8)
        TabPage10.Controls.Add(Me.Label106)
        TabPage10.Controls.Add(Me.CheckBox_Ymg_T8)
        TabPage10.Controls.Add(Me.Label_Mgr_T8)
        TabPage10.Controls.Add(Me.Label_Isp_T8)
        TabPage10.Controls.Add(Me.Label_Ito_T8)
        TabPage10.Controls.Add(Me.Label_M_LEVEL_T8)
        TabPage10.Controls.Add(Me.Label_Tburn_T8)
        TabPage10.Controls.Add(Me.Label_Favg_T8)
        TabPage10.Controls.Add(Me.Label113)
        TabPage10.Controls.Add(Me.Label114)
        TabPage10.Controls.Add(Me.Label_Fmax_T8)
        TabPage10.Controls.Add(Me.Label_CLASS_T8)
        TabPage10.Controls.Add(Me.CheckBox_CHC_T8)
        TabPage10.Controls.Add(Me.CheckBox_CHB_T8)
        TabPage10.Controls.Add(Me.CheckBox_CHA_T8)
        TabPage10.Controls.Add(Me.CheckBox_CHT_T8)
        TabPage10.Controls.Add(Me.Button_RESET_T8)
        TabPage10.Controls.Add(Me.Button_IMG_T8)
        TabPage10.Controls.Add(Me.Button_OPEN_T8)
        TabPage10.Controls.Add(Me.Button_PLOT_T8)
        TabPage10.Controls.Add(Me.ShapeContainer9)
        TabPage10.Location = New System.Drawing.Point(4, 22)
        TabPage10.Name = "TabPage10"
        TabPage10.Padding = New System.Windows.Forms.Padding(3)
        TabPage10.Size = New System.Drawing.Size(1352, 757)
        TabPage10.TabIndex = 9
        TabPage10.Text = "TEST 8"
        '
        'ChartArea_T8
        '
        ChartArea25.Name = "ChartArea_T8"
        Chart_T8.ChartAreas.Add(ChartArea25)
        '
        'Legend25
        '
        Legend25.Alignment = System.Drawing.StringAlignment.Center
        Legend25.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend25.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend25.Name = "Legend1"
        Legend25.Position.Auto = False
        Legend25.Position.Height = 3.630862!
        Legend25.Position.Width = 30.30035!
        Legend25.Position.X = 34.84982!
        Legend25.Position.Y = 95.0!
        Legend25.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Wide
        Chart_T8.Legends.Add(Legend25)
        Chart_T8.Location = New System.Drawing.Point(215, 91)
        Chart_T8.Name = "Chart_T8"
        Series49.BorderWidth = 2
        Series49.ChartArea = "ChartArea_T8"
        Series49.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series49.Legend = "Legend1"
        Series49.Name = "T8_CHA"
        Series50.BorderWidth = 2
        Series50.ChartArea = "ChartArea_T8"
        Series50.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series50.Legend = "Legend1"
        Series50.Name = "T8_CHB"
        Series51.BorderWidth = 2
        Series51.ChartArea = "ChartArea_T8"
        Series51.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series51.Legend = "Legend1"
        Series51.Name = "T8_CHC"
        Series52.BorderWidth = 2
        Series52.ChartArea = "ChartArea_T8"
        Series52.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series52.Legend = "Legend1"
        Series52.Name = "T8_CHT"
        Series53.BorderWidth = 2
        Series53.ChartArea = "ChartArea_T8"
        Series53.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series53.Color = System.Drawing.Color.Red
        Series53.IsVisibleInLegend = False
        Series53.Legend = "Legend1"
        Series53.Name = "START"
        Series54.BorderWidth = 2
        Series54.ChartArea = "ChartArea_T8"
        Series54.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series54.Color = System.Drawing.Color.Red
        Series54.IsVisibleInLegend = False
        Series54.Legend = "Legend1"
        Series54.Name = "END"
        Chart_T8.Series.Add(Series49)
        Chart_T8.Series.Add(Series50)
        Chart_T8.Series.Add(Series51)
        Chart_T8.Series.Add(Series52)
        Chart_T8.Series.Add(Series53)
        Chart_T8.Series.Add(Series54)
        Chart_T8.Size = New System.Drawing.Size(1133, 662)
        Chart_T8.TabIndex = 271
        Chart_T8.Text = "Chart9"
        '
        'CheckBox_INCREMENTAL_T8
        '
        CheckBox_INCREMENTAL_T8.Checked = True
        CheckBox_INCREMENTAL_T8.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox_INCREMENTAL_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_INCREMENTAL_T8.Location = New System.Drawing.Point(381, 55)
        CheckBox_INCREMENTAL_T8.Name = "CheckBox_INCREMENTAL_T8"
        CheckBox_INCREMENTAL_T8.Size = New System.Drawing.Size(82, 22)
        CheckBox_INCREMENTAL_T8.TabIndex = 270
        CheckBox_INCREMENTAL_T8.Text = "Incremental"
        CheckBox_INCREMENTAL_T8.UseVisualStyleBackColor = True
        '
        'CheckBox_WAIVER_T8
        '
        CheckBox_WAIVER_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_WAIVER_T8.Location = New System.Drawing.Point(277, 55)
        CheckBox_WAIVER_T8.Name = "CheckBox_WAIVER_T8"
        CheckBox_WAIVER_T8.Size = New System.Drawing.Size(60, 22)
        CheckBox_WAIVER_T8.TabIndex = 269
        CheckBox_WAIVER_T8.Text = "Waiver"
        CheckBox_WAIVER_T8.UseVisualStyleBackColor = True
        '
        'Label103
        '
        Label103.AutoSize = True
        Label103.ForeColor = System.Drawing.Color.WhiteSmoke
        Label103.Location = New System.Drawing.Point(512, 60)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(24, 13)
        Label103.TabIndex = 268
        Label103.Text = "SS:"
        Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_STEADY_STATE_T8
        '
        TextBox_STEADY_STATE_T8.Location = New System.Drawing.Point(536, 56)
        TextBox_STEADY_STATE_T8.MaxLength = 6
        TextBox_STEADY_STATE_T8.Name = "TextBox_STEADY_STATE_T8"
        TextBox_STEADY_STATE_T8.Size = New System.Drawing.Size(39, 20)
        TextBox_STEADY_STATE_T8.TabIndex = 267
        TextBox_STEADY_STATE_T8.Text = "0.25"
        '
        'TextBox_INCREMENTS_T8
        '
        TextBox_INCREMENTS_T8.Location = New System.Drawing.Point(465, 56)
        TextBox_INCREMENTS_T8.MaxLength = 6
        TextBox_INCREMENTS_T8.Name = "TextBox_INCREMENTS_T8"
        TextBox_INCREMENTS_T8.Size = New System.Drawing.Size(39, 20)
        TextBox_INCREMENTS_T8.TabIndex = 266
        TextBox_INCREMENTS_T8.Text = "3"
        '
        'TextBox_WAIVER_T8
        '
        TextBox_WAIVER_T8.Location = New System.Drawing.Point(339, 56)
        TextBox_WAIVER_T8.MaxLength = 6
        TextBox_WAIVER_T8.Name = "TextBox_WAIVER_T8"
        TextBox_WAIVER_T8.Size = New System.Drawing.Size(39, 20)
        TextBox_WAIVER_T8.TabIndex = 265
        TextBox_WAIVER_T8.Text = "0.5"
        '
        'TextBox_Ymax_T8
        '
        TextBox_Ymax_T8.Location = New System.Drawing.Point(407, 26)
        TextBox_Ymax_T8.MaxLength = 6
        TextBox_Ymax_T8.Name = "TextBox_Ymax_T8"
        TextBox_Ymax_T8.Size = New System.Drawing.Size(50, 20)
        TextBox_Ymax_T8.TabIndex = 242
        '
        'TextBox_Ymin_T8
        '
        TextBox_Ymin_T8.Location = New System.Drawing.Point(314, 26)
        TextBox_Ymin_T8.MaxLength = 6
        TextBox_Ymin_T8.Name = "TextBox_Ymin_T8"
        TextBox_Ymin_T8.Size = New System.Drawing.Size(50, 20)
        TextBox_Ymin_T8.TabIndex = 240
        '
        'TextBox_Xmax_T8
        '
        TextBox_Xmax_T8.Location = New System.Drawing.Point(407, 4)
        TextBox_Xmax_T8.MaxLength = 6
        TextBox_Xmax_T8.Name = "TextBox_Xmax_T8"
        TextBox_Xmax_T8.Size = New System.Drawing.Size(50, 20)
        TextBox_Xmax_T8.TabIndex = 238
        '
        'TextBox_Xmin_T8
        '
        TextBox_Xmin_T8.Location = New System.Drawing.Point(314, 4)
        TextBox_Xmin_T8.MaxLength = 6
        TextBox_Xmin_T8.Name = "TextBox_Xmin_T8"
        TextBox_Xmin_T8.Size = New System.Drawing.Size(50, 20)
        TextBox_Xmin_T8.TabIndex = 236
        '
        'TextBox_INPUT_T8
        '
        TextBox_INPUT_T8.BackColor = System.Drawing.Color.Navy
        TextBox_INPUT_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        TextBox_INPUT_T8.Location = New System.Drawing.Point(4, 91)
        TextBox_INPUT_T8.MaxLength = 1000000000
        TextBox_INPUT_T8.Multiline = True
        TextBox_INPUT_T8.Name = "TextBox_INPUT_T8"
        TextBox_INPUT_T8.ReadOnly = True
        TextBox_INPUT_T8.ScrollBars = System.Windows.Forms.ScrollBars.Both
        TextBox_INPUT_T8.Size = New System.Drawing.Size(198, 328)
        TextBox_INPUT_T8.TabIndex = 227
        TextBox_INPUT_T8.WordWrap = False
        '
        'TextBox_OUTPUT_T8
        '
        TextBox_OUTPUT_T8.BackColor = System.Drawing.Color.Navy
        TextBox_OUTPUT_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        TextBox_OUTPUT_T8.Location = New System.Drawing.Point(4, 425)
        TextBox_OUTPUT_T8.MaxLength = 1000000000
        TextBox_OUTPUT_T8.Multiline = True
        TextBox_OUTPUT_T8.Name = "TextBox_OUTPUT_T8"
        TextBox_OUTPUT_T8.ReadOnly = True
        TextBox_OUTPUT_T8.ScrollBars = System.Windows.Forms.ScrollBars.Both
        TextBox_OUTPUT_T8.Size = New System.Drawing.Size(198, 328)
        TextBox_OUTPUT_T8.TabIndex = 228
        TextBox_OUTPUT_T8.WordWrap = False
        '
        'CheckBox_X_Mg_T8
        '
        CheckBox_X_Mg_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_X_Mg_T8.Location = New System.Drawing.Point(474, 3)
        CheckBox_X_Mg_T8.Name = "CheckBox_X_Mg_T8"
        CheckBox_X_Mg_T8.Size = New System.Drawing.Size(50, 22)
        CheckBox_X_Mg_T8.TabIndex = 252
        CheckBox_X_Mg_T8.Text = "XMg"
        CheckBox_X_Mg_T8.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Label104.AutoSize = True
        Label104.ForeColor = System.Drawing.Color.WhiteSmoke
        Label104.Location = New System.Drawing.Point(371, 30)
        Label104.Name = "Label104"
        Label104.Size = New System.Drawing.Size(33, 13)
        Label104.TabIndex = 241
        Label104.Text = "Ymax"
        Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Xmg_T8
        '
        CheckBox_Xmg_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_Xmg_T8.Location = New System.Drawing.Point(530, 3)
        CheckBox_Xmg_T8.Name = "CheckBox_Xmg_T8"
        CheckBox_Xmg_T8.Size = New System.Drawing.Size(49, 22)
        CheckBox_Xmg_T8.TabIndex = 253
        CheckBox_Xmg_T8.Text = "Xmg"
        CheckBox_Xmg_T8.UseVisualStyleBackColor = True
        '
        'Label_TFmax_T8
        '
        Label_TFmax_T8.AutoSize = True
        Label_TFmax_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_TFmax_T8.Location = New System.Drawing.Point(585, 34)
        Label_TFmax_T8.Name = "Label_TFmax_T8"
        Label_TFmax_T8.Size = New System.Drawing.Size(57, 13)
        Label_TFmax_T8.TabIndex = 246
        Label_TFmax_T8.Text = "R5=00000"
        Label_TFmax_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Y_Mg_T8
        '
        CheckBox_Y_Mg_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_Y_Mg_T8.Location = New System.Drawing.Point(474, 25)
        CheckBox_Y_Mg_T8.Name = "CheckBox_Y_Mg_T8"
        CheckBox_Y_Mg_T8.Size = New System.Drawing.Size(50, 22)
        CheckBox_Y_Mg_T8.TabIndex = 254
        CheckBox_Y_Mg_T8.Text = "YMg"
        CheckBox_Y_Mg_T8.UseVisualStyleBackColor = True
        '
        'Label106
        '
        Label106.AutoSize = True
        Label106.ForeColor = System.Drawing.Color.WhiteSmoke
        Label106.Location = New System.Drawing.Point(278, 30)
        Label106.Name = "Label106"
        Label106.Size = New System.Drawing.Size(30, 13)
        Label106.TabIndex = 239
        Label106.Text = "Ymin"
        Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Ymg_T8
        '
        CheckBox_Ymg_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_Ymg_T8.Location = New System.Drawing.Point(530, 25)
        CheckBox_Ymg_T8.Name = "CheckBox_Ymg_T8"
        CheckBox_Ymg_T8.Size = New System.Drawing.Size(49, 22)
        CheckBox_Ymg_T8.TabIndex = 255
        CheckBox_Ymg_T8.Text = "Ymg"
        CheckBox_Ymg_T8.UseVisualStyleBackColor = True
        '
        'Label_Mgr_T8
        '
        Label_Mgr_T8.AutoSize = True
        Label_Mgr_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_Mgr_T8.Location = New System.Drawing.Point(777, 9)
        Label_Mgr_T8.Name = "Label_Mgr_T8"
        Label_Mgr_T8.Size = New System.Drawing.Size(57, 13)
        Label_Mgr_T8.TabIndex = 245
        Label_Mgr_T8.Text = "R3=00000"
        Label_Mgr_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Isp_T8
        '
        Label_Isp_T8.AutoSize = True
        Label_Isp_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_Isp_T8.Location = New System.Drawing.Point(680, 34)
        Label_Isp_T8.Name = "Label_Isp_T8"
        Label_Isp_T8.Size = New System.Drawing.Size(57, 13)
        Label_Isp_T8.TabIndex = 247
        Label_Isp_T8.Text = "R6=00000"
        Label_Isp_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Ito_T8
        '
        Label_Ito_T8.AutoSize = True
        Label_Ito_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_Ito_T8.Location = New System.Drawing.Point(680, 59)
        Label_Ito_T8.Name = "Label_Ito_T8"
        Label_Ito_T8.Size = New System.Drawing.Size(63, 13)
        Label_Ito_T8.TabIndex = 250
        Label_Ito_T8.Text = "R10=00000"
        Label_Ito_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_M_LEVEL_T8
        '
        Label_M_LEVEL_T8.AutoSize = True
        Label_M_LEVEL_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_M_LEVEL_T8.Location = New System.Drawing.Point(777, 59)
        Label_M_LEVEL_T8.Name = "Label_M_LEVEL_T8"
        Label_M_LEVEL_T8.Size = New System.Drawing.Size(63, 13)
        Label_M_LEVEL_T8.TabIndex = 251
        Label_M_LEVEL_T8.Text = "R11=00000"
        Label_M_LEVEL_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Tburn_T8
        '
        Label_Tburn_T8.AutoSize = True
        Label_Tburn_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_Tburn_T8.Location = New System.Drawing.Point(680, 9)
        Label_Tburn_T8.Name = "Label_Tburn_T8"
        Label_Tburn_T8.Size = New System.Drawing.Size(57, 13)
        Label_Tburn_T8.TabIndex = 244
        Label_Tburn_T8.Text = "R2=00000"
        Label_Tburn_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Favg_T8
        '
        Label_Favg_T8.AutoSize = True
        Label_Favg_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_Favg_T8.Location = New System.Drawing.Point(585, 59)
        Label_Favg_T8.Name = "Label_Favg_T8"
        Label_Favg_T8.Size = New System.Drawing.Size(57, 13)
        Label_Favg_T8.TabIndex = 249
        Label_Favg_T8.Text = "R9=00000"
        Label_Favg_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label113
        '
        Label113.AutoSize = True
        Label113.ForeColor = System.Drawing.Color.WhiteSmoke
        Label113.Location = New System.Drawing.Point(278, 8)
        Label113.Name = "Label113"
        Label113.Size = New System.Drawing.Size(30, 13)
        Label113.TabIndex = 235
        Label113.Text = "Xmin"
        Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label114
        '
        Label114.AutoSize = True
        Label114.ForeColor = System.Drawing.Color.WhiteSmoke
        Label114.Location = New System.Drawing.Point(371, 8)
        Label114.Name = "Label114"
        Label114.Size = New System.Drawing.Size(33, 13)
        Label114.TabIndex = 237
        Label114.Text = "Xmax"
        Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fmax_T8
        '
        Label_Fmax_T8.AutoSize = True
        Label_Fmax_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_Fmax_T8.Location = New System.Drawing.Point(585, 9)
        Label_Fmax_T8.Name = "Label_Fmax_T8"
        Label_Fmax_T8.Size = New System.Drawing.Size(57, 13)
        Label_Fmax_T8.TabIndex = 243
        Label_Fmax_T8.Text = "R1=00000"
        Label_Fmax_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CLASS_T8
        '
        Label_CLASS_T8.AutoSize = True
        Label_CLASS_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        Label_CLASS_T8.Location = New System.Drawing.Point(777, 34)
        Label_CLASS_T8.Name = "Label_CLASS_T8"
        Label_CLASS_T8.Size = New System.Drawing.Size(57, 13)
        Label_CLASS_T8.TabIndex = 248
        Label_CLASS_T8.Text = "R7=00000"
        Label_CLASS_T8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC_T8
        '
        CheckBox_CHC_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_CHC_T8.Location = New System.Drawing.Point(215, 42)
        CheckBox_CHC_T8.Name = "CheckBox_CHC_T8"
        CheckBox_CHC_T8.Size = New System.Drawing.Size(53, 22)
        CheckBox_CHC_T8.TabIndex = 233
        CheckBox_CHC_T8.Text = "CH C"
        CheckBox_CHC_T8.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB_T8
        '
        CheckBox_CHB_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_CHB_T8.Location = New System.Drawing.Point(215, 23)
        CheckBox_CHB_T8.Name = "CheckBox_CHB_T8"
        CheckBox_CHB_T8.Size = New System.Drawing.Size(53, 22)
        CheckBox_CHB_T8.TabIndex = 232
        CheckBox_CHB_T8.Text = "CH B"
        CheckBox_CHB_T8.UseVisualStyleBackColor = True
        '
        'CheckBox_CHA_T8
        '
        CheckBox_CHA_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_CHA_T8.Location = New System.Drawing.Point(215, 4)
        CheckBox_CHA_T8.Name = "CheckBox_CHA_T8"
        CheckBox_CHA_T8.Size = New System.Drawing.Size(53, 22)
        CheckBox_CHA_T8.TabIndex = 231
        CheckBox_CHA_T8.Text = "CH A"
        CheckBox_CHA_T8.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT_T8
        '
        CheckBox_CHT_T8.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_CHT_T8.Location = New System.Drawing.Point(215, 61)
        CheckBox_CHT_T8.Name = "CheckBox_CHT_T8"
        CheckBox_CHT_T8.Size = New System.Drawing.Size(53, 22)
        CheckBox_CHT_T8.TabIndex = 234
        CheckBox_CHT_T8.Text = "CH T"
        CheckBox_CHT_T8.UseVisualStyleBackColor = True
        '
        'Button_RESET_T8
        '
        Button_RESET_T8.BackColor = System.Drawing.Color.White
        Button_RESET_T8.FlatAppearance.BorderColor = System.Drawing.Color.White
        Button_RESET_T8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Button_RESET_T8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Button_RESET_T8.Location = New System.Drawing.Point(15, 49)
        Button_RESET_T8.Name = "Button_RESET_T8"
        Button_RESET_T8.Size = New System.Drawing.Size(53, 22)
        Button_RESET_T8.TabIndex = 229
        Button_RESET_T8.Text = "RESET"
        Button_RESET_T8.UseVisualStyleBackColor = False
        '
        'Button_IMG_T8
        '
        Button_IMG_T8.BackColor = System.Drawing.Color.White
        Button_IMG_T8.FlatAppearance.BorderColor = System.Drawing.Color.White
        Button_IMG_T8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Button_IMG_T8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Button_IMG_T8.Location = New System.Drawing.Point(133, 49)
        Button_IMG_T8.Name = "Button_IMG_T8"
        Button_IMG_T8.Size = New System.Drawing.Size(53, 22)
        Button_IMG_T8.TabIndex = 230
        Button_IMG_T8.Text = "IMG"
        Button_IMG_T8.UseVisualStyleBackColor = False
        '
        'Button_OPEN_T8
        '
        Button_OPEN_T8.BackColor = System.Drawing.Color.White
        Button_OPEN_T8.Location = New System.Drawing.Point(12, 15)
        Button_OPEN_T8.Name = "Button_OPEN_T8"
        Button_OPEN_T8.Size = New System.Drawing.Size(85, 21)
        Button_OPEN_T8.TabIndex = 225
        Button_OPEN_T8.Text = "OPEN"
        Button_OPEN_T8.UseVisualStyleBackColor = False
        '
        'Button_PLOT_T8
        '
        Button_PLOT_T8.BackColor = System.Drawing.Color.White
        Button_PLOT_T8.Location = New System.Drawing.Point(103, 15)
        Button_PLOT_T8.Name = "Button_PLOT_T8"
        Button_PLOT_T8.Size = New System.Drawing.Size(85, 21)
        Button_PLOT_T8.TabIndex = 226
        Button_PLOT_T8.Text = "PLOT"
        Button_PLOT_T8.UseVisualStyleBackColor = False
        '
        'ShapeContainer9
        '
        ShapeContainer9.Location = New System.Drawing.Point(3, 3)
        ShapeContainer9.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer9.Name = "ShapeContainer9"
        ShapeContainer9.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {LineShape48, LineShape47, LineShape46, LineShape45, LineShape44, LineShape43})
        ShapeContainer9.Size = New System.Drawing.Size(1346, 751)
        ShapeContainer9.TabIndex = 272
        ShapeContainer9.TabStop = False
        '
        'LineShape48
        '
        LineShape48.BorderColor = System.Drawing.Color.WhiteSmoke
        LineShape48.Name = "LineShape48"
        LineShape48.X1 = 850
        LineShape48.X2 = 850
        LineShape48.Y1 = -3
        LineShape48.Y2 = 79
        '
        'LineShape47
        '
        LineShape47.BorderColor = System.Drawing.Color.WhiteSmoke
        LineShape47.Name = "LineShape47"
        LineShape47.X1 = 577
        LineShape47.X2 = 577
        LineShape47.Y1 = -3
        LineShape47.Y2 = 79
        '
        'LineShape46
        '
        LineShape46.BorderColor = System.Drawing.Color.WhiteSmoke
        LineShape46.Name = "LineShape46"
        LineShape46.X1 = 265
        LineShape46.X2 = 577
        LineShape46.Y1 = 46
        LineShape46.Y2 = 46
        '
        'LineShape45
        '
        LineShape45.BorderColor = System.Drawing.Color.WhiteSmoke
        LineShape45.Name = "LineShape45"
        LineShape45.X1 = 265
        LineShape45.X2 = 265
        LineShape45.Y1 = -3
        LineShape45.Y2 = 79
        '
        'LineShape44
        '
        LineShape44.BorderColor = System.Drawing.Color.WhiteSmoke
        LineShape44.Name = "LineShape44"
        LineShape44.X1 = 204
        LineShape44.X2 = 204
        LineShape44.Y1 = -6
        LineShape44.Y2 = 759
        '
        'LineShape43
        '
        LineShape43.BorderColor = System.Drawing.Color.WhiteSmoke
        LineShape43.Name = "LineShape43"
        LineShape43.X1 = -5
        LineShape43.X2 = 1351
        LineShape43.Y1 = 80
        LineShape43.Y2 = 80
        '
        'TabPage9
        '
        TabPage9.BackColor = System.Drawing.Color.Navy
        TabPage9.Controls.Add(Me.Button_ENG_T7)
        TabPage9.Controls.Add(Me.Chart_T7)
        TabPage9.Controls.Add(Me.CheckBox_INCREMENTAL_T7)
        TabPage9.Controls.Add(Me.CheckBox_WAIVER_T7)
        TabPage9.Controls.Add(Me.Label89)
        TabPage9.Controls.Add(Me.TextBox_STEADY_STATE_T7)
        TabPage9.Controls.Add(Me.TextBox_INCREMENTS_T7)
        TabPage9.Controls.Add(Me.TextBox_WAIVER_T7)
        TabPage9.Controls.Add(Me.TextBox_Ymax_T7)
        TabPage9.Controls.Add(Me.TextBox_Ymin_T7)
        TabPage9.Controls.Add(Me.TextBox_NOTES_T7)
        TabPage9.Controls.Add(Me.TextBox_COEF_T_T7)
        TabPage9.Controls.Add(Me.TextBox_COEF_C_T7)
        TabPage9.Controls.Add(Me.TextBox_COEF_B_T7)
        TabPage9.Controls.Add(Me.TextBox_COEF_A_T7)
        TabPage9.Controls.Add(Me.TextBox_MGR_T7)
        TabPage9.Controls.Add(Me.TextBox_TRIG_PORT_T7)
        TabPage9.Controls.Add(Me.TextBox_TEST_N_T7)
        TabPage9.Controls.Add(Me.TextBox_TEST_NAME_T7)
        TabPage9.Controls.Add(Me.TextBox_Xmax_T7)
        TabPage9.Controls.Add(Me.TextBox_Xmin_T7)
        TabPage9.Controls.Add(Me.TextBox_INPUT_T7)
        TabPage9.Controls.Add(Me.TextBox_OUTPUT_T7)
        TabPage9.Controls.Add(Me.CheckBox_X_Mg_T7)
        TabPage9.Controls.Add(Me.Label90)
        TabPage9.Controls.Add(Me.CheckBox_Xmg_T7)
        TabPage9.Controls.Add(Me.Label_TFmax_T7)
        TabPage9.Controls.Add(Me.CheckBox_Y_Mg_T7)
        TabPage9.Controls.Add(Me.Label92)
        TabPage9.Controls.Add(Me.CheckBox_Ymg_T7)
        TabPage9.Controls.Add(Me.Label_Mgr_T7)
        TabPage9.Controls.Add(Me.Label_Isp_T7)
        TabPage9.Controls.Add(Me.Label_Ito_T7)
        TabPage9.Controls.Add(Me.Label_M_LEVEL_T7)
        TabPage9.Controls.Add(Me.Label_Tburn_T7)
        TabPage9.Controls.Add(Me.Label_Favg_T7)
        TabPage9.Controls.Add(Me.Label99)
        TabPage9.Controls.Add(Me.Label100)
        TabPage9.Controls.Add(Me.Label_Fmax_T7)
        TabPage9.Controls.Add(Me.Label_CLASS_T7)
        TabPage9.Controls.Add(Me.CheckBox_CHC_T7)
        TabPage9.Controls.Add(Me.CheckBox_CHB_T7)
        TabPage9.Controls.Add(Me.CheckBox_CHA_T7)
        TabPage9.Controls.Add(Me.CheckBox_CHT_T7)
        TabPage9.Controls.Add(Me.Button_RESET_T7)
        TabPage9.Controls.Add(Me.Button_IMG_T7)
        TabPage9.Controls.Add(Me.Button_OPEN_T7)
        TabPage9.Controls.Add(Me.Button_PLOT_T7)
        TabPage9.Controls.Add(Me.ShapeContainer8)
        TabPage9.Location = New System.Drawing.Point(4, 22)
        TabPage9.Name = "TabPage9"
        TabPage9.Padding = New System.Windows.Forms.Padding(3)
        TabPage9.Size = New System.Drawing.Size(1352, 757)
        TabPage9.TabIndex = 8
        TabPage9.Text = "TEST 7"
        '
        'ChartArea_T7
        '
        ChartArea22.Name = "ChartArea_T7"
        Chart_T7.ChartAreas.Add(ChartArea22)
        '
        'Legend22
        '
        Legend22.Alignment = System.Drawing.StringAlignment.Center
        Legend22.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend22.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend22.Name = "Legend1"
        Legend22.Position.Auto = False
        Legend22.Position.Height = 3.630862!
        Legend22.Position.Width = 30.30035!
        Legend22.Position.X = 34.84982!
        Legend22.Position.Y = 95.0!
        Legend22.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Wide
        Chart_T7.Legends.Add(Legend22)
        Chart_T7.Location = New System.Drawing.Point(215, 91)
        Chart_T7.Name = "Chart_T7"
        Series42.BorderWidth = 2
        Series42.ChartArea = "ChartArea_T7"
        Series42.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series42.Legend = "Legend1"
        Series42.Name = "T7_CHA"
        Series43.BorderWidth = 2
        Series43.ChartArea = "ChartArea_T7"
        Series43.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series43.Legend = "Legend1"
        Series43.Name = "T7_CHB"
        Series44.BorderWidth = 2
        Series44.ChartArea = "ChartArea_T7"
        Series44.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series44.Legend = "Legend1"
        Series44.Name = "T7_CHC"
        Series45.BorderWidth = 2
        Series45.ChartArea = "ChartArea_T7"
        Series45.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series45.Legend = "Legend1"
        Series45.Name = "T7_CHT"
        Series46.BorderWidth = 2
        Series46.ChartArea = "ChartArea_T7"
        Series46.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series46.Color = System.Drawing.Color.Red
        Series46.IsVisibleInLegend = False
        Series46.Legend = "Legend1"
        Series46.Name = "START"
        Series47.BorderWidth = 2
        Series47.ChartArea = "ChartArea_T7"
        Series47.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series47.Color = System.Drawing.Color.Red
        Series47.IsVisibleInLegend = False
        Series47.Legend = "Legend1"
        Series47.Name = "END"
        Chart_T7.Series.Add(Series42)
        Chart_T7.Series.Add(Series43)
        Chart_T7.Series.Add(Series44)
        Chart_T7.Series.Add(Series45)
        Chart_T7.Series.Add(Series46)
        Chart_T7.Series.Add(Series47)
        Chart_T7.Size = New System.Drawing.Size(1133, 662)
        Chart_T7.TabIndex = 271
        Chart_T7.Text = "Chart8"
        '
        'CheckBox_INCREMENTAL_T7
        '
        CheckBox_INCREMENTAL_T7.Checked = True
        CheckBox_INCREMENTAL_T7.CheckState = System.Windows.Forms.CheckState.Checked
        CheckBox_INCREMENTAL_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_INCREMENTAL_T7.Location = New System.Drawing.Point(381, 55)
        CheckBox_INCREMENTAL_T7.Name = "CheckBox_INCREMENTAL_T7"
        CheckBox_INCREMENTAL_T7.Size = New System.Drawing.Size(82, 22)
        CheckBox_INCREMENTAL_T7.TabIndex = 270
        CheckBox_INCREMENTAL_T7.Text = "Incremental"
        CheckBox_INCREMENTAL_T7.UseVisualStyleBackColor = True
        '
        'CheckBox_WAIVER_T7
        '
        CheckBox_WAIVER_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_WAIVER_T7.Location = New System.Drawing.Point(277, 55)
        CheckBox_WAIVER_T7.Name = "CheckBox_WAIVER_T7"
        CheckBox_WAIVER_T7.Size = New System.Drawing.Size(60, 22)
        CheckBox_WAIVER_T7.TabIndex = 269
        CheckBox_WAIVER_T7.Text = "Waiver"
        CheckBox_WAIVER_T7.UseVisualStyleBackColor = True
        '
        'Label89
        '
        Label89.AutoSize = True
        Label89.ForeColor = System.Drawing.Color.WhiteSmoke
        Label89.Location = New System.Drawing.Point(512, 60)
        Label89.Name = "Label89"
        Label89.Size = New System.Drawing.Size(24, 13)
        Label89.TabIndex = 268
        Label89.Text = "SS:"
        Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_STEADY_STATE_T7
        '
        TextBox_STEADY_STATE_T7.Location = New System.Drawing.Point(536, 56)
        TextBox_STEADY_STATE_T7.MaxLength = 6
        TextBox_STEADY_STATE_T7.Name = "TextBox_STEADY_STATE_T7"
        TextBox_STEADY_STATE_T7.Size = New System.Drawing.Size(39, 20)
        TextBox_STEADY_STATE_T7.TabIndex = 267
        TextBox_STEADY_STATE_T7.Text = "0.25"
        '
        'TextBox_INCREMENTS_T7
        '
        TextBox_INCREMENTS_T7.Location = New System.Drawing.Point(465, 56)
        TextBox_INCREMENTS_T7.MaxLength = 6
        TextBox_INCREMENTS_T7.Name = "TextBox_INCREMENTS_T7"
        TextBox_INCREMENTS_T7.Size = New System.Drawing.Size(39, 20)
        TextBox_INCREMENTS_T7.TabIndex = 266
        TextBox_INCREMENTS_T7.Text = "3"
        '
        'TextBox_WAIVER_T7
        '
        TextBox_WAIVER_T7.Location = New System.Drawing.Point(339, 56)
        TextBox_WAIVER_T7.MaxLength = 6
        TextBox_WAIVER_T7.Name = "TextBox_WAIVER_T7"
        TextBox_WAIVER_T7.Size = New System.Drawing.Size(39, 20)
        TextBox_WAIVER_T7.TabIndex = 265
        TextBox_WAIVER_T7.Text = "0.5"
        '
        'TextBox_Ymax_T7
        '
        TextBox_Ymax_T7.Location = New System.Drawing.Point(407, 26)
        TextBox_Ymax_T7.MaxLength = 6
        TextBox_Ymax_T7.Name = "TextBox_Ymax_T7"
        TextBox_Ymax_T7.Size = New System.Drawing.Size(50, 20)
        TextBox_Ymax_T7.TabIndex = 242
        '
        'TextBox_Ymin_T7
        '
        TextBox_Ymin_T7.Location = New System.Drawing.Point(314, 26)
        TextBox_Ymin_T7.MaxLength = 6
        TextBox_Ymin_T7.Name = "TextBox_Ymin_T7"
        TextBox_Ymin_T7.Size = New System.Drawing.Size(50, 20)
        TextBox_Ymin_T7.TabIndex = 240
        '
        'TextBox_Xmax_T7
        '
        TextBox_Xmax_T7.Location = New System.Drawing.Point(407, 4)
        TextBox_Xmax_T7.MaxLength = 6
        TextBox_Xmax_T7.Name = "TextBox_Xmax_T7"
        TextBox_Xmax_T7.Size = New System.Drawing.Size(50, 20)
        TextBox_Xmax_T7.TabIndex = 238
        '
        'TextBox_Xmin_T7
        '
        TextBox_Xmin_T7.Location = New System.Drawing.Point(314, 4)
        TextBox_Xmin_T7.MaxLength = 6
        TextBox_Xmin_T7.Name = "TextBox_Xmin_T7"
        TextBox_Xmin_T7.Size = New System.Drawing.Size(50, 20)
        TextBox_Xmin_T7.TabIndex = 236
        '
        'TextBox_INPUT_T7
        '
        TextBox_INPUT_T7.BackColor = System.Drawing.Color.Navy
        TextBox_INPUT_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        TextBox_INPUT_T7.Location = New System.Drawing.Point(4, 91)
        TextBox_INPUT_T7.MaxLength = 1000000000
        TextBox_INPUT_T7.Multiline = True
        TextBox_INPUT_T7.Name = "TextBox_INPUT_T7"
        TextBox_INPUT_T7.ReadOnly = True
        TextBox_INPUT_T7.ScrollBars = System.Windows.Forms.ScrollBars.Both
        TextBox_INPUT_T7.Size = New System.Drawing.Size(198, 328)
        TextBox_INPUT_T7.TabIndex = 227
        TextBox_INPUT_T7.WordWrap = False
        '
        'TextBox_OUTPUT_T7
        '
        TextBox_OUTPUT_T7.BackColor = System.Drawing.Color.Navy
        TextBox_OUTPUT_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        TextBox_OUTPUT_T7.Location = New System.Drawing.Point(4, 425)
        TextBox_OUTPUT_T7.MaxLength = 1000000000
        TextBox_OUTPUT_T7.Multiline = True
        TextBox_OUTPUT_T7.Name = "TextBox_OUTPUT_T7"
        TextBox_OUTPUT_T7.ReadOnly = True
        TextBox_OUTPUT_T7.ScrollBars = System.Windows.Forms.ScrollBars.Both
        TextBox_OUTPUT_T7.Size = New System.Drawing.Size(198, 328)
        TextBox_OUTPUT_T7.TabIndex = 228
        TextBox_OUTPUT_T7.WordWrap = False
        '
        'CheckBox_X_Mg_T7
        '
        CheckBox_X_Mg_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        CheckBox_X_Mg_T7.Location = New System.Drawing.Point(474, 3)
        CheckBox_X_Mg_T7.Name = "CheckBox_X_Mg_T7"
        CheckBox_X_Mg_T7.Size = New System.Drawing.Size(50, 22)
        CheckBox_X_Mg_T7.TabIndex = 252
        CheckBox_X_Mg_T7.Text = "XMg"
        CheckBox_X_Mg_T7.UseVisualStyleBackColor = True
        '
        'Label90
        '
        Label90.AutoSize = True
        Label90.ForeColor = System.Drawing.Color.WhiteSmoke
        Label90.Location = New System.Drawing.Point(371, 30)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(33, 13)
        Label90.TabIndex = 241
        Label90.Text = "Ymax"
        Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    End Sub

End Class
