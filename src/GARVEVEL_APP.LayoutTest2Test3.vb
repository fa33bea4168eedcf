Partial Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series31 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series32 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series33 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series34 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series35 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series36 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series25 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series26 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series27 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series28 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series29 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series30 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.TabPage5.Controls.Add(Me.TextBox_Ymax_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_Ymin_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_NOTES_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_COEF_T_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_COEF_C_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_COEF_B_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_COEF_A_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_MGR_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_TRIG_PORT_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_TEST_N_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_TEST_NAME_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_Xmax_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_Xmin_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_INPUT_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_OUTPUT_T3)
        Me.TabPage5.Controls.Add(Me.CheckBox_X_Mg_T3)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.CheckBox_Xmg_T3)
        Me.TabPage5.Controls.Add(Me.Label_TFmax_T3)
        Me.TabPage5.Controls.Add(Me.CheckBox_Y_Mg_T3)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.CheckBox_Ymg_T3)
        Me.TabPage5.Controls.Add(Me.Label_Mgr_T3)
        Me.TabPage5.Controls.Add(Me.Label_Isp_T3)
        Me.TabPage5.Controls.Add(Me.Label_Ito_T3)
        Me.TabPage5.Controls.Add(Me.Label_M_LEVEL_T3)
        Me.TabPage5.Controls.Add(Me.Label_Tburn_T3)
        Me.TabPage5.Controls.Add(Me.Label_Favg_T3)
        Me.TabPage5.Controls.Add(Me.Label43)
        Me.TabPage5.Controls.Add(Me.Label44)
        Me.TabPage5.Controls.Add(Me.Label_Fmax_T3)
        Me.TabPage5.Controls.Add(Me.Label_CLASS_T3)
        Me.TabPage5.Controls.Add(Me.CheckBox_CHC_T3)
        Me.TabPage5.Controls.Add(Me.CheckBox_CHB_T3)
        Me.TabPage5.Controls.Add(Me.CheckBox_CHA_T3)
        Me.TabPage5.Controls.Add(Me.CheckBox_CHT_T3)
        Me.TabPage5.Controls.Add(Me.Button_RESET_T3)
        Me.TabPage5.Controls.Add(Me.Button_IMG_T3)
        Me.TabPage5.Controls.Add(Me.Button_OPEN_T3)
        Me.TabPage5.Controls.Add(Me.Button_PLOT_T3)
        Me.TabPage5.Controls.Add(Me.ShapeContainer4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TEST 3"
        '
        'Chart_T3
        '
        ChartArea6.Name = "ChartArea_T3"
        Me.Chart_T3.ChartAreas.Add(ChartArea6)
        Legend6.Alignment = System.Drawing.StringAlignment.Center
        Legend6.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend6.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend6.Name = "Legend1"
        Legend6.Position.Auto = False
        Legend6.Position.Height = 3.630862!
        Legend6.Position.Width = 30.30035!
        Legend6.Position.X = 34.84982!
        Legend6.Position.Y = 95.0!
        Legend6.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Wide
        Me.Chart_T3.Legends.Add(Legend6)
        Me.Chart_T3.Location = New System.Drawing.Point(215, 91)
        Me.Chart_T3.Name = "Chart_T3"
        Series31.BorderWidth = 2
        Series31.ChartArea = "ChartArea_T3"
        Series31.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series31.Legend = "Legend1"
        Series31.Name = "T3_CHA"
        Series32.BorderWidth = 2
        Series32.ChartArea = "ChartArea_T3"
        Series32.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series32.Legend = "Legend1"
        Series32.Name = "T3_CHB"
        Series33.BorderWidth = 2
        Series33.ChartArea = "ChartArea_T3"
        Series33.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series33.Legend = "Legend1"
        Series33.Name = "T3_CHC"
        Series34.BorderWidth = 2
        Series34.ChartArea = "ChartArea_T3"
        Series34.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series34.Legend = "Legend1"
        Series34.Name = "T3_CHT"
        Series35.BorderWidth = 2
        Series35.ChartArea = "ChartArea_T3"
        Series35.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series35.Color = System.Drawing.Color.Red
        Series35.IsVisibleInLegend = False
        Series35.Legend = "Legend1"
        Series35.Name = "START"
        Series36.BorderWidth = 2
        Series36.ChartArea = "ChartArea_T3"
        Series36.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series36.Color = System.Drawing.Color.Red
        Series36.IsVisibleInLegend = False
        Series36.Legend = "Legend1"
        Series36.Name = "END"
        Me.Chart_T3.Series.Add(Series31)
        Me.Chart_T3.Series.Add(Series32)
        Me.Chart_T3.Series.Add(Series33)
        Me.Chart_T3.Series.Add(Series34)
        Me.Chart_T3.Series.Add(Series35)
        Me.Chart_T3.Series.Add(Series36)
        Me.Chart_T3.Size = New System.Drawing.Size(1133, 662)
        Me.Chart_T3.TabIndex = 271
        Me.Chart_T3.Text = "Chart4"
        '
        'CheckBox_INCREMENTAL_T3
        '
        Me.CheckBox_INCREMENTAL_T3.Checked = True
        Me.CheckBox_INCREMENTAL_T3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_INCREMENTAL_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_INCREMENTAL_T3.Location = New System.Drawing.Point(381, 55)
        Me.CheckBox_INCREMENTAL_T3.Name = "CheckBox_INCREMENTAL_T3"
        Me.CheckBox_INCREMENTAL_T3.Size = New System.Drawing.Size(82, 22)
        Me.CheckBox_INCREMENTAL_T3.TabIndex = 270
        Me.CheckBox_INCREMENTAL_T3.Text = "Incremental"
        Me.CheckBox_INCREMENTAL_T3.UseVisualStyleBackColor = True
        '
        'CheckBox_WAIVER_T3
        '
        Me.CheckBox_WAIVER_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_WAIVER_T3.Location = New System.Drawing.Point(277, 55)
        Me.CheckBox_WAIVER_T3.Name = "CheckBox_WAIVER_T3"
        Me.CheckBox_WAIVER_T3.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox_WAIVER_T3.TabIndex = 269
        Me.CheckBox_WAIVER_T3.Text = "Waiver"
        Me.CheckBox_WAIVER_T3.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label33.Location = New System.Drawing.Point(512, 60)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(24, 13)
        Me.Label33.TabIndex = 268
        Me.Label33.Text = "SS:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_STEADY_STATE_T3
        '
        Me.TextBox_STEADY_STATE_T3.Location = New System.Drawing.Point(536, 56)
        Me.TextBox_STEADY_STATE_T3.MaxLength = 6
        Me.TextBox_STEADY_STATE_T3.Name = "TextBox_STEADY_STATE_T3"
        Me.TextBox_STEADY_STATE_T3.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_STEADY_STATE_T3.TabIndex = 267
        Me.TextBox_STEADY_STATE_T3.Text = "0.25"
        '
        'TextBox_INCREMENTS_T3
        '
        Me.TextBox_INCREMENTS_T3.Location = New System.Drawing.Point(465, 56)
        Me.TextBox_INCREMENTS_T3.MaxLength = 6
        Me.TextBox_INCREMENTS_T3.Name = "TextBox_INCREMENTS_T3"
        Me.TextBox_INCREMENTS_T3.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_INCREMENTS_T3.TabIndex = 266
        Me.TextBox_INCREMENTS_T3.Text = "3"
        '
        'TextBox_WAIVER_T3
        '
        Me.TextBox_WAIVER_T3.Location = New System.Drawing.Point(339, 56)
        Me.TextBox_WAIVER_T3.MaxLength = 6
        Me.TextBox_WAIVER_T3.Name = "TextBox_WAIVER_T3"
        Me.TextBox_WAIVER_T3.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_WAIVER_T3.TabIndex = 265
        Me.TextBox_WAIVER_T3.Text = "0.5"
        '
        'TextBox_Ymax_T3
        '
        Me.TextBox_Ymax_T3.Location = New System.Drawing.Point(407, 26)
        Me.TextBox_Ymax_T3.MaxLength = 6
        Me.TextBox_Ymax_T3.Name = "TextBox_Ymax_T3"
        Me.TextBox_Ymax_T3.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymax_T3.TabIndex = 242
        '
        'TextBox_Ymin_T3
        '
        Me.TextBox_Ymin_T3.Location = New System.Drawing.Point(314, 26)
        Me.TextBox_Ymin_T3.MaxLength = 6
        Me.TextBox_Ymin_T3.Name = "TextBox_Ymin_T3"
        Me.TextBox_Ymin_T3.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymin_T3.TabIndex = 240
        '
        'TextBox_Xmax_T3
        '
        Me.TextBox_Xmax_T3.Location = New System.Drawing.Point(407, 4)
        Me.TextBox_Xmax_T3.MaxLength = 6
        Me.TextBox_Xmax_T3.Name = "TextBox_Xmax_T3"
        Me.TextBox_Xmax_T3.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmax_T3.TabIndex = 238
        '
        'TextBox_Xmin_T3
        '
        Me.TextBox_Xmin_T3.Location = New System.Drawing.Point(314, 4)
        Me.TextBox_Xmin_T3.MaxLength = 6
        Me.TextBox_Xmin_T3.Name = "TextBox_Xmin_T3"
        Me.TextBox_Xmin_T3.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmin_T3.TabIndex = 236
        '
        'TextBox_INPUT_T3
        '
        Me.TextBox_INPUT_T3.BackColor = System.Drawing.Color.Navy
        Me.TextBox_INPUT_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_INPUT_T3.Location = New System.Drawing.Point(4, 91)
        Me.TextBox_INPUT_T3.MaxLength = 1000000000
        Me.TextBox_INPUT_T3.Multiline = True
        Me.TextBox_INPUT_T3.Name = "TextBox_INPUT_T3"
        Me.TextBox_INPUT_T3.ReadOnly = True
        Me.TextBox_INPUT_T3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_INPUT_T3.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_INPUT_T3.TabIndex = 227
        Me.TextBox_INPUT_T3.WordWrap = False
        '
        'TextBox_OUTPUT_T3
        '
        Me.TextBox_OUTPUT_T3.BackColor = System.Drawing.Color.Navy
        Me.TextBox_OUTPUT_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_OUTPUT_T3.Location = New System.Drawing.Point(4, 425)
        Me.TextBox_OUTPUT_T3.MaxLength = 1000000000
        Me.TextBox_OUTPUT_T3.Multiline = True
        Me.TextBox_OUTPUT_T3.Name = "TextBox_OUTPUT_T3"
        Me.TextBox_OUTPUT_T3.ReadOnly = True
        Me.TextBox_OUTPUT_T3.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_OUTPUT_T3.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_OUTPUT_T3.TabIndex = 228
        Me.TextBox_OUTPUT_T3.WordWrap = False
        '
        'CheckBox_X_Mg_T3
        '
        Me.CheckBox_X_Mg_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_X_Mg_T3.Location = New System.Drawing.Point(474, 3)
        Me.CheckBox_X_Mg_T3.Name = "CheckBox_X_Mg_T3"
        Me.CheckBox_X_Mg_T3.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_X_Mg_T3.TabIndex = 252
        Me.CheckBox_X_Mg_T3.Text = "XMg"
        Me.CheckBox_X_Mg_T3.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label34.Location = New System.Drawing.Point(371, 30)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(33, 13)
        Me.Label34.TabIndex = 241
        Me.Label34.Text = "Ymax"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Xmg_T3
        '
        Me.CheckBox_Xmg_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Xmg_T3.Location = New System.Drawing.Point(530, 3)
        Me.CheckBox_Xmg_T3.Name = "CheckBox_Xmg_T3"
        Me.CheckBox_Xmg_T3.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Xmg_T3.TabIndex = 253
        Me.CheckBox_Xmg_T3.Text = "Xmg"
        Me.CheckBox_Xmg_T3.UseVisualStyleBackColor = True
        '
        'Label_TFmax_T3
        '
        Me.Label_TFmax_T3.AutoSize = True
        Me.Label_TFmax_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_TFmax_T3.Location = New System.Drawing.Point(585, 34)
        Me.Label_TFmax_T3.Name = "Label_TFmax_T3"
        Me.Label_TFmax_T3.Size = New System.Drawing.Size(57, 13)
        Me.Label_TFmax_T3.TabIndex = 246
        Me.Label_TFmax_T3.Text = "R5=00000"
        Me.Label_TFmax_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Y_Mg_T3
        '
        Me.CheckBox_Y_Mg_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Y_Mg_T3.Location = New System.Drawing.Point(474, 25)
        Me.CheckBox_Y_Mg_T3.Name = "CheckBox_Y_Mg_T3"
        Me.CheckBox_Y_Mg_T3.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_Y_Mg_T3.TabIndex = 254
        Me.CheckBox_Y_Mg_T3.Text = "YMg"
        Me.CheckBox_Y_Mg_T3.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label36.Location = New System.Drawing.Point(278, 30)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(30, 13)
        Me.Label36.TabIndex = 239
        Me.Label36.Text = "Ymin"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Ymg_T3
        '
        Me.CheckBox_Ymg_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Ymg_T3.Location = New System.Drawing.Point(530, 25)
        Me.CheckBox_Ymg_T3.Name = "CheckBox_Ymg_T3"
        Me.CheckBox_Ymg_T3.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Ymg_T3.TabIndex = 255
        Me.CheckBox_Ymg_T3.Text = "Ymg"
        Me.CheckBox_Ymg_T3.UseVisualStyleBackColor = True
        '
        'Label_Mgr_T3
        '
        Me.Label_Mgr_T3.AutoSize = True
        Me.Label_Mgr_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T3.Location = New System.Drawing.Point(777, 9)
        Me.Label_Mgr_T3.Name = "Label_Mgr_T3"
        Me.Label_Mgr_T3.Size = New System.Drawing.Size(57, 13)
        Me.Label_Mgr_T3.TabIndex = 245
        Me.Label_Mgr_T3.Text = "R3=00000"
        Me.Label_Mgr_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Isp_T3
        '
        Me.Label_Isp_T3.AutoSize = True
        Me.Label_Isp_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T3.Location = New System.Drawing.Point(680, 34)
        Me.Label_Isp_T3.Name = "Label_Isp_T3"
        Me.Label_Isp_T3.Size = New System.Drawing.Size(57, 13)
        Me.Label_Isp_T3.TabIndex = 247
        Me.Label_Isp_T3.Text = "R6=00000"
        Me.Label_Isp_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Ito_T3
        '
        Me.Label_Ito_T3.AutoSize = True
        Me.Label_Ito_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T3.Location = New System.Drawing.Point(680, 59)
        Me.Label_Ito_T3.Name = "Label_Ito_T3"
        Me.Label_Ito_T3.Size = New System.Drawing.Size(63, 13)
        Me.Label_Ito_T3.TabIndex = 250
        Me.Label_Ito_T3.Text = "R10=00000"
        Me.Label_Ito_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_M_LEVEL_T3
        '
        Me.Label_M_LEVEL_T3.AutoSize = True
        Me.Label_M_LEVEL_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_M_LEVEL_T3.Location = New System.Drawing.Point(777, 59)
        Me.Label_M_LEVEL_T3.Name = "Label_M_LEVEL_T3"
        Me.Label_M_LEVEL_T3.Size = New System.Drawing.Size(63, 13)
        Me.Label_M_LEVEL_T3.TabIndex = 251
        Me.Label_M_LEVEL_T3.Text = "R11=00000"
        Me.Label_M_LEVEL_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Tburn_T3
        '
        Me.Label_Tburn_T3.AutoSize = True
        Me.Label_Tburn_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T3.Location = New System.Drawing.Point(680, 9)
        Me.Label_Tburn_T3.Name = "Label_Tburn_T3"
        Me.Label_Tburn_T3.Size = New System.Drawing.Size(57, 13)
        Me.Label_Tburn_T3.TabIndex = 244
        Me.Label_Tburn_T3.Text = "R2=00000"
        Me.Label_Tburn_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Favg_T3
        '
        Me.Label_Favg_T3.AutoSize = True
        Me.Label_Favg_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T3.Location = New System.Drawing.Point(585, 59)
        Me.Label_Favg_T3.Name = "Label_Favg_T3"
        Me.Label_Favg_T3.Size = New System.Drawing.Size(57, 13)
        Me.Label_Favg_T3.TabIndex = 249
        Me.Label_Favg_T3.Text = "R9=00000"
        Me.Label_Favg_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label43.Location = New System.Drawing.Point(278, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(30, 13)
        Me.Label43.TabIndex = 235
        Me.Label43.Text = "Xmin"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label44.Location = New System.Drawing.Point(371, 8)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 13)
        Me.Label44.TabIndex = 237
        Me.Label44.Text = "Xmax"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fmax_T3
        '
        Me.Label_Fmax_T3.AutoSize = True
        Me.Label_Fmax_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T3.Location = New System.Drawing.Point(585, 9)
        Me.Label_Fmax_T3.Name = "Label_Fmax_T3"
        Me.Label_Fmax_T3.Size = New System.Drawing.Size(57, 13)
        Me.Label_Fmax_T3.TabIndex = 243
        Me.Label_Fmax_T3.Text = "R1=00000"
        Me.Label_Fmax_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CLASS_T3
        '
        Me.Label_CLASS_T3.AutoSize = True
        Me.Label_CLASS_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_CLASS_T3.Location = New System.Drawing.Point(777, 34)
        Me.Label_CLASS_T3.Name = "Label_CLASS_T3"
        Me.Label_CLASS_T3.Size = New System.Drawing.Size(57, 13)
        Me.Label_CLASS_T3.TabIndex = 248
        Me.Label_CLASS_T3.Text = "R7=00000"
        Me.Label_CLASS_T3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC_T3
        '
        Me.CheckBox_CHC_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHC_T3.Location = New System.Drawing.Point(215, 42)
        Me.CheckBox_CHC_T3.Name = "CheckBox_CHC_T3"
        Me.CheckBox_CHC_T3.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHC_T3.TabIndex = 233
        Me.CheckBox_CHC_T3.Text = "CH C"
        Me.CheckBox_CHC_T3.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB_T3
        '
        Me.CheckBox_CHB_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHB_T3.Location = New System.Drawing.Point(215, 23)
        Me.CheckBox_CHB_T3.Name = "CheckBox_CHB_T3"
        Me.CheckBox_CHB_T3.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHB_T3.TabIndex = 232
        Me.CheckBox_CHB_T3.Text = "CH B"
        Me.CheckBox_CHB_T3.UseVisualStyleBackColor = True
        '
        'CheckBox_CHA_T3
        '
        Me.CheckBox_CHA_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHA_T3.Location = New System.Drawing.Point(215, 4)
        Me.CheckBox_CHA_T3.Name = "CheckBox_CHA_T3"
        Me.CheckBox_CHA_T3.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHA_T3.TabIndex = 231
        Me.CheckBox_CHA_T3.Text = "CH A"
        Me.CheckBox_CHA_T3.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT_T3
        '
        Me.CheckBox_CHT_T3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHT_T3.Location = New System.Drawing.Point(215, 61)
        Me.CheckBox_CHT_T3.Name = "CheckBox_CHT_T3"
        Me.CheckBox_CHT_T3.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHT_T3.TabIndex = 234
        Me.CheckBox_CHT_T3.Text = "CH T"
        Me.CheckBox_CHT_T3.UseVisualStyleBackColor = True
        '
        'Button_RESET_T3
        '
        Me.Button_RESET_T3.BackColor = System.Drawing.Color.White
        Me.Button_RESET_T3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_RESET_T3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_RESET_T3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_RESET_T3.Location = New System.Drawing.Point(15, 49)
        Me.Button_RESET_T3.Name = "Button_RESET_T3"
        Me.Button_RESET_T3.Size = New System.Drawing.Size(53, 22)
        Me.Button_RESET_T3.TabIndex = 229
        Me.Button_RESET_T3.Text = "RESET"
        Me.Button_RESET_T3.UseVisualStyleBackColor = False
        '
        'Button_IMG_T3
        '
        Me.Button_IMG_T3.BackColor = System.Drawing.Color.White
        Me.Button_IMG_T3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_IMG_T3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_IMG_T3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_IMG_T3.Location = New System.Drawing.Point(133, 49)
        Me.Button_IMG_T3.Name = "Button_IMG_T3"
        Me.Button_IMG_T3.Size = New System.Drawing.Size(53, 22)
        Me.Button_IMG_T3.TabIndex = 230
        Me.Button_IMG_T3.Text = "IMG"
        Me.Button_IMG_T3.UseVisualStyleBackColor = False
        '
        'Button_OPEN_T3
        '
        Me.Button_OPEN_T3.BackColor = System.Drawing.Color.White
        Me.Button_OPEN_T3.Location = New System.Drawing.Point(12, 15)
        Me.Button_OPEN_T3.Name = "Button_OPEN_T3"
        Me.Button_OPEN_T3.Size = New System.Drawing.Size(85, 21)
        Me.Button_OPEN_T3.TabIndex = 225
        Me.Button_OPEN_T3.Text = "OPEN"
        Me.Button_OPEN_T3.UseVisualStyleBackColor = False
        '
        'Button_PLOT_T3
        '
        Me.Button_PLOT_T3.BackColor = System.Drawing.Color.White
        Me.Button_PLOT_T3.Location = New System.Drawing.Point(103, 15)
        Me.Button_PLOT_T3.Name = "Button_PLOT_T3"
        Me.Button_PLOT_T3.Size = New System.Drawing.Size(85, 21)
        Me.Button_PLOT_T3.TabIndex = 226
        Me.Button_PLOT_T3.Text = "PLOT"
        Me.Button_PLOT_T3.UseVisualStyleBackColor = False
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape18, Me.LineShape17, Me.LineShape16, Me.LineShape15, Me.LineShape14, Me.LineShape13})
        Me.ShapeContainer4.Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer4.TabIndex = 272
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape18
        '
        Me.LineShape18.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape18.Name = "LineShape18"
        Me.LineShape18.X1 = 850
        Me.LineShape18.X2 = 850
        Me.LineShape18.Y1 = -3
        Me.LineShape18.Y2 = 79
        '
        'LineShape17
        '
        Me.LineShape17.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape17.Name = "LineShape17"
        Me.LineShape17.X1 = 577
        Me.LineShape17.X2 = 577
        Me.LineShape17.Y1 = -3
        Me.LineShape17.Y2 = 79
        '
        'LineShape16
        '
        Me.LineShape16.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape16.Name = "LineShape16"
        Me.LineShape16.X1 = 265
        Me.LineShape16.X2 = 577
        Me.LineShape16.Y1 = 46
        Me.LineShape16.Y2 = 46
        '
        'LineShape15
        '
        Me.LineShape15.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape15.Name = "LineShape15"
        Me.LineShape15.X1 = 265
        Me.LineShape15.X2 = 265
        Me.LineShape15.Y1 = -3
        Me.LineShape15.Y2 = 79
        '
        'LineShape14
        '
        Me.LineShape14.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape14.Name = "LineShape14"
        Me.LineShape14.X1 = 204
        Me.LineShape14.X2 = 204
        Me.LineShape14.Y1 = -6
        Me.LineShape14.Y2 = 759
        '
        'LineShape13
        '
        Me.LineShape13.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape13.Name = "LineShape13"
        Me.LineShape13.X1 = -5
        Me.LineShape13.X2 = 1351
        Me.LineShape13.Y1 = 80
        Me.LineShape13.Y2 = 80
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Navy
        Me.TabPage4.Controls.Add(Me.Button_ENG_T2)
        Me.TabPage4.Controls.Add(Me.Chart_T2)
        Me.TabPage4.Controls.Add(Me.CheckBox_INCREMENTAL_T2)
        Me.TabPage4.Controls.Add(Me.CheckBox_WAIVER_T2)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.TextBox_STEADY_STATE_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_INCREMENTS_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_WAIVER_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_Ymax_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_Ymin_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_NOTES_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_COEF_T_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_COEF_C_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_COEF_B_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_COEF_A_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_MGR_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_TRIG_PORT_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_TEST_N_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_TEST_NAME_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_Xmax_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_Xmin_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_INPUT_T2)
        Me.TabPage4.Controls.Add(Me.TextBox_OUTPUT_T2)
        Me.TabPage4.Controls.Add(Me.CheckBox_X_Mg_T2)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.CheckBox_Xmg_T2)
        Me.TabPage4.Controls.Add(Me.Label_TFmax_T2)
        Me.TabPage4.Controls.Add(Me.CheckBox_Y_Mg_T2)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.CheckBox_Ymg_T2)
        Me.TabPage4.Controls.Add(Me.Label_Mgr_T2)
        Me.TabPage4.Controls.Add(Me.Label_Isp_T2)
        Me.TabPage4.Controls.Add(Me.Label_Ito_T2)
        Me.TabPage4.Controls.Add(Me.Label_M_LEVEL_T2)
        Me.TabPage4.Controls.Add(Me.Label_Tburn_T2)
        Me.TabPage4.Controls.Add(Me.Label_Favg_T2)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Label_Fmax_T2)
        Me.TabPage4.Controls.Add(Me.Label_CLASS_T2)
        Me.TabPage4.Controls.Add(Me.CheckBox_CHC_T2)
        Me.TabPage4.Controls.Add(Me.CheckBox_CHB_T2)
        Me.TabPage4.Controls.Add(Me.CheckBox_CHA_T2)
        Me.TabPage4.Controls.Add(Me.CheckBox_CHT_T2)
        Me.TabPage4.Controls.Add(Me.Button_RESET_T2)
        Me.TabPage4.Controls.Add(Me.Button_IMG_T2)
        Me.TabPage4.Controls.Add(Me.Button_OPEN_T2)
        Me.TabPage4.Controls.Add(Me.Button_PLOT_T2)
        Me.TabPage4.Controls.Add(Me.ShapeContainer3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TEST 2"
        '
        'Chart_T2
        '
        ChartArea5.Name = "ChartArea_T2"
        Me.Chart_T2.ChartAreas.Add(ChartArea5)
        Legend5.Alignment = System.Drawing.StringAlignment.Center
        Legend5.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend5.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend5.Name = "Legend1"
        Legend5.Position.Auto = False
        Legend5.Position.Height = 3.630862!
        Legend5.Position.Width = 30.30035!
        Legend5.Position.X = 34.84982!
        Legend5.Position.Y = 95.0!
        Legend5.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Wide
        Me.Chart_T2.Legends.Add(Legend5)
        Me.Chart_T2.Location = New System.Drawing.Point(215, 91)
        Me.Chart_T2.Name = "Chart_T2"
        Series25.BorderWidth = 2
        Series25.ChartArea = "ChartArea_T2"
        Series25.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series25.Legend = "Legend1"
        Series25.Name = "T2_CHA"
        Series26.BorderWidth = 2
        Series26.ChartArea = "ChartArea_T2"
        Series26.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series26.Legend = "Legend1"
        Series26.Name = "T2_CHB"
        Series27.BorderWidth = 2
        Series27.ChartArea = "ChartArea_T2"
        Series27.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series27.Legend = "Legend1"
        Series27.Name = "T2_CHC"
        Series28.BorderWidth = 2
        Series28.ChartArea = "ChartArea_T2"
        Series28.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series28.Legend = "Legend1"
        Series28.Name = "T2_CHT"
        Series29.BorderWidth = 2
        Series29.ChartArea = "ChartArea_T2"
        Series29.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series29.Color = System.Drawing.Color.Red
        Series29.IsVisibleInLegend = False
        Series29.Legend = "Legend1"
        Series29.Name = "START"
        Series30.BorderWidth = 2
        Series30.ChartArea = "ChartArea_T2"
        Series30.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series30.Color = System.Drawing.Color.Red
        Series30.IsVisibleInLegend = False
        Series30.Legend = "Legend1"
        Series30.Name = "END"
        Me.Chart_T2.Series.Add(Series25)
        Me.Chart_T2.Series.Add(Series26)
        Me.Chart_T2.Series.Add(Series27)
        Me.Chart_T2.Series.Add(Series28)
        Me.Chart_T2.Series.Add(Series29)
        Me.Chart_T2.Series.Add(Series30)
        Me.Chart_T2.Size = New System.Drawing.Size(1133, 662)
        Me.Chart_T2.TabIndex = 271
        Me.Chart_T2.Text = "Chart3"
        '
        'CheckBox_INCREMENTAL_T2
        '
        Me.CheckBox_INCREMENTAL_T2.Checked = True
        Me.CheckBox_INCREMENTAL_T2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_INCREMENTAL_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_INCREMENTAL_T2.Location = New System.Drawing.Point(381, 55)
        Me.CheckBox_INCREMENTAL_T2.Name = "CheckBox_INCREMENTAL_T2"
        Me.CheckBox_INCREMENTAL_T2.Size = New System.Drawing.Size(82, 22)
        Me.CheckBox_INCREMENTAL_T2.TabIndex = 270
        Me.CheckBox_INCREMENTAL_T2.Text = "Incremental"
        Me.CheckBox_INCREMENTAL_T2.UseVisualStyleBackColor = True
        '
        'CheckBox_WAIVER_T2
        '
        Me.CheckBox_WAIVER_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_WAIVER_T2.Location = New System.Drawing.Point(277, 55)
        Me.CheckBox_WAIVER_T2.Name = "CheckBox_WAIVER_T2"
        Me.CheckBox_WAIVER_T2.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox_WAIVER_T2.TabIndex = 269
        Me.CheckBox_WAIVER_T2.Text = "Waiver"
        Me.CheckBox_WAIVER_T2.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label19.Location = New System.Drawing.Point(512, 60)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 13)
        Me.Label19.TabIndex = 268
        Me.Label19.Text = "SS:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_STEADY_STATE_T2
        '
        Me.TextBox_STEADY_STATE_T2.Location = New System.Drawing.Point(536, 56)
        Me.TextBox_STEADY_STATE_T2.MaxLength = 6
        Me.TextBox_STEADY_STATE_T2.Name = "TextBox_STEADY_STATE_T2"
        Me.TextBox_STEADY_STATE_T2.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_STEADY_STATE_T2.TabIndex = 267
        Me.TextBox_STEADY_STATE_T2.Text = "0.25"
        '
        'TextBox_INCREMENTS_T2
        '
        Me.TextBox_INCREMENTS_T2.Location = New System.Drawing.Point(465, 56)
        Me.TextBox_INCREMENTS_T2.MaxLength = 6
        Me.TextBox_INCREMENTS_T2.Name = "TextBox_INCREMENTS_T2"
        Me.TextBox_INCREMENTS_T2.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_INCREMENTS_T2.TabIndex = 266
        Me.TextBox_INCREMENTS_T2.Text = "3"
        '
        'TextBox_WAIVER_T2
        '
        Me.TextBox_WAIVER_T2.Location = New System.Drawing.Point(339, 56)
        Me.TextBox_WAIVER_T2.MaxLength = 6
        Me.TextBox_WAIVER_T2.Name = "TextBox_WAIVER_T2"
        Me.TextBox_WAIVER_T2.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_WAIVER_T2.TabIndex = 265
        Me.TextBox_WAIVER_T2.Text = "0.5"
        '
        'TextBox_Ymax_T2
        '
        Me.TextBox_Ymax_T2.Location = New System.Drawing.Point(407, 26)
        Me.TextBox_Ymax_T2.MaxLength = 6
        Me.TextBox_Ymax_T2.Name = "TextBox_Ymax_T2"
        Me.TextBox_Ymax_T2.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymax_T2.TabIndex = 242
        '
        'TextBox_Ymin_T2
        '
        Me.TextBox_Ymin_T2.Location = New System.Drawing.Point(314, 26)
        Me.TextBox_Ymin_T2.MaxLength = 6
        Me.TextBox_Ymin_T2.Name = "TextBox_Ymin_T2"
        Me.TextBox_Ymin_T2.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymin_T2.TabIndex = 240
        '
        'TextBox_Xmax_T2
        '
        Me.TextBox_Xmax_T2.Location = New System.Drawing.Point(407, 4)
        Me.TextBox_Xmax_T2.MaxLength = 6
        Me.TextBox_Xmax_T2.Name = "TextBox_Xmax_T2"
        Me.TextBox_Xmax_T2.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmax_T2.TabIndex = 238
        '
        'TextBox_Xmin_T2
        '
        Me.TextBox_Xmin_T2.Location = New System.Drawing.Point(314, 4)
        Me.TextBox_Xmin_T2.MaxLength = 6
        Me.TextBox_Xmin_T2.Name = "TextBox_Xmin_T2"
        Me.TextBox_Xmin_T2.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmin_T2.TabIndex = 236
        '
        'TextBox_INPUT_T2
        '
        Me.TextBox_INPUT_T2.BackColor = System.Drawing.Color.Navy
        Me.TextBox_INPUT_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_INPUT_T2.Location = New System.Drawing.Point(4, 91)
        Me.TextBox_INPUT_T2.MaxLength = 1000000000
        Me.TextBox_INPUT_T2.Multiline = True
        Me.TextBox_INPUT_T2.Name = "TextBox_INPUT_T2"
        Me.TextBox_INPUT_T2.ReadOnly = True
        Me.TextBox_INPUT_T2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_INPUT_T2.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_INPUT_T2.TabIndex = 227
        Me.TextBox_INPUT_T2.WordWrap = False
        '
        'TextBox_OUTPUT_T2
        '
        Me.TextBox_OUTPUT_T2.BackColor = System.Drawing.Color.Navy
        Me.TextBox_OUTPUT_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_OUTPUT_T2.Location = New System.Drawing.Point(4, 425)
        Me.TextBox_OUTPUT_T2.MaxLength = 1000000000
        Me.TextBox_OUTPUT_T2.Multiline = True
        Me.TextBox_OUTPUT_T2.Name = "TextBox_OUTPUT_T2"
        Me.TextBox_OUTPUT_T2.ReadOnly = True
        Me.TextBox_OUTPUT_T2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_OUTPUT_T2.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_OUTPUT_T2.TabIndex = 228
        Me.TextBox_OUTPUT_T2.WordWrap = False
        '
        'CheckBox_X_Mg_T2
        '
        Me.CheckBox_X_Mg_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_X_Mg_T2.Location = New System.Drawing.Point(474, 3)
        Me.CheckBox_X_Mg_T2.Name = "CheckBox_X_Mg_T2"
        Me.CheckBox_X_Mg_T2.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_X_Mg_T2.TabIndex = 252
        Me.CheckBox_X_Mg_T2.Text = "XMg"
        Me.CheckBox_X_Mg_T2.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label20.Location = New System.Drawing.Point(371, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 13)
        Me.Label20.TabIndex = 241
        Me.Label20.Text = "Ymax"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Xmg_T2
        '
        Me.CheckBox_Xmg_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Xmg_T2.Location = New System.Drawing.Point(530, 3)
        Me.CheckBox_Xmg_T2.Name = "CheckBox_Xmg_T2"
        Me.CheckBox_Xmg_T2.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Xmg_T2.TabIndex = 253
        Me.CheckBox_Xmg_T2.Text = "Xmg"
        Me.CheckBox_Xmg_T2.UseVisualStyleBackColor = True
        '
        'Label_TFmax_T2
        '
        Me.Label_TFmax_T2.AutoSize = True
        Me.Label_TFmax_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_TFmax_T2.Location = New System.Drawing.Point(585, 34)
        Me.Label_TFmax_T2.Name = "Label_TFmax_T2"
        Me.Label_TFmax_T2.Size = New System.Drawing.Size(57, 13)
        Me.Label_TFmax_T2.TabIndex = 246
        Me.Label_TFmax_T2.Text = "R5=00000"
        Me.Label_TFmax_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Y_Mg_T2
        '
        Me.CheckBox_Y_Mg_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Y_Mg_T2.Location = New System.Drawing.Point(474, 25)
        Me.CheckBox_Y_Mg_T2.Name = "CheckBox_Y_Mg_T2"
        Me.CheckBox_Y_Mg_T2.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_Y_Mg_T2.TabIndex = 254
        Me.CheckBox_Y_Mg_T2.Text = "YMg"
        Me.CheckBox_Y_Mg_T2.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label22.Location = New System.Drawing.Point(278, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(30, 13)
        Me.Label22.TabIndex = 239
        Me.Label22.Text = "Ymin"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Ymg_T2
        '
        Me.CheckBox_Ymg_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Ymg_T2.Location = New System.Drawing.Point(530, 25)
        Me.CheckBox_Ymg_T2.Name = "CheckBox_Ymg_T2"
        Me.CheckBox_Ymg_T2.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Ymg_T2.TabIndex = 255
        Me.CheckBox_Ymg_T2.Text = "Ymg"
        Me.CheckBox_Ymg_T2.UseVisualStyleBackColor = True
        '
        'Label_Mgr_T2
        '
        Me.Label_Mgr_T2.AutoSize = True
        Me.Label_Mgr_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T2.Location = New System.Drawing.Point(777, 9)
        Me.Label_Mgr_T2.Name = "Label_Mgr_T2"
        Me.Label_Mgr_T2.Size = New System.Drawing.Size(57, 13)
        Me.Label_Mgr_T2.TabIndex = 245
        Me.Label_Mgr_T2.Text = "R3=00000"
        Me.Label_Mgr_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Isp_T2
        '
        Me.Label_Isp_T2.AutoSize = True
        Me.Label_Isp_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T2.Location = New System.Drawing.Point(680, 34)
        Me.Label_Isp_T2.Name = "Label_Isp_T2"
        Me.Label_Isp_T2.Size = New System.Drawing.Size(57, 13)
        Me.Label_Isp_T2.TabIndex = 247
        Me.Label_Isp_T2.Text = "R6=00000"
        Me.Label_Isp_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Ito_T2
        '
        Me.Label_Ito_T2.AutoSize = True
        Me.Label_Ito_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T2.Location = New System.Drawing.Point(680, 59)
        Me.Label_Ito_T2.Name = "Label_Ito_T2"
        Me.Label_Ito_T2.Size = New System.Drawing.Size(63, 13)
        Me.Label_Ito_T2.TabIndex = 250
        Me.Label_Ito_T2.Text = "R10=00000"
        Me.Label_Ito_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_M_LEVEL_T2
        '
        Me.Label_M_LEVEL_T2.AutoSize = True
        Me.Label_M_LEVEL_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_M_LEVEL_T2.Location = New System.Drawing.Point(777, 59)
        Me.Label_M_LEVEL_T2.Name = "Label_M_LEVEL_T2"
        Me.Label_M_LEVEL_T2.Size = New System.Drawing.Size(63, 13)
        Me.Label_M_LEVEL_T2.TabIndex = 251
        Me.Label_M_LEVEL_T2.Text = "R11=00000"
        Me.Label_M_LEVEL_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Tburn_T2
        '
        Me.Label_Tburn_T2.AutoSize = True
        Me.Label_Tburn_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T2.Location = New System.Drawing.Point(680, 9)
        Me.Label_Tburn_T2.Name = "Label_Tburn_T2"
        Me.Label_Tburn_T2.Size = New System.Drawing.Size(57, 13)
        Me.Label_Tburn_T2.TabIndex = 244
        Me.Label_Tburn_T2.Text = "R2=00000"
        Me.Label_Tburn_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Favg_T2
        '
        Me.Label_Favg_T2.AutoSize = True
        Me.Label_Favg_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T2.Location = New System.Drawing.Point(585, 59)
        Me.Label_Favg_T2.Name = "Label_Favg_T2"
        Me.Label_Favg_T2.Size = New System.Drawing.Size(57, 13)
        Me.Label_Favg_T2.TabIndex = 249
        Me.Label_Favg_T2.Text = "R9=00000"
        Me.Label_Favg_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label29.Location = New System.Drawing.Point(278, 8)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(30, 13)
        Me.Label29.TabIndex = 235
        Me.Label29.Text = "Xmin"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label30.Location = New System.Drawing.Point(371, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 13)
        Me.Label30.TabIndex = 237
        Me.Label30.Text = "Xmax"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fmax_T2
        '
        Me.Label_Fmax_T2.AutoSize = True
        Me.Label_Fmax_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T2.Location = New System.Drawing.Point(585, 9)
        Me.Label_Fmax_T2.Name = "Label_Fmax_T2"
        Me.Label_Fmax_T2.Size = New System.Drawing.Size(57, 13)
        Me.Label_Fmax_T2.TabIndex = 243
        Me.Label_Fmax_T2.Text = "R1=00000"
        Me.Label_Fmax_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CLASS_T2
        '
        Me.Label_CLASS_T2.AutoSize = True
        Me.Label_CLASS_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_CLASS_T2.Location = New System.Drawing.Point(777, 34)
        Me.Label_CLASS_T2.Name = "Label_CLASS_T2"
        Me.Label_CLASS_T2.Size = New System.Drawing.Size(57, 13)
        Me.Label_CLASS_T2.TabIndex = 248
        Me.Label_CLASS_T2.Text = "R7=00000"
        Me.Label_CLASS_T2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC_T2
        '
        Me.CheckBox_CHC_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHC_T2.Location = New System.Drawing.Point(215, 42)
        Me.CheckBox_CHC_T2.Name = "CheckBox_CHC_T2"
        Me.CheckBox_CHC_T2.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHC_T2.TabIndex = 233
        Me.CheckBox_CHC_T2.Text = "CH C"
        Me.CheckBox_CHC_T2.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB_T2
        '
        Me.CheckBox_CHB_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHB_T2.Location = New System.Drawing.Point(215, 23)
    End Sub

End Class
