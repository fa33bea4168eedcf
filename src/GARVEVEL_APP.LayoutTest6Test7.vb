Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.DataVisualization

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'NOTA: el siguiente procedimiento es obligatorio para el Diseñador de Windows Forms
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim ChartArea11 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend11 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series81 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series82 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series83 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series84 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series85 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series86 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea12 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend12 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series91 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series92 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series93 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series94 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series95 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series96 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        '
        'CheckBox_Xmg_T7
        '
        Me.CheckBox_Xmg_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Xmg_T7.Location = New System.Drawing.Point(530, 3)
        Me.CheckBox_Xmg_T7.Name = "CheckBox_Xmg_T7"
        Me.CheckBox_Xmg_T7.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Xmg_T7.TabIndex = 253
        Me.CheckBox_Xmg_T7.Text = "Xmg"
        Me.CheckBox_Xmg_T7.UseVisualStyleBackColor = True
        '
        'Label_TFmax_T7
        '
        Me.Label_TFmax_T7.AutoSize = True
        Me.Label_TFmax_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_TFmax_T7.Location = New System.Drawing.Point(585, 34)
        Me.Label_TFmax_T7.Name = "Label_TFmax_T7"
        Me.Label_TFmax_T7.Size = New System.Drawing.Size(57, 13)
        Me.Label_TFmax_T7.TabIndex = 246
        Me.Label_TFmax_T7.Text = "R5=00000"
        Me.Label_TFmax_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Y_Mg_T7
        '
        Me.CheckBox_Y_Mg_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Y_Mg_T7.Location = New System.Drawing.Point(474, 25)
        Me.CheckBox_Y_Mg_T7.Name = "CheckBox_Y_Mg_T7"
        Me.CheckBox_Y_Mg_T7.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_Y_Mg_T7.TabIndex = 254
        Me.CheckBox_Y_Mg_T7.Text = "YMg"
        Me.CheckBox_Y_Mg_T7.UseVisualStyleBackColor = True
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label92.Location = New System.Drawing.Point(278, 30)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(30, 13)
        Me.Label92.TabIndex = 239
        Me.Label92.Text = "Ymin"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Ymg_T7
        '
        Me.CheckBox_Ymg_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Ymg_T7.Location = New System.Drawing.Point(530, 25)
        Me.CheckBox_Ymg_T7.Name = "CheckBox_Ymg_T7"
        Me.CheckBox_Ymg_T7.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Ymg_T7.TabIndex = 255
        Me.CheckBox_Ymg_T7.Text = "Ymg"
        Me.CheckBox_Ymg_T7.UseVisualStyleBackColor = True
        '
        'Label_Mgr_T7
        '
        Me.Label_Mgr_T7.AutoSize = True
        Me.Label_Mgr_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T7.Location = New System.Drawing.Point(777, 9)
        Me.Label_Mgr_T7.Name = "Label_Mgr_T7"
        Me.Label_Mgr_T7.Size = New System.Drawing.Size(57, 13)
        Me.Label_Mgr_T7.TabIndex = 245
        Me.Label_Mgr_T7.Text = "R3=00000"
        Me.Label_Mgr_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Isp_T7
        '
        Me.Label_Isp_T7.AutoSize = True
        Me.Label_Isp_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T7.Location = New System.Drawing.Point(680, 34)
        Me.Label_Isp_T7.Name = "Label_Isp_T7"
        Me.Label_Isp_T7.Size = New System.Drawing.Size(57, 13)
        Me.Label_Isp_T7.TabIndex = 247
        Me.Label_Isp_T7.Text = "R6=00000"
        Me.Label_Isp_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Ito_T7
        '
        Me.Label_Ito_T7.AutoSize = True
        Me.Label_Ito_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T7.Location = New System.Drawing.Point(680, 59)
        Me.Label_Ito_T7.Name = "Label_Ito_T7"
        Me.Label_Ito_T7.Size = New System.Drawing.Size(63, 13)
        Me.Label_Ito_T7.TabIndex = 250
        Me.Label_Ito_T7.Text = "R10=00000"
        Me.Label_Ito_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_M_LEVEL_T7
        '
        Me.Label_M_LEVEL_T7.AutoSize = True
        Me.Label_M_LEVEL_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_M_LEVEL_T7.Location = New System.Drawing.Point(777, 59)
        Me.Label_M_LEVEL_T7.Name = "Label_M_LEVEL_T7"
        Me.Label_M_LEVEL_T7.Size = New System.Drawing.Size(63, 13)
        Me.Label_M_LEVEL_T7.TabIndex = 251
        Me.Label_M_LEVEL_T7.Text = "R11=00000"
        Me.Label_M_LEVEL_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Tburn_T7
        '
        Me.Label_Tburn_T7.AutoSize = True
        Me.Label_Tburn_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T7.Location = New System.Drawing.Point(680, 9)
        Me.Label_Tburn_T7.Name = "Label_Tburn_T7"
        Me.Label_Tburn_T7.Size = New System.Drawing.Size(57, 13)
        Me.Label_Tburn_T7.TabIndex = 244
        Me.Label_Tburn_T7.Text = "R2=00000"
        Me.Label_Tburn_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Favg_T7
        '
        Me.Label_Favg_T7.AutoSize = True
        Me.Label_Favg_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T7.Location = New System.Drawing.Point(585, 59)
        Me.Label_Favg_T7.Name = "Label_Favg_T7"
        Me.Label_Favg_T7.Size = New System.Drawing.Size(57, 13)
        Me.Label_Favg_T7.TabIndex = 249
        Me.Label_Favg_T7.Text = "R9=00000"
        Me.Label_Favg_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label99.Location = New System.Drawing.Point(278, 8)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(30, 13)
        Me.Label99.TabIndex = 235
        Me.Label99.Text = "Xmin"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label100.Location = New System.Drawing.Point(371, 8)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(33, 13)
        Me.Label100.TabIndex = 237
        Me.Label100.Text = "Xmax"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fmax_T7
        '
        Me.Label_Fmax_T7.AutoSize = True
        Me.Label_Fmax_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T7.Location = New System.Drawing.Point(585, 9)
        Me.Label_Fmax_T7.Name = "Label_Fmax_T7"
        Me.Label_Fmax_T7.Size = New System.Drawing.Size(57, 13)
        Me.Label_Fmax_T7.TabIndex = 243
        Me.Label_Fmax_T7.Text = "R1=00000"
        Me.Label_Fmax_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CLASS_T7
        '
        Me.Label_CLASS_T7.AutoSize = True
        Me.Label_CLASS_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_CLASS_T7.Location = New System.Drawing.Point(777, 34)
        Me.Label_CLASS_T7.Name = "Label_CLASS_T7"
        Me.Label_CLASS_T7.Size = New System.Drawing.Size(57, 13)
        Me.Label_CLASS_T7.TabIndex = 248
        Me.Label_CLASS_T7.Text = "R7=00000"
        Me.Label_CLASS_T7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC_T7
        '
        Me.CheckBox_CHC_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHC_T7.Location = New System.Drawing.Point(215, 42)
        Me.CheckBox_CHC_T7.Name = "CheckBox_CHC_T7"
        Me.CheckBox_CHC_T7.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHC_T7.TabIndex = 233
        Me.CheckBox_CHC_T7.Text = "CH C"
        Me.CheckBox_CHC_T7.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB_T7
        '
        Me.CheckBox_CHB_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHB_T7.Location = New System.Drawing.Point(215, 23)
        Me.CheckBox_CHB_T7.Name = "CheckBox_CHB_T7"
        Me.CheckBox_CHB_T7.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHB_T7.TabIndex = 232
        Me.CheckBox_CHB_T7.Text = "CH B"
        Me.CheckBox_CHB_T7.UseVisualStyleBackColor = True
        '
        'CheckBox_CHA_T7
        '
        Me.CheckBox_CHA_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHA_T7.Location = New System.Drawing.Point(215, 4)
        Me.CheckBox_CHA_T7.Name = "CheckBox_CHA_T7"
        Me.CheckBox_CHA_T7.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHA_T7.TabIndex = 231
        Me.CheckBox_CHA_T7.Text = "CH A"
        Me.CheckBox_CHA_T7.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT_T7
        '
        Me.CheckBox_CHT_T7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHT_T7.Location = New System.Drawing.Point(215, 61)
        Me.CheckBox_CHT_T7.Name = "CheckBox_CHT_T7"
        Me.CheckBox_CHT_T7.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHT_T7.TabIndex = 234
        Me.CheckBox_CHT_T7.Text = "CH T"
        Me.CheckBox_CHT_T7.UseVisualStyleBackColor = True
        '
        'Button_RESET_T7
        '
        Me.Button_RESET_T7.BackColor = System.Drawing.Color.White
        Me.Button_RESET_T7.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_RESET_T7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_RESET_T7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_RESET_T7.Location = New System.Drawing.Point(15, 49)
        Me.Button_RESET_T7.Name = "Button_RESET_T7"
        Me.Button_RESET_T7.Size = New System.Drawing.Size(53, 22)
        Me.Button_RESET_T7.TabIndex = 229
        Me.Button_RESET_T7.Text = "RESET"
        Me.Button_RESET_T7.UseVisualStyleBackColor = False
        '
        'Button_IMG_T7
        '
        Me.Button_IMG_T7.BackColor = System.Drawing.Color.White
        Me.Button_IMG_T7.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_IMG_T7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_IMG_T7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_IMG_T7.Location = New System.Drawing.Point(133, 49)
        Me.Button_IMG_T7.Name = "Button_IMG_T7"
        Me.Button_IMG_T7.Size = New System.Drawing.Size(53, 22)
        Me.Button_IMG_T7.TabIndex = 230
        Me.Button_IMG_T7.Text = "IMG"
        Me.Button_IMG_T7.UseVisualStyleBackColor = False
        '
        'Button_OPEN_T7
        '
        Me.Button_OPEN_T7.BackColor = System.Drawing.Color.White
        Me.Button_OPEN_T7.Location = New System.Drawing.Point(12, 15)
        Me.Button_OPEN_T7.Name = "Button_OPEN_T7"
        Me.Button_OPEN_T7.Size = New System.Drawing.Size(85, 21)
        Me.Button_OPEN_T7.TabIndex = 225
        Me.Button_OPEN_T7.Text = "OPEN"
        Me.Button_OPEN_T7.UseVisualStyleBackColor = False
        '
        'Button_PLOT_T7
        '
        Me.Button_PLOT_T7.BackColor = System.Drawing.Color.White
        Me.Button_PLOT_T7.Location = New System.Drawing.Point(103, 15)
        Me.Button_PLOT_T7.Name = "Button_PLOT_T7"
        Me.Button_PLOT_T7.Size = New System.Drawing.Size(85, 21)
        Me.Button_PLOT_T7.TabIndex = 226
        Me.Button_PLOT_T7.Text = "PLOT"
        Me.Button_PLOT_T7.UseVisualStyleBackColor = False
        '
        'ShapeContainer8
        '
        Me.ShapeContainer8.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer8.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape42, Me.LineShape41, Me.LineShape40, Me.LineShape39, Me.LineShape38, Me.LineShape37})
        Me.ShapeContainer8.Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer8.TabIndex = 272
        Me.ShapeContainer8.TabStop = False
        '
        'LineShape42
        '
        Me.LineShape42.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape42.Name = "LineShape42"
        Me.LineShape42.X1 = 850
        Me.LineShape42.X2 = 850
        Me.LineShape42.Y1 = -3
        Me.LineShape42.Y2 = 79
        '
        'LineShape41
        '
        Me.LineShape41.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape41.Name = "LineShape41"
        Me.LineShape41.X1 = 577
        Me.LineShape41.X2 = 577
        Me.LineShape41.Y1 = -3
        Me.LineShape41.Y2 = 79
        '
        'LineShape40
        '
        Me.LineShape40.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape40.Name = "LineShape40"
        Me.LineShape40.X1 = 265
        Me.LineShape40.X2 = 577
        Me.LineShape40.Y1 = 46
        Me.LineShape40.Y2 = 46
        '
        'LineShape39
        '
        Me.LineShape39.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape39.Name = "LineShape39"
        Me.LineShape39.X1 = 265
        Me.LineShape39.X2 = 265
        Me.LineShape39.Y1 = -3
        Me.LineShape39.Y2 = 79
        '
        'LineShape38
        '
        Me.LineShape38.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape38.Name = "LineShape38"
        Me.LineShape38.X1 = 204
        Me.LineShape38.X2 = 204
        Me.LineShape38.Y1 = -6
        Me.LineShape38.Y2 = 759
        '
        'LineShape37
        '
        Me.LineShape37.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape37.Name = "LineShape37"
        Me.LineShape37.X1 = -5
        Me.LineShape37.X2 = 1351
        Me.LineShape37.Y1 = 80
        Me.LineShape37.Y2 = 80
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Navy
        Me.TabPage8.Controls.Add(Me.Button_ENG_T6)
        Me.TabPage8.Controls.Add(Me.Chart_T6)
        Me.TabPage8.Controls.Add(Me.CheckBox_INCREMENTAL_T6)
        Me.TabPage8.Controls.Add(Me.CheckBox_WAIVER_T6)
        Me.TabPage8.Controls.Add(Me.Label75)
        Me.TabPage8.Controls.Add(Me.TextBox_STEADY_STATE_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_INCREMENTS_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_WAIVER_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_Ymax_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_Ymin_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_NOTES_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_COEF_T_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_COEF_C_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_COEF_B_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_COEF_A_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_MGR_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_TRIG_PORT_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_TEST_N_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_TEST_NAME_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_Xmax_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_Xmin_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_INPUT_T6)
        Me.TabPage8.Controls.Add(Me.TextBox_OUTPUT_T6)
        Me.TabPage8.Controls.Add(Me.CheckBox_X_Mg_T6)
        Me.TabPage8.Controls.Add(Me.Label76)
        Me.TabPage8.Controls.Add(Me.CheckBox_Xmg_T6)
        Me.TabPage8.Controls.Add(Me.Label_TFmax_T6)
        Me.TabPage8.Controls.Add(Me.CheckBox_Y_Mg_T6)
        Me.TabPage8.Controls.Add(Me.Label78)
        Me.TabPage8.Controls.Add(Me.CheckBox_Ymg_T6)
        Me.TabPage8.Controls.Add(Me.Label_Mgr_T6)
        Me.TabPage8.Controls.Add(Me.Label_Isp_T6)
        Me.TabPage8.Controls.Add(Me.Label_Ito_T6)
        Me.TabPage8.Controls.Add(Me.Label_M_LEVEL_T6)
        Me.TabPage8.Controls.Add(Me.Label_Tburn_T6)
        Me.TabPage8.Controls.Add(Me.Label_Favg_T6)
        Me.TabPage8.Controls.Add(Me.Label85)
        Me.TabPage8.Controls.Add(Me.Label86)
        Me.TabPage8.Controls.Add(Me.Label_Fmax_T6)
        Me.TabPage8.Controls.Add(Me.Label_CLASS_T6)
        Me.TabPage8.Controls.Add(Me.CheckBox_CHC_T6)
        Me.TabPage8.Controls.Add(Me.CheckBox_CHB_T6)
        Me.TabPage8.Controls.Add(Me.CheckBox_CHA_T6)
        Me.TabPage8.Controls.Add(Me.CheckBox_CHT_T6)
        Me.TabPage8.Controls.Add(Me.Button_RESET_T6)
        Me.TabPage8.Controls.Add(Me.Button_IMG_T6)
        Me.TabPage8.Controls.Add(Me.Button_OPEN_T6)
        Me.TabPage8.Controls.Add(Me.Button_PLOT_T6)
        Me.TabPage8.Controls.Add(Me.ShapeContainer7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "TEST 6"
        '
        'Chart_T6
        '
        ChartArea11.Name = "ChartArea_T6"
        Me.Chart_T6.ChartAreas.Add(ChartArea11)
        Legend11.Alignment = System.Drawing.StringAlignment.Center
        Legend11.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend11.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend11.Name = "Legend1"
        Legend11.Position.Auto = False
        Legend11.Position.Height = 3.630862!
        Legend11.Position.Width = 30.30035!
        Legend11.Position.X = 34.84982!
        Legend11.Position.Y = 95.0!
        Legend11.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Wide
        Me.Chart_T6.Legends.Add(Legend11)
        Me.Chart_T6.Location = New System.Drawing.Point(215, 91)
        Me.Chart_T6.Name = "Chart_T6"
        Series81.BorderWidth = 2
        Series81.ChartArea = "ChartArea_T6"
        Series81.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series81.Legend = "Legend1"
        Series81.Name = "T6_CHA"
        Series82.BorderWidth = 2
        Series82.ChartArea = "ChartArea_T6"
        Series82.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series82.Legend = "Legend1"
        Series82.Name = "T6_CHB"
        Series83.BorderWidth = 2
        Series83.ChartArea = "ChartArea_T6"
        Series83.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series83.Legend = "Legend1"
        Series83.Name = "T6_CHC"
        Series84.BorderWidth = 2
        Series84.ChartArea = "ChartArea_T6"
        Series84.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series84.Legend = "Legend1"
        Series84.Name = "T6_CHT"
        Series85.BorderWidth = 2
        Series85.ChartArea = "ChartArea_T6"
        Series85.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series85.Color = System.Drawing.Color.Red
        Series85.IsVisibleInLegend = False
        Series85.Legend = "Legend1"
        Series85.Name = "START"
        Series86.BorderWidth = 2
        Series86.ChartArea = "ChartArea_T6"
        Series86.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series86.Color = System.Drawing.Color.Red
        Series86.IsVisibleInLegend = False
        Series86.Legend = "Legend1"
        Series86.Name = "END"
        Me.Chart_T6.Series.Add(Series81)
        Me.Chart_T6.Series.Add(Series82)
        Me.Chart_T6.Series.Add(Series83)
        Me.Chart_T6.Series.Add(Series84)
        Me.Chart_T6.Series.Add(Series85)
        Me.Chart_T6.Series.Add(Series86)
        Me.Chart_T6.Size = New System.Drawing.Size(1133, 662)
        Me.Chart_T6.TabIndex = 271
        Me.Chart_T6.Text = "Chart7"
        '
        'CheckBox_INCREMENTAL_T6
        '
        Me.CheckBox_INCREMENTAL_T6.Checked = True
        Me.CheckBox_INCREMENTAL_T6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_INCREMENTAL_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_INCREMENTAL_T6.Location = New System.Drawing.Point(381, 55)
        Me.CheckBox_INCREMENTAL_T6.Name = "CheckBox_INCREMENTAL_T6"
        Me.CheckBox_INCREMENTAL_T6.Size = New System.Drawing.Size(82, 22)
        Me.CheckBox_INCREMENTAL_T6.TabIndex = 270
        Me.CheckBox_INCREMENTAL_T6.Text = "Incremental"
        Me.CheckBox_INCREMENTAL_T6.UseVisualStyleBackColor = True
        '
        'CheckBox_WAIVER_T6
        '
        Me.CheckBox_WAIVER_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_WAIVER_T6.Location = New System.Drawing.Point(277, 55)
        Me.CheckBox_WAIVER_T6.Name = "CheckBox_WAIVER_T6"
        Me.CheckBox_WAIVER_T6.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox_WAIVER_T6.TabIndex = 269
        Me.CheckBox_WAIVER_T6.Text = "Waiver"
        Me.CheckBox_WAIVER_T6.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label75.Location = New System.Drawing.Point(512, 60)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(24, 13)
        Me.Label75.TabIndex = 268
        Me.Label75.Text = "SS:"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_STEADY_STATE_T6
        '
        Me.TextBox_STEADY_STATE_T6.Location = New System.Drawing.Point(536, 56)
        Me.TextBox_STEADY_STATE_T6.MaxLength = 6
        Me.TextBox_STEADY_STATE_T6.Name = "TextBox_STEADY_STATE_T6"
        Me.TextBox_STEADY_STATE_T6.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_STEADY_STATE_T6.TabIndex = 267
        Me.TextBox_STEADY_STATE_T6.Text = "0.25"
        '
        'TextBox_INCREMENTS_T6
        '
        Me.TextBox_INCREMENTS_T6.Location = New System.Drawing.Point(465, 56)
        Me.TextBox_INCREMENTS_T6.MaxLength = 6
        Me.TextBox_INCREMENTS_T6.Name = "TextBox_INCREMENTS_T6"
        Me.TextBox_INCREMENTS_T6.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_INCREMENTS_T6.TabIndex = 266
        Me.TextBox_INCREMENTS_T6.Text = "3"
        '
        'TextBox_WAIVER_T6
        '
        Me.TextBox_WAIVER_T6.Location = New System.Drawing.Point(339, 56)
        Me.TextBox_WAIVER_T6.MaxLength = 6
        Me.TextBox_WAIVER_T6.Name = "TextBox_WAIVER_T6"
        Me.TextBox_WAIVER_T6.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_WAIVER_T6.TabIndex = 265
        Me.TextBox_WAIVER_T6.Text = "0.5"
        '
        'TextBox_Ymax_T6
        '
        Me.TextBox_Ymax_T6.Location = New System.Drawing.Point(407, 26)
        Me.TextBox_Ymax_T6.MaxLength = 6
        Me.TextBox_Ymax_T6.Name = "TextBox_Ymax_T6"
        Me.TextBox_Ymax_T6.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymax_T6.TabIndex = 242
        '
        'TextBox_Ymin_T6
        '
        Me.TextBox_Ymin_T6.Location = New System.Drawing.Point(314, 26)
        Me.TextBox_Ymin_T6.MaxLength = 6
        Me.TextBox_Ymin_T6.Name = "TextBox_Ymin_T6"
        Me.TextBox_Ymin_T6.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymin_T6.TabIndex = 240
        '
        'TextBox_Xmax_T6
        '
        Me.TextBox_Xmax_T6.Location = New System.Drawing.Point(407, 4)
        Me.TextBox_Xmax_T6.MaxLength = 6
        Me.TextBox_Xmax_T6.Name = "TextBox_Xmax_T6"
        Me.TextBox_Xmax_T6.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmax_T6.TabIndex = 238
        '
        'TextBox_Xmin_T6
        '
        Me.TextBox_Xmin_T6.Location = New System.Drawing.Point(314, 4)
        Me.TextBox_Xmin_T6.MaxLength = 6
        Me.TextBox_Xmin_T6.Name = "TextBox_Xmin_T6"
        Me.TextBox_Xmin_T6.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmin_T6.TabIndex = 236
        '
        'TextBox_INPUT_T6
        '
        Me.TextBox_INPUT_T6.BackColor = System.Drawing.Color.Navy
        Me.TextBox_INPUT_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_INPUT_T6.Location = New System.Drawing.Point(4, 91)
        Me.TextBox_INPUT_T6.MaxLength = 1000000000
        Me.TextBox_INPUT_T6.Multiline = True
        Me.TextBox_INPUT_T6.Name = "TextBox_INPUT_T6"
        Me.TextBox_INPUT_T6.ReadOnly = True
        Me.TextBox_INPUT_T6.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_INPUT_T6.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_INPUT_T6.TabIndex = 227
        Me.TextBox_INPUT_T6.WordWrap = False
        '
        'TextBox_OUTPUT_T6
        '
        Me.TextBox_OUTPUT_T6.BackColor = System.Drawing.Color.Navy
        Me.TextBox_OUTPUT_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_OUTPUT_T6.Location = New System.Drawing.Point(4, 425)
        Me.TextBox_OUTPUT_T6.MaxLength = 1000000000
        Me.TextBox_OUTPUT_T6.Multiline = True
        Me.TextBox_OUTPUT_T6.Name = "TextBox_OUTPUT_T6"
        Me.TextBox_OUTPUT_T6.ReadOnly = True
        Me.TextBox_OUTPUT_T6.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_OUTPUT_T6.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_OUTPUT_T6.TabIndex = 228
        Me.TextBox_OUTPUT_T6.WordWrap = False
        '
        'CheckBox_X_Mg_T6
        '
        Me.CheckBox_X_Mg_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_X_Mg_T6.Location = New System.Drawing.Point(474, 3)
        Me.CheckBox_X_Mg_T6.Name = "CheckBox_X_Mg_T6"
        Me.CheckBox_X_Mg_T6.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_X_Mg_T6.TabIndex = 252
        Me.CheckBox_X_Mg_T6.Text = "XMg"
        Me.CheckBox_X_Mg_T6.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label76.Location = New System.Drawing.Point(371, 30)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(33, 13)
        Me.Label76.TabIndex = 241
        Me.Label76.Text = "Ymax"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Xmg_T6
        '
        Me.CheckBox_Xmg_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Xmg_T6.Location = New System.Drawing.Point(530, 3)
        Me.CheckBox_Xmg_T6.Name = "CheckBox_Xmg_T6"
        Me.CheckBox_Xmg_T6.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Xmg_T6.TabIndex = 253
        Me.CheckBox_Xmg_T6.Text = "Xmg"
        Me.CheckBox_Xmg_T6.UseVisualStyleBackColor = True
        '
        'Label_TFmax_T6
        '
        Me.Label_TFmax_T6.AutoSize = True
        Me.Label_TFmax_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_TFmax_T6.Location = New System.Drawing.Point(585, 34)
        Me.Label_TFmax_T6.Name = "Label_TFmax_T6"
        Me.Label_TFmax_T6.Size = New System.Drawing.Size(57, 13)
        Me.Label_TFmax_T6.TabIndex = 246
        Me.Label_TFmax_T6.Text = "R5=00000"
        Me.Label_TFmax_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Y_Mg_T6
        '
        Me.CheckBox_Y_Mg_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Y_Mg_T6.Location = New System.Drawing.Point(474, 25)
        Me.CheckBox_Y_Mg_T6.Name = "CheckBox_Y_Mg_T6"
        Me.CheckBox_Y_Mg_T6.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_Y_Mg_T6.TabIndex = 254
        Me.CheckBox_Y_Mg_T6.Text = "YMg"
        Me.CheckBox_Y_Mg_T6.UseVisualStyleBackColor = True
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label78.Location = New System.Drawing.Point(278, 30)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(30, 13)
        Me.Label78.TabIndex = 239
        Me.Label78.Text = "Ymin"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Ymg_T6
        '
        Me.CheckBox_Ymg_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Ymg_T6.Location = New System.Drawing.Point(530, 25)
        Me.CheckBox_Ymg_T6.Name = "CheckBox_Ymg_T6"
        Me.CheckBox_Ymg_T6.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Ymg_T6.TabIndex = 255
        Me.CheckBox_Ymg_T6.Text = "Ymg"
        Me.CheckBox_Ymg_T6.UseVisualStyleBackColor = True
        '
        'Label_Mgr_T6
        '
        Me.Label_Mgr_T6.AutoSize = True
        Me.Label_Mgr_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T6.Location = New System.Drawing.Point(777, 9)
        Me.Label_Mgr_T6.Name = "Label_Mgr_T6"
        Me.Label_Mgr_T6.Size = New System.Drawing.Size(57, 13)
        Me.Label_Mgr_T6.TabIndex = 245
        Me.Label_Mgr_T6.Text = "R3=00000"
        Me.Label_Mgr_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Isp_T6
        '
        Me.Label_Isp_T6.AutoSize = True
        Me.Label_Isp_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T6.Location = New System.Drawing.Point(680, 34)
        Me.Label_Isp_T6.Name = "Label_Isp_T6"
        Me.Label_Isp_T6.Size = New System.Drawing.Size(57, 13)
        Me.Label_Isp_T6.TabIndex = 247
        Me.Label_Isp_T6.Text = "R6=00000"
        Me.Label_Isp_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Ito_T6
        '
        Me.Label_Ito_T6.AutoSize = True
        Me.Label_Ito_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T6.Location = New System.Drawing.Point(680, 59)
        Me.Label_Ito_T6.Name = "Label_Ito_T6"
        Me.Label_Ito_T6.Size = New System.Drawing.Size(63, 13)
        Me.Label_Ito_T6.TabIndex = 250
        Me.Label_Ito_T6.Text = "R10=00000"
        Me.Label_Ito_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_M_LEVEL_T6
        '
        Me.Label_M_LEVEL_T6.AutoSize = True
        Me.Label_M_LEVEL_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_M_LEVEL_T6.Location = New System.Drawing.Point(777, 59)
        Me.Label_M_LEVEL_T6.Name = "Label_M_LEVEL_T6"
        Me.Label_M_LEVEL_T6.Size = New System.Drawing.Size(63, 13)
        Me.Label_M_LEVEL_T6.TabIndex = 251
        Me.Label_M_LEVEL_T6.Text = "R11=00000"
        Me.Label_M_LEVEL_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Tburn_T6
        '
        Me.Label_Tburn_T6.AutoSize = True
        Me.Label_Tburn_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T6.Location = New System.Drawing.Point(680, 9)
        Me.Label_Tburn_T6.Name = "Label_Tburn_T6"
        Me.Label_Tburn_T6.Size = New System.Drawing.Size(57, 13)
        Me.Label_Tburn_T6.TabIndex = 244
        Me.Label_Tburn_T6.Text = "R2=00000"
        Me.Label_Tburn_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Favg_T6
        '
        Me.Label_Favg_T6.AutoSize = True
        Me.Label_Favg_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T6.Location = New System.Drawing.Point(585, 59)
        Me.Label_Favg_T6.Name = "Label_Favg_T6"
        Me.Label_Favg_T6.Size = New System.Drawing.Size(57, 13)
        Me.Label_Favg_T6.TabIndex = 249
        Me.Label_Favg_T6.Text = "R9=00000"
        Me.Label_Favg_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label85.Location = New System.Drawing.Point(278, 8)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(30, 13)
        Me.Label85.TabIndex = 235
        Me.Label85.Text = "Xmin"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label86.Location = New System.Drawing.Point(371, 8)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(33, 13)
        Me.Label86.TabIndex = 237
        Me.Label86.Text = "Xmax"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fmax_T6
        '
        Me.Label_Fmax_T6.AutoSize = True
        Me.Label_Fmax_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T6.Location = New System.Drawing.Point(585, 9)
        Me.Label_Fmax_T6.Name = "Label_Fmax_T6"
        Me.Label_Fmax_T6.Size = New System.Drawing.Size(57, 13)
        Me.Label_Fmax_T6.TabIndex = 243
        Me.Label_Fmax_T6.Text = "R1=00000"
        Me.Label_Fmax_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CLASS_T6
        '
        Me.Label_CLASS_T6.AutoSize = True
        Me.Label_CLASS_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_CLASS_T6.Location = New System.Drawing.Point(777, 34)
        Me.Label_CLASS_T6.Name = "Label_CLASS_T6"
        Me.Label_CLASS_T6.Size = New System.Drawing.Size(57, 13)
        Me.Label_CLASS_T6.TabIndex = 248
        Me.Label_CLASS_T6.Text = "R7=00000"
        Me.Label_CLASS_T6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC_T6
        '
        Me.CheckBox_CHC_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHC_T6.Location = New System.Drawing.Point(215, 42)
        Me.CheckBox_CHC_T6.Name = "CheckBox_CHC_T6"
        Me.CheckBox_CHC_T6.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHC_T6.TabIndex = 233
        Me.CheckBox_CHC_T6.Text = "CH C"
        Me.CheckBox_CHC_T6.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB_T6
        '
        Me.CheckBox_CHB_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHB_T6.Location = New System.Drawing.Point(215, 23)
        Me.CheckBox_CHB_T6.Name = "CheckBox_CHB_T6"
        Me.CheckBox_CHB_T6.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHB_T6.TabIndex = 232
        Me.CheckBox_CHB_T6.Text = "CH B"
        Me.CheckBox_CHB_T6.UseVisualStyleBackColor = True
        '
        'CheckBox_CHA_T6
        '
        Me.CheckBox_CHA_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHA_T6.Location = New System.Drawing.Point(215, 4)
        Me.CheckBox_CHA_T6.Name = "CheckBox_CHA_T6"
        Me.CheckBox_CHA_T6.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHA_T6.TabIndex = 231
        Me.CheckBox_CHA_T6.Text = "CH A"
        Me.CheckBox_CHA_T6.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT_T6
        '
        Me.CheckBox_CHT_T6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHT_T6.Location = New System.Drawing.Point(215, 61)
        Me.CheckBox_CHT_T6.Name = "CheckBox_CHT_T6"
        Me.CheckBox_CHT_T6.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHT_T6.TabIndex = 234
        Me.CheckBox_CHT_T6.Text = "CH T"
        Me.CheckBox_CHT_T6.UseVisualStyleBackColor = True
        '
        'Button_RESET_T6
        '
        Me.Button_RESET_T6.BackColor = System.Drawing.Color.White
        Me.Button_RESET_T6.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_RESET_T6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_RESET_T6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_RESET_T6.Location = New System.Drawing.Point(15, 49)
        Me.Button_RESET_T6.Name = "Button_RESET_T6"
        Me.Button_RESET_T6.Size = New System.Drawing.Size(53, 22)
        Me.Button_RESET_T6.TabIndex = 229
        Me.Button_RESET_T6.Text = "RESET"
        Me.Button_RESET_T6.UseVisualStyleBackColor = False
        '
        'Button_IMG_T6
        '
        Me.Button_IMG_T6.BackColor = System.Drawing.Color.White
        Me.Button_IMG_T6.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_IMG_T6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_IMG_T6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_IMG_T6.Location = New System.Drawing.Point(133, 49)
        Me.Button_IMG_T6.Name = "Button_IMG_T6"
        Me.Button_IMG_T6.Size = New System.Drawing.Size(53, 22)
        Me.Button_IMG_T6.TabIndex = 230
        Me.Button_IMG_T6.Text = "IMG"
        Me.Button_IMG_T6.UseVisualStyleBackColor = False
        '
        'Button_OPEN_T6
        '
        Me.Button_OPEN_T6.BackColor = System.Drawing.Color.White
        Me.Button_OPEN_T6.Location = New System.Drawing.Point(12, 15)
        Me.Button_OPEN_T6.Name = "Button_OPEN_T6"
        Me.Button_OPEN_T6.Size = New System.Drawing.Size(85, 21)
        Me.Button_OPEN_T6.TabIndex = 225
        Me.Button_OPEN_T6.Text = "OPEN"
        Me.Button_OPEN_T6.UseVisualStyleBackColor = False
        '
        'Button_PLOT_T6
        '
        Me.Button_PLOT_T6.BackColor = System.Drawing.Color.White
        Me.Button_PLOT_T6.Location = New System.Drawing.Point(103, 15)
        Me.Button_PLOT_T6.Name = "Button_PLOT_T6"
        Me.Button_PLOT_T6.Size = New System.Drawing.Size(85, 21)
        Me.Button_PLOT_T6.TabIndex = 226
        Me.Button_PLOT_T6.Text = "PLOT"
        Me.Button_PLOT_T6.UseVisualStyleBackColor = False
        '
        'ShapeContainer7
        '
        Me.ShapeContainer7.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape36, Me.LineShape35, Me.LineShape34, Me.LineShape33, Me.LineShape32, Me.LineShape31})
        Me.ShapeContainer7.Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer7.TabIndex = 272
        Me.ShapeContainer7.TabStop = False
        '
        'LineShape36
        '
        Me.LineShape36.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape36.Name = "LineShape36"
        Me.LineShape36.X1 = 850
        Me.LineShape36.X2 = 850
        Me.LineShape36.Y1 = -3
        Me.LineShape36.Y2 = 79
        '
        'LineShape35
        '
        Me.LineShape35.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape35.Name = "LineShape35"
        Me.LineShape35.X1 = 577
        Me.LineShape35.X2 = 577
        Me.LineShape35.Y1 = -3
        Me.LineShape35.Y2 = 79
        '
        'LineShape34
        '
        Me.LineShape34.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape34.Name = "LineShape34"
        Me.LineShape34.X1 = 265
        Me.LineShape34.X2 = 577
        Me.LineShape34.Y1 = 46
        Me.LineShape34.Y2 = 46
        '
        'LineShape33
        '
        Me.LineShape33.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape33.Name = "LineShape33"
        Me.LineShape33.X1 = 265
        Me.LineShape33.X2 = 265
        Me.LineShape33.Y1 = -3
        Me.LineShape33.Y2 = 79
        '
        'LineShape32
        '
        Me.LineShape32.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape32.Name = "LineShape32"
        Me.LineShape32.X1 = 204
        Me.LineShape32.X2 = 204
        Me.LineShape32.Y1 = -6
        Me.LineShape32.Y2 = 759
        '
        'LineShape31
        '
        Me.LineShape31.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape31.Name = "LineShape31"
        Me.LineShape31.X1 = -5
        Me.LineShape31.X2 = 1351
        Me.LineShape31.Y1 = 80
        Me.LineShape31.Y2 = 80
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Navy
        Me.TabPage7.Controls.Add(Me.Button_ENG_T5)
        Me.TabPage7.Controls.Add(Me.Chart_T5)
        Me.TabPage7.Controls.Add(Me.CheckBox_INCREMENTAL_T5)
        Me.TabPage7.Controls.Add(Me.CheckBox_WAIVER_T5)
        Me.TabPage7.Controls.Add(Me.Label61)
        Me.TabPage7.Controls.Add(Me.TextBox_STEADY_STATE_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_INCREMENTS_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_WAIVER_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_Ymax_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_Ymin_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_NOTES_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_COEF_T_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_COEF_C_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_COEF_B_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_COEF_A_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_MGR_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_TRIG_PORT_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_TEST_N_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_TEST_NAME_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_Xmax_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_Xmin_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_INPUT_T5)
        Me.TabPage7.Controls.Add(Me.TextBox_OUTPUT_T5)
        Me.TabPage7.Controls.Add(Me.CheckBox_X_Mg_T5)
        Me.TabPage7.Controls.Add(Me.Label62)
        Me.TabPage7.Controls.Add(Me.CheckBox_Xmg_T5)
        Me.TabPage7.Controls.Add(Me.Label_TFmax_T5)
        Me.TabPage7.Controls.Add(Me.CheckBox_Y_Mg_T5)
        Me.TabPage7.Controls.Add(Me.Label64)
        Me.TabPage7.Controls.Add(Me.CheckBox_Ymg_T5)
        Me.TabPage7.Controls.Add(Me.Label_Mgr_T5)
        Me.TabPage7.Controls.Add(Me.Label_Isp_T5)
        Me.TabPage7.Controls.Add(Me.Label_Ito_T5)
        Me.TabPage7.Controls.Add(Me.Label_M_LEVEL_T5)
        Me.TabPage7.Controls.Add(Me.Label_Tburn_T5)
        Me.TabPage7.Controls.Add(Me.Label_Favg_T5)
        Me.TabPage7.Controls.Add(Me.Label71)
        Me.TabPage7.Controls.Add(Me.Label72)
        Me.TabPage7.Controls.Add(Me.Label_Fmax_T5)
        Me.TabPage7.Controls.Add(Me.Label_CLASS_T5)
        Me.TabPage7.Controls.Add(Me.CheckBox_CHC_T5)
        Me.TabPage7.Controls.Add(Me.CheckBox_CHB_T5)
        Me.TabPage7.Controls.Add(Me.CheckBox_CHA_T5)
        Me.TabPage7.Controls.Add(Me.CheckBox_CHT_T5)
        Me.TabPage7.Controls.Add(Me.Button_RESET_T5)
        Me.TabPage7.Controls.Add(Me.Button_IMG_T5)
        Me.TabPage7.Controls.Add(Me.Button_OPEN_T5)
        Me.TabPage7.Controls.Add(Me.Button_PLOT_T5)
        Me.TabPage7.Controls.Add(Me.ShapeContainer6)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "TEST 5"
        '
        'Chart_T5
        '
        ChartArea12.Name = "ChartArea_T5"
        Me.Chart_T5.ChartAreas.Add(ChartArea12)
        Legend12.Alignment = System.Drawing.StringAlignment.Center
        Legend12.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend12.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend12.Name = "Legend1"
        Legend12.Position.Auto = False
        Legend12.Position.Height = 3.630862!
        Legend12.Position.Width = 30.30035!
        Legend12.Position.X = 34.84982!
        Legend12.Position.Y = 95.0!
        Legend12.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Wide
        Me.Chart_T5.Legends.Add(Legend12)
        Me.Chart_T5.Location = New System.Drawing.Point(215, 91)
        Me.Chart_T5.Name = "Chart_T5"
        Series91.BorderWidth = 2
        Series91.ChartArea = "ChartArea_T5"
        Series91.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series91.Legend = "Legend1"
        Series91.Name = "T5_CHA"
        Series92.BorderWidth = 2
        Series92.ChartArea = "ChartArea_T5"
        Series92.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series92.Legend = "Legend1"
        Series92.Name = "T5_CHB"
        Series93.BorderWidth = 2
        Series93.ChartArea = "ChartArea_T5"
        Series93.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series93.Legend = "Legend1"
        Series93.Name = "T5_CHC"
        Series94.BorderWidth = 2
        Series94.ChartArea = "ChartArea_T5"
        Series94.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series94.Legend = "Legend1"
        Series94.Name = "T5_CHT"
        Series95.BorderWidth = 2
        Series95.ChartArea = "ChartArea_T5"
        Series95.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series95.Color = System.Drawing.Color.Red
        Series95.IsVisibleInLegend = False
        Series95.Legend = "Legend1"
        Series95.Name = "START"
        Series96.BorderWidth = 2
        Series96.ChartArea = "ChartArea_T5"
        Series96.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series96.Color = System.Drawing.Color.Red
        Series96.IsVisibleInLegend = False
        Series96.Legend = "Legend1"
        Series96.Name = "END"
        Me.Chart_T5.Series.Add(Series91)
        Me.Chart_T5.Series.Add(Series92)
        Me.Chart_T5.Series.Add(Series93)
        Me.Chart_T5.Series.Add(Series94)
        Me.Chart_T5.Series.Add(Series95)
        Me.Chart_T5.Series.Add(Series96)
        Me.Chart_T5.Size = New System.Drawing.Size(1133, 662)
        Me.Chart_T5.TabIndex = 271
        Me.Chart_T5.Text = "Chart6"
        '
        'CheckBox_INCREMENTAL_T5
        '
        Me.CheckBox_INCREMENTAL_T5.Checked = True
    End Sub

End Class
