Partial Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim ChartArea6 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend6 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series21 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series22 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series23 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series24 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series25 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series26 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.CheckBox_INCREMENTAL_T5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_INCREMENTAL_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_INCREMENTAL_T5.Location = New System.Drawing.Point(381, 55)
        Me.CheckBox_INCREMENTAL_T5.Name = "CheckBox_INCREMENTAL_T5"
        Me.CheckBox_INCREMENTAL_T5.Size = New System.Drawing.Size(82, 22)
        Me.CheckBox_INCREMENTAL_T5.TabIndex = 270
        Me.CheckBox_INCREMENTAL_T5.Text = "Incremental"
        Me.CheckBox_INCREMENTAL_T5.UseVisualStyleBackColor = True
        '
        'CheckBox_WAIVER_T5
        '
        Me.CheckBox_WAIVER_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_WAIVER_T5.Location = New System.Drawing.Point(277, 55)
        Me.CheckBox_WAIVER_T5.Name = "CheckBox_WAIVER_T5"
        Me.CheckBox_WAIVER_T5.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox_WAIVER_T5.TabIndex = 269
        Me.CheckBox_WAIVER_T5.Text = "Waiver"
        Me.CheckBox_WAIVER_T5.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label61.Location = New System.Drawing.Point(512, 60)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(24, 13)
        Me.Label61.TabIndex = 268
        Me.Label61.Text = "SS:"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_STEADY_STATE_T5
        '
        Me.TextBox_STEADY_STATE_T5.Location = New System.Drawing.Point(536, 56)
        Me.TextBox_STEADY_STATE_T5.MaxLength = 6
        Me.TextBox_STEADY_STATE_T5.Name = "TextBox_STEADY_STATE_T5"
        Me.TextBox_STEADY_STATE_T5.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_STEADY_STATE_T5.TabIndex = 267
        Me.TextBox_STEADY_STATE_T5.Text = "0.25"
        '
        'TextBox_INCREMENTS_T5
        '
        Me.TextBox_INCREMENTS_T5.Location = New System.Drawing.Point(465, 56)
        Me.TextBox_INCREMENTS_T5.MaxLength = 6
        Me.TextBox_INCREMENTS_T5.Name = "TextBox_INCREMENTS_T5"
        Me.TextBox_INCREMENTS_T5.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_INCREMENTS_T5.TabIndex = 266
        Me.TextBox_INCREMENTS_T5.Text = "3"
        '
        'TextBox_WAIVER_T5
        '
        Me.TextBox_WAIVER_T5.Location = New System.Drawing.Point(339, 56)
        Me.TextBox_WAIVER_T5.MaxLength = 6
        Me.TextBox_WAIVER_T5.Name = "TextBox_WAIVER_T5"
        Me.TextBox_WAIVER_T5.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_WAIVER_T5.TabIndex = 265
        Me.TextBox_WAIVER_T5.Text = "0.5"
        '
        'TextBox_Ymax_T5
        '
        Me.TextBox_Ymax_T5.Location = New System.Drawing.Point(407, 26)
        Me.TextBox_Ymax_T5.MaxLength = 6
        Me.TextBox_Ymax_T5.Name = "TextBox_Ymax_T5"
        Me.TextBox_Ymax_T5.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymax_T5.TabIndex = 242
        '
        'TextBox_Ymin_T5
        '
        Me.TextBox_Ymin_T5.Location = New System.Drawing.Point(314, 26)
        Me.TextBox_Ymin_T5.MaxLength = 6
        Me.TextBox_Ymin_T5.Name = "TextBox_Ymin_T5"
        Me.TextBox_Ymin_T5.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymin_T5.TabIndex = 240
        '
        'TextBox_Xmax_T5
        '
        Me.TextBox_Xmax_T5.Location = New System.Drawing.Point(407, 4)
        Me.TextBox_Xmax_T5.MaxLength = 6
        Me.TextBox_Xmax_T5.Name = "TextBox_Xmax_T5"
        Me.TextBox_Xmax_T5.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmax_T5.TabIndex = 238
        '
        'TextBox_Xmin_T5
        '
        Me.TextBox_Xmin_T5.Location = New System.Drawing.Point(314, 4)
        Me.TextBox_Xmin_T5.MaxLength = 6
        Me.TextBox_Xmin_T5.Name = "TextBox_Xmin_T5"
        Me.TextBox_Xmin_T5.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmin_T5.TabIndex = 236
        '
        'TextBox_INPUT_T5
        '
        Me.TextBox_INPUT_T5.BackColor = System.Drawing.Color.Navy
        Me.TextBox_INPUT_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_INPUT_T5.Location = New System.Drawing.Point(4, 91)
        Me.TextBox_INPUT_T5.MaxLength = 1000000000
        Me.TextBox_INPUT_T5.Multiline = True
        Me.TextBox_INPUT_T5.Name = "TextBox_INPUT_T5"
        Me.TextBox_INPUT_T5.ReadOnly = True
        Me.TextBox_INPUT_T5.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_INPUT_T5.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_INPUT_T5.TabIndex = 227
        Me.TextBox_INPUT_T5.WordWrap = False
        '
        'TextBox_OUTPUT_T5
        '
        Me.TextBox_OUTPUT_T5.BackColor = System.Drawing.Color.Navy
        Me.TextBox_OUTPUT_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_OUTPUT_T5.Location = New System.Drawing.Point(4, 425)
        Me.TextBox_OUTPUT_T5.MaxLength = 1000000000
        Me.TextBox_OUTPUT_T5.Multiline = True
        Me.TextBox_OUTPUT_T5.Name = "TextBox_OUTPUT_T5"
        Me.TextBox_OUTPUT_T5.ReadOnly = True
        Me.TextBox_OUTPUT_T5.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_OUTPUT_T5.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_OUTPUT_T5.TabIndex = 228
        Me.TextBox_OUTPUT_T5.WordWrap = False
        '
        'CheckBox_X_Mg_T5
        '
        Me.CheckBox_X_Mg_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_X_Mg_T5.Location = New System.Drawing.Point(474, 3)
        Me.CheckBox_X_Mg_T5.Name = "CheckBox_X_Mg_T5"
        Me.CheckBox_X_Mg_T5.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_X_Mg_T5.TabIndex = 252
        Me.CheckBox_X_Mg_T5.Text = "XMg"
        Me.CheckBox_X_Mg_T5.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label62.Location = New System.Drawing.Point(371, 30)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(33, 13)
        Me.Label62.TabIndex = 241
        Me.Label62.Text = "Ymax"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Xmg_T5
        '
        Me.CheckBox_Xmg_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Xmg_T5.Location = New System.Drawing.Point(530, 3)
        Me.CheckBox_Xmg_T5.Name = "CheckBox_Xmg_T5"
        Me.CheckBox_Xmg_T5.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Xmg_T5.TabIndex = 253
        Me.CheckBox_Xmg_T5.Text = "Xmg"
        Me.CheckBox_Xmg_T5.UseVisualStyleBackColor = True
        '
        'Label_TFmax_T5
        '
        Me.Label_TFmax_T5.AutoSize = True
        Me.Label_TFmax_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_TFmax_T5.Location = New System.Drawing.Point(585, 34)
        Me.Label_TFmax_T5.Name = "Label_TFmax_T5"
        Me.Label_TFmax_T5.Size = New System.Drawing.Size(57, 13)
        Me.Label_TFmax_T5.TabIndex = 246
        Me.Label_TFmax_T5.Text = "R5=00000"
        Me.Label_TFmax_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Y_Mg_T5
        '
        Me.CheckBox_Y_Mg_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Y_Mg_T5.Location = New System.Drawing.Point(474, 25)
        Me.CheckBox_Y_Mg_T5.Name = "CheckBox_Y_Mg_T5"
        Me.CheckBox_Y_Mg_T5.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_Y_Mg_T5.TabIndex = 254
        Me.CheckBox_Y_Mg_T5.Text = "YMg"
        Me.CheckBox_Y_Mg_T5.UseVisualStyleBackColor = True
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label64.Location = New System.Drawing.Point(278, 30)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(30, 13)
        Me.Label64.TabIndex = 239
        Me.Label64.Text = "Ymin"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Ymg_T5
        '
        Me.CheckBox_Ymg_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Ymg_T5.Location = New System.Drawing.Point(530, 25)
        Me.CheckBox_Ymg_T5.Name = "CheckBox_Ymg_T5"
        Me.CheckBox_Ymg_T5.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Ymg_T5.TabIndex = 255
        Me.CheckBox_Ymg_T5.Text = "Ymg"
        Me.CheckBox_Ymg_T5.UseVisualStyleBackColor = True
        '
        'Label_Mgr_T5
        '
        Me.Label_Mgr_T5.AutoSize = True
        Me.Label_Mgr_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T5.Location = New System.Drawing.Point(777, 9)
        Me.Label_Mgr_T5.Name = "Label_Mgr_T5"
        Me.Label_Mgr_T5.Size = New System.Drawing.Size(57, 13)
        Me.Label_Mgr_T5.TabIndex = 245
        Me.Label_Mgr_T5.Text = "R3=00000"
        Me.Label_Mgr_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Isp_T5
        '
        Me.Label_Isp_T5.AutoSize = True
        Me.Label_Isp_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T5.Location = New System.Drawing.Point(680, 34)
        Me.Label_Isp_T5.Name = "Label_Isp_T5"
        Me.Label_Isp_T5.Size = New System.Drawing.Size(57, 13)
        Me.Label_Isp_T5.TabIndex = 247
        Me.Label_Isp_T5.Text = "R6=00000"
        Me.Label_Isp_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Ito_T5
        '
        Me.Label_Ito_T5.AutoSize = True
        Me.Label_Ito_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T5.Location = New System.Drawing.Point(680, 59)
        Me.Label_Ito_T5.Name = "Label_Ito_T5"
        Me.Label_Ito_T5.Size = New System.Drawing.Size(63, 13)
        Me.Label_Ito_T5.TabIndex = 250
        Me.Label_Ito_T5.Text = "R10=00000"
        Me.Label_Ito_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_M_LEVEL_T5
        '
        Me.Label_M_LEVEL_T5.AutoSize = True
        Me.Label_M_LEVEL_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_M_LEVEL_T5.Location = New System.Drawing.Point(777, 59)
        Me.Label_M_LEVEL_T5.Name = "Label_M_LEVEL_T5"
        Me.Label_M_LEVEL_T5.Size = New System.Drawing.Size(63, 13)
        Me.Label_M_LEVEL_T5.TabIndex = 251
        Me.Label_M_LEVEL_T5.Text = "R11=00000"
        Me.Label_M_LEVEL_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Tburn_T5
        '
        Me.Label_Tburn_T5.AutoSize = True
        Me.Label_Tburn_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T5.Location = New System.Drawing.Point(680, 9)
        Me.Label_Tburn_T5.Name = "Label_Tburn_T5"
        Me.Label_Tburn_T5.Size = New System.Drawing.Size(57, 13)
        Me.Label_Tburn_T5.TabIndex = 244
        Me.Label_Tburn_T5.Text = "R2=00000"
        Me.Label_Tburn_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Favg_T5
        '
        Me.Label_Favg_T5.AutoSize = True
        Me.Label_Favg_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T5.Location = New System.Drawing.Point(585, 59)
        Me.Label_Favg_T5.Name = "Label_Favg_T5"
        Me.Label_Favg_T5.Size = New System.Drawing.Size(57, 13)
        Me.Label_Favg_T5.TabIndex = 249
        Me.Label_Favg_T5.Text = "R9=00000"
        Me.Label_Favg_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label71.Location = New System.Drawing.Point(278, 8)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(30, 13)
        Me.Label71.TabIndex = 235
        Me.Label71.Text = "Xmin"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label72.Location = New System.Drawing.Point(371, 8)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(33, 13)
        Me.Label72.TabIndex = 237
        Me.Label72.Text = "Xmax"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fmax_T5
        '
        Me.Label_Fmax_T5.AutoSize = True
        Me.Label_Fmax_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T5.Location = New System.Drawing.Point(585, 9)
        Me.Label_Fmax_T5.Name = "Label_Fmax_T5"
        Me.Label_Fmax_T5.Size = New System.Drawing.Size(57, 13)
        Me.Label_Fmax_T5.TabIndex = 243
        Me.Label_Fmax_T5.Text = "R1=00000"
        Me.Label_Fmax_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CLASS_T5
        '
        Me.Label_CLASS_T5.AutoSize = True
        Me.Label_CLASS_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_CLASS_T5.Location = New System.Drawing.Point(777, 34)
        Me.Label_CLASS_T5.Name = "Label_CLASS_T5"
        Me.Label_CLASS_T5.Size = New System.Drawing.Size(57, 13)
        Me.Label_CLASS_T5.TabIndex = 248
        Me.Label_CLASS_T5.Text = "R7=00000"
        Me.Label_CLASS_T5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC_T5
        '
        Me.CheckBox_CHC_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHC_T5.Location = New System.Drawing.Point(215, 42)
        Me.CheckBox_CHC_T5.Name = "CheckBox_CHC_T5"
        Me.CheckBox_CHC_T5.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHC_T5.TabIndex = 233
        Me.CheckBox_CHC_T5.Text = "CH C"
        Me.CheckBox_CHC_T5.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB_T5
        '
        Me.CheckBox_CHB_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHB_T5.Location = New System.Drawing.Point(215, 23)
        Me.CheckBox_CHB_T5.Name = "CheckBox_CHB_T5"
        Me.CheckBox_CHB_T5.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHB_T5.TabIndex = 232
        Me.CheckBox_CHB_T5.Text = "CH B"
        Me.CheckBox_CHB_T5.UseVisualStyleBackColor = True
        '
        'CheckBox_CHA_T5
        '
        Me.CheckBox_CHA_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHA_T5.Location = New System.Drawing.Point(215, 4)
        Me.CheckBox_CHA_T5.Name = "CheckBox_CHA_T5"
        Me.CheckBox_CHA_T5.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHA_T5.TabIndex = 231
        Me.CheckBox_CHA_T5.Text = "CH A"
        Me.CheckBox_CHA_T5.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT_T5
        '
        Me.CheckBox_CHT_T5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHT_T5.Location = New System.Drawing.Point(215, 61)
        Me.CheckBox_CHT_T5.Name = "CheckBox_CHT_T5"
        Me.CheckBox_CHT_T5.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHT_T5.TabIndex = 234
        Me.CheckBox_CHT_T5.Text = "CH T"
        Me.CheckBox_CHT_T5.UseVisualStyleBackColor = True
        '
        'Button_RESET_T5
        '
        Me.Button_RESET_T5.BackColor = System.Drawing.Color.White
        Me.Button_RESET_T5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_RESET_T5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_RESET_T5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_RESET_T5.Location = New System.Drawing.Point(15, 49)
        Me.Button_RESET_T5.Name = "Button_RESET_T5"
        Me.Button_RESET_T5.Size = New System.Drawing.Size(53, 22)
        Me.Button_RESET_T5.TabIndex = 229
        Me.Button_RESET_T5.Text = "RESET"
        Me.Button_RESET_T5.UseVisualStyleBackColor = False
        '
        'Button_IMG_T5
        '
        Me.Button_IMG_T5.BackColor = System.Drawing.Color.White
        Me.Button_IMG_T5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_IMG_T5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_IMG_T5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_IMG_T5.Location = New System.Drawing.Point(133, 49)
        Me.Button_IMG_T5.Name = "Button_IMG_T5"
        Me.Button_IMG_T5.Size = New System.Drawing.Size(53, 22)
        Me.Button_IMG_T5.TabIndex = 230
        Me.Button_IMG_T5.Text = "IMG"
        Me.Button_IMG_T5.UseVisualStyleBackColor = False
        '
        'Button_OPEN_T5
        '
        Me.Button_OPEN_T5.BackColor = System.Drawing.Color.White
        Me.Button_OPEN_T5.Location = New System.Drawing.Point(12, 15)
        Me.Button_OPEN_T5.Name = "Button_OPEN_T5"
        Me.Button_OPEN_T5.Size = New System.Drawing.Size(85, 21)
        Me.Button_OPEN_T5.TabIndex = 225
        Me.Button_OPEN_T5.Text = "OPEN"
        Me.Button_OPEN_T5.UseVisualStyleBackColor = False
        '
        'Button_PLOT_T5
        '
        Me.Button_PLOT_T5.BackColor = System.Drawing.Color.White
        Me.Button_PLOT_T5.Location = New System.Drawing.Point(103, 15)
        Me.Button_PLOT_T5.Name = "Button_PLOT_T5"
        Me.Button_PLOT_T5.Size = New System.Drawing.Size(85, 21)
        Me.Button_PLOT_T5.TabIndex = 226
        Me.Button_PLOT_T5.Text = "PLOT"
        Me.Button_PLOT_T5.UseVisualStyleBackColor = False
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape30, Me.LineShape29, Me.LineShape28, Me.LineShape27, Me.LineShape26, Me.LineShape25})
        Me.ShapeContainer6.Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer6.TabIndex = 272
        Me.ShapeContainer6.TabStop = False
        '
        'LineShape30
        '
        Me.LineShape30.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape30.Name = "LineShape30"
        Me.LineShape30.X1 = 850
        Me.LineShape30.X2 = 850
        Me.LineShape30.Y1 = -3
        Me.LineShape30.Y2 = 79
        '
        'LineShape29
        '
        Me.LineShape29.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape29.Name = "LineShape29"
        Me.LineShape29.X1 = 577
        Me.LineShape29.X2 = 577
        Me.LineShape29.Y1 = -3
        Me.LineShape29.Y2 = 79
        '
        'LineShape28
        '
        Me.LineShape28.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape28.Name = "LineShape28"
        Me.LineShape28.X1 = 265
        Me.LineShape28.X2 = 577
        Me.LineShape28.Y1 = 46
        Me.LineShape28.Y2 = 46
        '
        'LineShape27
        '
        Me.LineShape27.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape27.Name = "LineShape27"
        Me.LineShape27.X1 = 265
        Me.LineShape27.X2 = 265
        Me.LineShape27.Y1 = -3
        Me.LineShape27.Y2 = 79
        '
        'LineShape26
        '
        Me.LineShape26.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape26.Name = "LineShape26"
        Me.LineShape26.X1 = 204
        Me.LineShape26.X2 = 204
        Me.LineShape26.Y1 = -6
        Me.LineShape26.Y2 = 759
        '
        'LineShape25
        '
        Me.LineShape25.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape25.Name = "LineShape25"
        Me.LineShape25.X1 = -5
        Me.LineShape25.X2 = 1351
        Me.LineShape25.Y1 = 80
        Me.LineShape25.Y2 = 80
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Navy
        Me.TabPage6.Controls.Add(Me.Button_ENG_T4)
        Me.TabPage6.Controls.Add(Me.Chart_T4)
        Me.TabPage6.Controls.Add(Me.CheckBox_INCREMENTAL_T4)
        Me.TabPage6.Controls.Add(Me.CheckBox_WAIVER_T4)
        Me.TabPage6.Controls.Add(Me.Label47)
        Me.TabPage6.Controls.Add(Me.TextBox_STEADY_STATE_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_INCREMENTS_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_WAIVER_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_Ymax_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_Ymin_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_NOTES_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_COEF_T_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_COEF_C_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_COEF_B_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_COEF_A_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_MGR_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_TRIG_PORT_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_TEST_N_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_TEST_NAME_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_Xmax_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_Xmin_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_INPUT_T4)
        Me.TabPage6.Controls.Add(Me.TextBox_OUTPUT_T4)
        Me.TabPage6.Controls.Add(Me.CheckBox_X_Mg_T4)
        Me.TabPage6.Controls.Add(Me.Label48)
        Me.TabPage6.Controls.Add(Me.CheckBox_Xmg_T4)
        Me.TabPage6.Controls.Add(Me.Label_TFmax_T4)
        Me.TabPage6.Controls.Add(Me.CheckBox_Y_Mg_T4)
        Me.TabPage6.Controls.Add(Me.Label50)
        Me.TabPage6.Controls.Add(Me.CheckBox_Ymg_T4)
        Me.TabPage6.Controls.Add(Me.Label_Mgr_T4)
        Me.TabPage6.Controls.Add(Me.Label_Isp_T4)
        Me.TabPage6.Controls.Add(Me.Label_Ito_T4)
        Me.TabPage6.Controls.Add(Me.Label_M_LEVEL_T4)
        Me.TabPage6.Controls.Add(Me.Label_Tburn_T4)
        Me.TabPage6.Controls.Add(Me.Label_Favg_T4)
        Me.TabPage6.Controls.Add(Me.Label57)
        Me.TabPage6.Controls.Add(Me.Label58)
        Me.TabPage6.Controls.Add(Me.Label_Fmax_T4)
        Me.TabPage6.Controls.Add(Me.Label_CLASS_T4)
        Me.TabPage6.Controls.Add(Me.CheckBox_CHC_T4)
        Me.TabPage6.Controls.Add(Me.CheckBox_CHB_T4)
        Me.TabPage6.Controls.Add(Me.CheckBox_CHA_T4)
        Me.TabPage6.Controls.Add(Me.CheckBox_CHT_T4)
        Me.TabPage6.Controls.Add(Me.Button_RESET_T4)
        Me.TabPage6.Controls.Add(Me.Button_IMG_T4)
        Me.TabPage6.Controls.Add(Me.Button_OPEN_T4)
        Me.TabPage6.Controls.Add(Me.Button_PLOT_T4)
        Me.TabPage6.Controls.Add(Me.ShapeContainer5)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "TEST 4"
        '
        'ChartArea6
        '
        ChartArea6.Name = "ChartArea_T4"
        Me.Chart_T4.ChartAreas.Add(ChartArea6)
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
        Me.Chart_T4.Legends.Add(Legend6)
        Me.Chart_T4.Location = New System.Drawing.Point(215, 91)
        Me.Chart_T4.Name = "Chart_T4"
        Series21.BorderWidth = 2
        Series21.ChartArea = "ChartArea_T4"
        Series21.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series21.Legend = "Legend1"
        Series21.Name = "T4_CHA"
        Series22.BorderWidth = 2
        Series22.ChartArea = "ChartArea_T4"
        Series22.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series22.Legend = "Legend1"
        Series22.Name = "T4_CHB"
        Series23.BorderWidth = 2
        Series23.ChartArea = "ChartArea_T4"
        Series23.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series23.Legend = "Legend1"
        Series23.Name = "T4_CHC"
        Series24.BorderWidth = 2
        Series24.ChartArea = "ChartArea_T4"
        Series24.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series24.Legend = "Legend1"
        Series24.Name = "T4_CHT"
        Series25.BorderWidth = 2
        Series25.ChartArea = "ChartArea_T4"
        Series25.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series25.Color = System.Drawing.Color.Red
        Series25.IsVisibleInLegend = False
        Series25.Legend = "Legend1"
        Series25.Name = "START"
        Series26.BorderWidth = 2
        Series26.ChartArea = "ChartArea_T4"
        Series26.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series26.Color = System.Drawing.Color.Red
        Series26.IsVisibleInLegend = False
        Series26.Legend = "Legend1"
        Series26.Name = "END"
        Me.Chart_T4.Series.Add(Series21)
        Me.Chart_T4.Series.Add(Series22)
        Me.Chart_T4.Series.Add(Series23)
        Me.Chart_T4.Series.Add(Series24)
        Me.Chart_T4.Series.Add(Series25)
        Me.Chart_T4.Series.Add(Series26)
        Me.Chart_T4.Size = New System.Drawing.Size(1133, 662)
        Me.Chart_T4.TabIndex = 271
        Me.Chart_T4.Text = "Chart5"
        '
        'CheckBox_INCREMENTAL_T4
        '
        Me.CheckBox_INCREMENTAL_T4.Checked = True
        Me.CheckBox_INCREMENTAL_T4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_INCREMENTAL_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_INCREMENTAL_T4.Location = New System.Drawing.Point(381, 55)
        Me.CheckBox_INCREMENTAL_T4.Name = "CheckBox_INCREMENTAL_T4"
        Me.CheckBox_INCREMENTAL_T4.Size = New System.Drawing.Size(82, 22)
        Me.CheckBox_INCREMENTAL_T4.TabIndex = 270
        Me.CheckBox_INCREMENTAL_T4.Text = "Incremental"
        Me.CheckBox_INCREMENTAL_T4.UseVisualStyleBackColor = True
        '
        'CheckBox_WAIVER_T4
        '
        Me.CheckBox_WAIVER_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_WAIVER_T4.Location = New System.Drawing.Point(277, 55)
        Me.CheckBox_WAIVER_T4.Name = "CheckBox_WAIVER_T4"
        Me.CheckBox_WAIVER_T4.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox_WAIVER_T4.TabIndex = 269
        Me.CheckBox_WAIVER_T4.Text = "Waiver"
        Me.CheckBox_WAIVER_T4.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label47.Location = New System.Drawing.Point(512, 60)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 13)
        Me.Label47.TabIndex = 268
        Me.Label47.Text = "SS:"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_STEADY_STATE_T4
        '
        Me.TextBox_STEADY_STATE_T4.Location = New System.Drawing.Point(536, 56)
        Me.TextBox_STEADY_STATE_T4.MaxLength = 6
        Me.TextBox_STEADY_STATE_T4.Name = "TextBox_STEADY_STATE_T4"
        Me.TextBox_STEADY_STATE_T4.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_STEADY_STATE_T4.TabIndex = 267
        Me.TextBox_STEADY_STATE_T4.Text = "0.25"
        '
        'TextBox_INCREMENTS_T4
        '
        Me.TextBox_INCREMENTS_T4.Location = New System.Drawing.Point(465, 56)
        Me.TextBox_INCREMENTS_T4.MaxLength = 6
        Me.TextBox_INCREMENTS_T4.Name = "TextBox_INCREMENTS_T4"
        Me.TextBox_INCREMENTS_T4.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_INCREMENTS_T4.TabIndex = 266
        Me.TextBox_INCREMENTS_T4.Text = "3"
        '
        'TextBox_WAIVER_T4
        '
        Me.TextBox_WAIVER_T4.Location = New System.Drawing.Point(339, 56)
        Me.TextBox_WAIVER_T4.MaxLength = 6
        Me.TextBox_WAIVER_T4.Name = "TextBox_WAIVER_T4"
        Me.TextBox_WAIVER_T4.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_WAIVER_T4.TabIndex = 265
        Me.TextBox_WAIVER_T4.Text = "0.5"
        '
        'TextBox_Ymax_T4
        '
        Me.TextBox_Ymax_T4.Location = New System.Drawing.Point(407, 26)
        Me.TextBox_Ymax_T4.MaxLength = 6
        Me.TextBox_Ymax_T4.Name = "TextBox_Ymax_T4"
        Me.TextBox_Ymax_T4.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymax_T4.TabIndex = 242
        '
        'TextBox_Ymin_T4
        '
        Me.TextBox_Ymin_T4.Location = New System.Drawing.Point(314, 26)
        Me.TextBox_Ymin_T4.MaxLength = 6
        Me.TextBox_Ymin_T4.Name = "TextBox_Ymin_T4"
        Me.TextBox_Ymin_T4.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymin_T4.TabIndex = 240
        '
        'TextBox_Xmax_T4
        '
        Me.TextBox_Xmax_T4.Location = New System.Drawing.Point(407, 4)
        Me.TextBox_Xmax_T4.MaxLength = 6
        Me.TextBox_Xmax_T4.Name = "TextBox_Xmax_T4"
        Me.TextBox_Xmax_T4.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmax_T4.TabIndex = 238
        '
        'TextBox_Xmin_T4
        '
        Me.TextBox_Xmin_T4.Location = New System.Drawing.Point(314, 4)
        Me.TextBox_Xmin_T4.MaxLength = 6
        Me.TextBox_Xmin_T4.Name = "TextBox_Xmin_T4"
        Me.TextBox_Xmin_T4.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmin_T4.TabIndex = 236
        '
        'TextBox_INPUT_T4
        '
        Me.TextBox_INPUT_T4.BackColor = System.Drawing.Color.Navy
        Me.TextBox_INPUT_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_INPUT_T4.Location = New System.Drawing.Point(4, 91)
        Me.TextBox_INPUT_T4.MaxLength = 1000000000
        Me.TextBox_INPUT_T4.Multiline = True
        Me.TextBox_INPUT_T4.Name = "TextBox_INPUT_T4"
        Me.TextBox_INPUT_T4.ReadOnly = True
        Me.TextBox_INPUT_T4.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_INPUT_T4.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_INPUT_T4.TabIndex = 227
        Me.TextBox_INPUT_T4.WordWrap = False
        '
        'TextBox_OUTPUT_T4
        '
        Me.TextBox_OUTPUT_T4.BackColor = System.Drawing.Color.Navy
        Me.TextBox_OUTPUT_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_OUTPUT_T4.Location = New System.Drawing.Point(4, 425)
        Me.TextBox_OUTPUT_T4.MaxLength = 1000000000
        Me.TextBox_OUTPUT_T4.Multiline = True
        Me.TextBox_OUTPUT_T4.Name = "TextBox_OUTPUT_T4"
        Me.TextBox_OUTPUT_T4.ReadOnly = True
        Me.TextBox_OUTPUT_T4.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_OUTPUT_T4.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_OUTPUT_T4.TabIndex = 228
        Me.TextBox_OUTPUT_T4.WordWrap = False
        '
        'CheckBox_X_Mg_T4
        '
        Me.CheckBox_X_Mg_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_X_Mg_T4.Location = New System.Drawing.Point(474, 3)
        Me.CheckBox_X_Mg_T4.Name = "CheckBox_X_Mg_T4"
        Me.CheckBox_X_Mg_T4.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_X_Mg_T4.TabIndex = 252
        Me.CheckBox_X_Mg_T4.Text = "XMg"
        Me.CheckBox_X_Mg_T4.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label48.Location = New System.Drawing.Point(371, 30)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(33, 13)
        Me.Label48.TabIndex = 241
        Me.Label48.Text = "Ymax"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Xmg_T4
        '
        Me.CheckBox_Xmg_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Xmg_T4.Location = New System.Drawing.Point(530, 3)
        Me.CheckBox_Xmg_T4.Name = "CheckBox_Xmg_T4"
        Me.CheckBox_Xmg_T4.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Xmg_T4.TabIndex = 253
        Me.CheckBox_Xmg_T4.Text = "Xmg"
        Me.CheckBox_Xmg_T4.UseVisualStyleBackColor = True
        '
        'Label_TFmax_T4
        '
        Me.Label_TFmax_T4.AutoSize = True
        Me.Label_TFmax_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_TFmax_T4.Location = New System.Drawing.Point(585, 34)
        Me.Label_TFmax_T4.Name = "Label_TFmax_T4"
        Me.Label_TFmax_T4.Size = New System.Drawing.Size(57, 13)
        Me.Label_TFmax_T4.TabIndex = 246
        Me.Label_TFmax_T4.Text = "R5=00000"
        Me.Label_TFmax_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Y_Mg_T4
        '
        Me.CheckBox_Y_Mg_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Y_Mg_T4.Location = New System.Drawing.Point(474, 25)
        Me.CheckBox_Y_Mg_T4.Name = "CheckBox_Y_Mg_T4"
        Me.CheckBox_Y_Mg_T4.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_Y_Mg_T4.TabIndex = 254
        Me.CheckBox_Y_Mg_T4.Text = "YMg"
        Me.CheckBox_Y_Mg_T4.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label50.Location = New System.Drawing.Point(278, 30)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(30, 13)
        Me.Label50.TabIndex = 239
        Me.Label50.Text = "Ymin"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Ymg_T4
        '
        Me.CheckBox_Ymg_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Ymg_T4.Location = New System.Drawing.Point(530, 25)
        Me.CheckBox_Ymg_T4.Name = "CheckBox_Ymg_T4"
        Me.CheckBox_Ymg_T4.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Ymg_T4.TabIndex = 255
        Me.CheckBox_Ymg_T4.Text = "Ymg"
        Me.CheckBox_Ymg_T4.UseVisualStyleBackColor = True
        '
        'Label_Mgr_T4
        '
        Me.Label_Mgr_T4.AutoSize = True
        Me.Label_Mgr_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T4.Location = New System.Drawing.Point(777, 9)
        Me.Label_Mgr_T4.Name = "Label_Mgr_T4"
        Me.Label_Mgr_T4.Size = New System.Drawing.Size(57, 13)
        Me.Label_Mgr_T4.TabIndex = 245
        Me.Label_Mgr_T4.Text = "R3=00000"
        Me.Label_Mgr_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Isp_T4
        '
        Me.Label_Isp_T4.AutoSize = True
        Me.Label_Isp_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T4.Location = New System.Drawing.Point(680, 34)
        Me.Label_Isp_T4.Name = "Label_Isp_T4"
        Me.Label_Isp_T4.Size = New System.Drawing.Size(57, 13)
        Me.Label_Isp_T4.TabIndex = 247
        Me.Label_Isp_T4.Text = "R6=00000"
        Me.Label_Isp_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Ito_T4
        '
        Me.Label_Ito_T4.AutoSize = True
        Me.Label_Ito_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T4.Location = New System.Drawing.Point(680, 59)
        Me.Label_Ito_T4.Name = "Label_Ito_T4"
        Me.Label_Ito_T4.Size = New System.Drawing.Size(63, 13)
        Me.Label_Ito_T4.TabIndex = 250
        Me.Label_Ito_T4.Text = "R10=00000"
        Me.Label_Ito_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_M_LEVEL_T4
        '
        Me.Label_M_LEVEL_T4.AutoSize = True
        Me.Label_M_LEVEL_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_M_LEVEL_T4.Location = New System.Drawing.Point(777, 59)
        Me.Label_M_LEVEL_T4.Name = "Label_M_LEVEL_T4"
        Me.Label_M_LEVEL_T4.Size = New System.Drawing.Size(63, 13)
        Me.Label_M_LEVEL_T4.TabIndex = 251
        Me.Label_M_LEVEL_T4.Text = "R11=00000"
        Me.Label_M_LEVEL_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Tburn_T4
        '
        Me.Label_Tburn_T4.AutoSize = True
        Me.Label_Tburn_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T4.Location = New System.Drawing.Point(680, 9)
        Me.Label_Tburn_T4.Name = "Label_Tburn_T4"
        Me.Label_Tburn_T4.Size = New System.Drawing.Size(57, 13)
        Me.Label_Tburn_T4.TabIndex = 244
        Me.Label_Tburn_T4.Text = "R2=00000"
        Me.Label_Tburn_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Favg_T4
        '
        Me.Label_Favg_T4.AutoSize = True
        Me.Label_Favg_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T4.Location = New System.Drawing.Point(585, 59)
        Me.Label_Favg_T4.Name = "Label_Favg_T4"
        Me.Label_Favg_T4.Size = New System.Drawing.Size(57, 13)
        Me.Label_Favg_T4.TabIndex = 249
        Me.Label_Favg_T4.Text = "R9=00000"
        Me.Label_Favg_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label57.Location = New System.Drawing.Point(278, 8)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(30, 13)
        Me.Label57.TabIndex = 235
        Me.Label57.Text = "Xmin"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label58.Location = New System.Drawing.Point(371, 8)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(33, 13)
        Me.Label58.TabIndex = 237
        Me.Label58.Text = "Xmax"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fmax_T4
        '
        Me.Label_Fmax_T4.AutoSize = True
        Me.Label_Fmax_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T4.Location = New System.Drawing.Point(585, 9)
        Me.Label_Fmax_T4.Name = "Label_Fmax_T4"
        Me.Label_Fmax_T4.Size = New System.Drawing.Size(57, 13)
        Me.Label_Fmax_T4.TabIndex = 243
        Me.Label_Fmax_T4.Text = "R1=00000"
        Me.Label_Fmax_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CLASS_T4
        '
        Me.Label_CLASS_T4.AutoSize = True
        Me.Label_CLASS_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_CLASS_T4.Location = New System.Drawing.Point(777, 34)
        Me.Label_CLASS_T4.Name = "Label_CLASS_T4"
        Me.Label_CLASS_T4.Size = New System.Drawing.Size(57, 13)
        Me.Label_CLASS_T4.TabIndex = 248
        Me.Label_CLASS_T4.Text = "R7=00000"
        Me.Label_CLASS_T4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC_T4
        '
        Me.CheckBox_CHC_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHC_T4.Location = New System.Drawing.Point(215, 42)
        Me.CheckBox_CHC_T4.Name = "CheckBox_CHC_T4"
        Me.CheckBox_CHC_T4.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHC_T4.TabIndex = 233
        Me.CheckBox_CHC_T4.Text = "CH C"
        Me.CheckBox_CHC_T4.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB_T4
        '
        Me.CheckBox_CHB_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHB_T4.Location = New System.Drawing.Point(215, 23)
        Me.CheckBox_CHB_T4.Name = "CheckBox_CHB_T4"
        Me.CheckBox_CHB_T4.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHB_T4.TabIndex = 232
        Me.CheckBox_CHB_T4.Text = "CH B"
        Me.CheckBox_CHB_T4.UseVisualStyleBackColor = True
        '
        'CheckBox_CHA_T4
        '
        Me.CheckBox_CHA_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHA_T4.Location = New System.Drawing.Point(215, 4)
        Me.CheckBox_CHA_T4.Name = "CheckBox_CHA_T4"
        Me.CheckBox_CHA_T4.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHA_T4.TabIndex = 231
        Me.CheckBox_CHA_T4.Text = "CH A"
        Me.CheckBox_CHA_T4.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT_T4
        '
        Me.CheckBox_CHT_T4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHT_T4.Location = New System.Drawing.Point(215, 61)
        Me.CheckBox_CHT_T4.Name = "CheckBox_CHT_T4"
        Me.CheckBox_CHT_T4.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHT_T4.TabIndex = 234
        Me.CheckBox_CHT_T4.Text = "CH T"
        Me.CheckBox_CHT_T4.UseVisualStyleBackColor = True
        '
        'Button_RESET_T4
        '
        Me.Button_RESET_T4.BackColor = System.Drawing.Color.White
        Me.Button_RESET_T4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_RESET_T4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_RESET_T4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_RESET_T4.Location = New System.Drawing.Point(15, 49)
        Me.Button_RESET_T4.Name = "Button_RESET_T4"
        Me.Button_RESET_T4.Size = New System.Drawing.Size(53, 22)
        Me.Button_RESET_T4.TabIndex = 229
        Me.Button_RESET_T4.Text = "RESET"
        Me.Button_RESET_T4.UseVisualStyleBackColor = False
        '
        'Button_IMG_T4
        '
        Me.Button_IMG_T4.BackColor = System.Drawing.Color.White
        Me.Button_IMG_T4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_IMG_T4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_IMG_T4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_IMG_T4.Location = New System.Drawing.Point(133, 49)
        Me.Button_IMG_T4.Name = "Button_IMG_T4"
        Me.Button_IMG_T4.Size = New System.Drawing.Size(53, 22)
        Me.Button_IMG_T4.TabIndex = 230
        Me.Button_IMG_T4.Text = "IMG"
        Me.Button_IMG_T4.UseVisualStyleBackColor = False
        '
        'Button_OPEN_T4
        '
        Me.Button_OPEN_T4.BackColor = System.Drawing.Color.White
        Me.Button_OPEN_T4.Location = New System.Drawing.Point(12, 15)
        Me.Button_OPEN_T4.Name = "Button_OPEN_T4"
        Me.Button_OPEN_T4.Size = New System.Drawing.Size(85, 21)
        Me.Button_OPEN_T4.TabIndex = 225
        Me.Button_OPEN_T4.Text = "OPEN"
        Me.Button_OPEN_T4.UseVisualStyleBackColor = False
        '
        'Button_PLOT_T4
        '
        Me.Button_PLOT_T4.BackColor = System.Drawing.Color.White
        Me.Button_PLOT_T4.Location = New System.Drawing.Point(103, 15)
        Me.Button_PLOT_T4.Name = "Button_PLOT_T4"
        Me.Button_PLOT_T4.Size = New System.Drawing.Size(85, 21)
        Me.Button_PLOT_T4.TabIndex = 226
        Me.Button_PLOT_T4.Text = "PLOT"
        Me.Button_PLOT_T4.UseVisualStyleBackColor = False
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape24, Me.LineShape23, Me.LineShape22, Me.LineShape21, Me.LineShape20, Me.LineShape19})
        Me.ShapeContainer5.Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer5.TabIndex = 272
        Me.ShapeContainer5.TabStop = False
        '
        'LineShape24
        '
        Me.LineShape24.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape24.Name = "LineShape24"
        Me.LineShape24.X1 = 850
        Me.LineShape24.X2 = 850
        Me.LineShape24.Y1 = -3
        Me.LineShape24.Y2 = 79
        '
        'LineShape23
        '
        Me.LineShape23.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape23.Name = "LineShape23"
        Me.LineShape23.X1 = 577
        Me.LineShape23.X2 = 577
        Me.LineShape23.Y1 = -3
        Me.LineShape23.Y2 = 79
        '
        'LineShape22
        '
        Me.LineShape22.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape22.Name = "LineShape22"
        Me.LineShape22.X1 = 265
        Me.LineShape22.X2 = 577
        Me.LineShape22.Y1 = 46
        Me.LineShape22.Y2 = 46
        '
        'LineShape21
        '
        Me.LineShape21.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape21.Name = "LineShape21"
        Me.LineShape21.X1 = 265
        Me.LineShape21.X2 = 265
        Me.LineShape21.Y1 = -3
        Me.LineShape21.Y2 = 79
        '
        'LineShape20
        '
        Me.LineShape20.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape20.Name = "LineShape20"
        Me.LineShape20.X1 = 204
        Me.LineShape20.X2 = 204
        Me.LineShape20.Y1 = -6
        Me.LineShape20.Y2 = 759
        '
        'LineShape19
        '
        Me.LineShape19.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape19.Name = "LineShape19"
        Me.LineShape19.X1 = -5
        Me.LineShape19.X2 = 1351
        Me.LineShape19.Y1 = 80
        Me.LineShape19.Y2 = 80
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Navy
        Me.TabPage5.Controls.Add(Me.Button_ENG_T3)
        Me.TabPage5.Controls.Add(Me.Chart_T3)
        Me.TabPage5.Controls.Add(Me.CheckBox_INCREMENTAL_T3)
        Me.TabPage5.Controls.Add(Me.CheckBox_WAIVER_T3)
        Me.TabPage5.Controls.Add(Me.Label33)
        Me.TabPage5.Controls.Add(Me.TextBox_STEADY_STATE_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_INCREMENTS_T3)
        Me.TabPage5.Controls.Add(Me.TextBox_WAIVER_T3)
    End Sub

End Class
