Imports System
Imports System.Security.Permissions
Imports System.Drawing
Imports System.ComponentModel

Imports System.IO.BinaryReader
Imports System.IO.FileInfo
Imports System.Diagnostics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math

Imports System.Xml.Serialization
Imports System.Windows.Forms.DataVisualization.Charting

Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports System.Data.SqlClient

Imports DGaussian
Imports DGaussianDistribution

Imports DSP_Library  '<----- IMPORT THE DSP LIBRARY

Imports MathNet.Numerics.LinearAlgebra


Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form ' GarveVel inherits the Form Class.
#Region " GarveVel Application Designer Code "


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series6 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series7 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series8 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series9 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series10 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series11 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series12 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series13 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series14 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.CheckBox_CHB_T2.Name = "CheckBox_CHB_T2"
        Me.CheckBox_CHB_T2.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHB_T2.TabIndex = 232
        Me.CheckBox_CHB_T2.Text = "CH B"
        Me.CheckBox_CHB_T2.UseVisualStyleBackColor = True
        '
        'CheckBox_CHA_T2
        '
        Me.CheckBox_CHA_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHA_T2.Location = New System.Drawing.Point(215, 4)
        Me.CheckBox_CHA_T2.Name = "CheckBox_CHA_T2"
        Me.CheckBox_CHA_T2.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHA_T2.TabIndex = 231
        Me.CheckBox_CHA_T2.Text = "CH A"
        Me.CheckBox_CHA_T2.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT_T2
        '
        Me.CheckBox_CHT_T2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHT_T2.Location = New System.Drawing.Point(215, 61)
        Me.CheckBox_CHT_T2.Name = "CheckBox_CHT_T2"
        Me.CheckBox_CHT_T2.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHT_T2.TabIndex = 234
        Me.CheckBox_CHT_T2.Text = "CH T"
        Me.CheckBox_CHT_T2.UseVisualStyleBackColor = True
        '
        'Button_RESET_T2
        '
        Me.Button_RESET_T2.BackColor = System.Drawing.Color.White
        Me.Button_RESET_T2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_RESET_T2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_RESET_T2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_RESET_T2.Location = New System.Drawing.Point(15, 49)
        Me.Button_RESET_T2.Name = "Button_RESET_T2"
        Me.Button_RESET_T2.Size = New System.Drawing.Size(53, 22)
        Me.Button_RESET_T2.TabIndex = 229
        Me.Button_RESET_T2.Text = "RESET"
        Me.Button_RESET_T2.UseVisualStyleBackColor = False
        '
        'Button_IMG_T2
        '
        Me.Button_IMG_T2.BackColor = System.Drawing.Color.White
        Me.Button_IMG_T2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_IMG_T2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_IMG_T2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_IMG_T2.Location = New System.Drawing.Point(133, 49)
        Me.Button_IMG_T2.Name = "Button_IMG_T2"
        Me.Button_IMG_T2.Size = New System.Drawing.Size(53, 22)
        Me.Button_IMG_T2.TabIndex = 230
        Me.Button_IMG_T2.Text = "IMG"
        Me.Button_IMG_T2.UseVisualStyleBackColor = False
        '
        'Button_OPEN_T2
        '
        Me.Button_OPEN_T2.BackColor = System.Drawing.Color.White
        Me.Button_OPEN_T2.Location = New System.Drawing.Point(12, 15)
        Me.Button_OPEN_T2.Name = "Button_OPEN_T2"
        Me.Button_OPEN_T2.Size = New System.Drawing.Size(85, 21)
        Me.Button_OPEN_T2.TabIndex = 225
        Me.Button_OPEN_T2.Text = "OPEN"
        Me.Button_OPEN_T2.UseVisualStyleBackColor = False
        '
        'Button_PLOT_T2
        '
        Me.Button_PLOT_T2.BackColor = System.Drawing.Color.White
        Me.Button_PLOT_T2.Location = New System.Drawing.Point(103, 15)
        Me.Button_PLOT_T2.Name = "Button_PLOT_T2"
        Me.Button_PLOT_T2.Size = New System.Drawing.Size(85, 21)
        Me.Button_PLOT_T2.TabIndex = 226
        Me.Button_PLOT_T2.Text = "PLOT"
        Me.Button_PLOT_T2.UseVisualStyleBackColor = False
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape12, Me.LineShape11, Me.LineShape10, Me.LineShape9, Me.LineShape8, Me.LineShape7})
        Me.ShapeContainer3.Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer3.TabIndex = 272
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape12
        '
        Me.LineShape12.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape12.Name = "LineShape12"
        Me.LineShape12.X1 = 850
        Me.LineShape12.X2 = 850
        Me.LineShape12.Y1 = -3
        Me.LineShape12.Y2 = 79
        '
        'LineShape11
        '
        Me.LineShape11.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape11.Name = "LineShape11"
        Me.LineShape11.X1 = 577
        Me.LineShape11.X2 = 577
        Me.LineShape11.Y1 = -4
        Me.LineShape11.Y2 = 78
        '
        'LineShape10
        '
        Me.LineShape10.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 265
        Me.LineShape10.X2 = 577
        Me.LineShape10.Y1 = 46
        Me.LineShape10.Y2 = 46
        '
        'LineShape9
        '
        Me.LineShape9.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 265
        Me.LineShape9.X2 = 265
        Me.LineShape9.Y1 = -3
        Me.LineShape9.Y2 = 79
        '
        'LineShape8
        '
        Me.LineShape8.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 204
        Me.LineShape8.X2 = 204
        Me.LineShape8.Y1 = -6
        Me.LineShape8.Y2 = 759
        '
        'LineShape7
        '
        Me.LineShape7.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = -5
        Me.LineShape7.X2 = 1351
        Me.LineShape7.Y1 = 80
        Me.LineShape7.Y2 = 80
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Navy
        Me.TabPage3.Controls.Add(Me.Button_ENG_T1)
        Me.TabPage3.Controls.Add(Me.Chart_T1)
        Me.TabPage3.Controls.Add(Me.CheckBox_INCREMENTAL_T1)
        Me.TabPage3.Controls.Add(Me.CheckBox_WAIVER_T1)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.TextBox_STEADY_STATE_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_INCREMENTS_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_WAIVER_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_Ymax_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_Ymin_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_NOTES_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_COEF_T_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_COEF_C_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_COEF_B_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_COEF_A_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_MGR_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_TRIG_PORT_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_TEST_N_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_TEST_NAME_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_Xmax_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_Xmin_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_INPUT_T1)
        Me.TabPage3.Controls.Add(Me.TextBox_OUTPUT_T1)
        Me.TabPage3.Controls.Add(Me.CheckBox_X_Mg_T1)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.CheckBox_Xmg_T1)
        Me.TabPage3.Controls.Add(Me.Label_TFmax_T1)
        Me.TabPage3.Controls.Add(Me.CheckBox_Y_Mg_T1)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.CheckBox_Ymg_T1)
        Me.TabPage3.Controls.Add(Me.Label_Mgr_T1)
        Me.TabPage3.Controls.Add(Me.Label_Isp_T1)
        Me.TabPage3.Controls.Add(Me.Label_Ito_T1)
        Me.TabPage3.Controls.Add(Me.Label_M_LEVEL_T1)
        Me.TabPage3.Controls.Add(Me.Label_Tburn_T1)
        Me.TabPage3.Controls.Add(Me.Label_Favg_T1)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label_Fmax_T1)
        Me.TabPage3.Controls.Add(Me.Label_CLASS_T1)
        Me.TabPage3.Controls.Add(Me.CheckBox_CHC_T1)
        Me.TabPage3.Controls.Add(Me.CheckBox_CHB_T1)
        Me.TabPage3.Controls.Add(Me.CheckBox_CHA_T1)
        Me.TabPage3.Controls.Add(Me.CheckBox_CHT_T1)
        Me.TabPage3.Controls.Add(Me.Button_RESET_T1)
        Me.TabPage3.Controls.Add(Me.Button_IMG_T1)
        Me.TabPage3.Controls.Add(Me.Button_OPEN_T1)
        Me.TabPage3.Controls.Add(Me.Button_PLOT_T1)
        Me.TabPage3.Controls.Add(Me.ShapeContainer1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TEST 1"
        '
        'Chart_T1
        '
        ChartArea1.Name = "ChartArea_T1"
        Me.Chart_T1.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Center
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend1.Name = "Legend1"
        Legend1.Position.Auto = False
        Legend1.Position.Height = 3.630862!
        Legend1.Position.Width = 30.30035!
        Legend1.Position.X = 34.84982!
        Legend1.Position.Y = 95.0!
        Legend1.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Wide
        Me.Chart_T1.Legends.Add(Legend1)
        Me.Chart_T1.Location = New System.Drawing.Point(215, 91)
        Me.Chart_T1.Name = "Chart_T1"
        Series1.BorderWidth = 2
        Series1.ChartArea = "ChartArea_T1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Legend = "Legend1"
        Series1.Name = "T1_CHA"
        Series2.BorderWidth = 2
        Series2.ChartArea = "ChartArea_T1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Legend = "Legend1"
        Series2.Name = "T1_CHB"
        Series3.BorderWidth = 2
        Series3.ChartArea = "ChartArea_T1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Legend = "Legend1"
        Series3.Name = "T1_CHC"
        Series4.BorderWidth = 2
        Series4.ChartArea = "ChartArea_T1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.Legend = "Legend1"
        Series4.Name = "T1_CHT"
        Series5.BorderWidth = 2
        Series5.ChartArea = "ChartArea_T1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series5.Color = System.Drawing.Color.Red
        Series5.IsVisibleInLegend = False
        Series5.Legend = "Legend1"
        Series5.Name = "START"
        Series6.BorderWidth = 2
        Series6.ChartArea = "ChartArea_T1"
        Series6.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series6.Color = System.Drawing.Color.Red
        Series6.IsVisibleInLegend = False
        Series6.Legend = "Legend1"
        Series6.Name = "END"
        Me.Chart_T1.Series.Add(Series1)
        Me.Chart_T1.Series.Add(Series2)
        Me.Chart_T1.Series.Add(Series3)
        Me.Chart_T1.Series.Add(Series4)
        Me.Chart_T1.Series.Add(Series5)
        Me.Chart_T1.Series.Add(Series6)
        Me.Chart_T1.Size = New System.Drawing.Size(1133, 662)
        Me.Chart_T1.TabIndex = 224
        Me.Chart_T1.Text = "Chart2"
        '
        'CheckBox_INCREMENTAL_T1
        '
        Me.CheckBox_INCREMENTAL_T1.Checked = True
        Me.CheckBox_INCREMENTAL_T1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_INCREMENTAL_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_INCREMENTAL_T1.Location = New System.Drawing.Point(381, 55)
        Me.CheckBox_INCREMENTAL_T1.Name = "CheckBox_INCREMENTAL_T1"
        Me.CheckBox_INCREMENTAL_T1.Size = New System.Drawing.Size(82, 22)
        Me.CheckBox_INCREMENTAL_T1.TabIndex = 222
        Me.CheckBox_INCREMENTAL_T1.Text = "Incremental"
        Me.CheckBox_INCREMENTAL_T1.UseVisualStyleBackColor = True
        '
        'CheckBox_WAIVER_T1
        '
        Me.CheckBox_WAIVER_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_WAIVER_T1.Location = New System.Drawing.Point(277, 55)
        Me.CheckBox_WAIVER_T1.Name = "CheckBox_WAIVER_T1"
        Me.CheckBox_WAIVER_T1.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox_WAIVER_T1.TabIndex = 221
        Me.CheckBox_WAIVER_T1.Text = "Waiver"
        Me.CheckBox_WAIVER_T1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Location = New System.Drawing.Point(512, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 220
        Me.Label5.Text = "SS:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_STEADY_STATE_T1
        '
        Me.TextBox_STEADY_STATE_T1.Location = New System.Drawing.Point(536, 56)
        Me.TextBox_STEADY_STATE_T1.MaxLength = 6
        Me.TextBox_STEADY_STATE_T1.Name = "TextBox_STEADY_STATE_T1"
        Me.TextBox_STEADY_STATE_T1.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_STEADY_STATE_T1.TabIndex = 219
        Me.TextBox_STEADY_STATE_T1.Text = "0.25"
        '
        'TextBox_INCREMENTS_T1
        '
        Me.TextBox_INCREMENTS_T1.Location = New System.Drawing.Point(465, 56)
        Me.TextBox_INCREMENTS_T1.MaxLength = 6
        Me.TextBox_INCREMENTS_T1.Name = "TextBox_INCREMENTS_T1"
        Me.TextBox_INCREMENTS_T1.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_INCREMENTS_T1.TabIndex = 218
        Me.TextBox_INCREMENTS_T1.Text = "3"
        '
        'TextBox_WAIVER_T1
        '
        Me.TextBox_WAIVER_T1.Location = New System.Drawing.Point(339, 56)
        Me.TextBox_WAIVER_T1.MaxLength = 6
        Me.TextBox_WAIVER_T1.Name = "TextBox_WAIVER_T1"
        Me.TextBox_WAIVER_T1.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_WAIVER_T1.TabIndex = 217
        Me.TextBox_WAIVER_T1.Text = "0.5"
        '
        'TextBox_Ymax_T1
        '
        Me.TextBox_Ymax_T1.Location = New System.Drawing.Point(407, 26)
        Me.TextBox_Ymax_T1.MaxLength = 6
        Me.TextBox_Ymax_T1.Name = "TextBox_Ymax_T1"
        Me.TextBox_Ymax_T1.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymax_T1.TabIndex = 194
        '
        'TextBox_Ymin_T1
        '
        Me.TextBox_Ymin_T1.Location = New System.Drawing.Point(314, 26)
        Me.TextBox_Ymin_T1.MaxLength = 6
        Me.TextBox_Ymin_T1.Name = "TextBox_Ymin_T1"
        Me.TextBox_Ymin_T1.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymin_T1.TabIndex = 192
        '
        'TextBox_Xmax_T1
        '
        Me.TextBox_Xmax_T1.Location = New System.Drawing.Point(407, 4)
        Me.TextBox_Xmax_T1.MaxLength = 6
        Me.TextBox_Xmax_T1.Name = "TextBox_Xmax_T1"
        Me.TextBox_Xmax_T1.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmax_T1.TabIndex = 190
        '
        'TextBox_Xmin_T1
        '
        Me.TextBox_Xmin_T1.Location = New System.Drawing.Point(314, 4)
        Me.TextBox_Xmin_T1.MaxLength = 6
        Me.TextBox_Xmin_T1.Name = "TextBox_Xmin_T1"
        Me.TextBox_Xmin_T1.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmin_T1.TabIndex = 188
        '
        'TextBox_INPUT_T1
        '
        Me.TextBox_INPUT_T1.BackColor = System.Drawing.Color.Navy
        Me.TextBox_INPUT_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_INPUT_T1.Location = New System.Drawing.Point(4, 91)
        Me.TextBox_INPUT_T1.MaxLength = 1000000000
        Me.TextBox_INPUT_T1.Multiline = True
        Me.TextBox_INPUT_T1.Name = "TextBox_INPUT_T1"
        Me.TextBox_INPUT_T1.ReadOnly = True
        Me.TextBox_INPUT_T1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_INPUT_T1.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_INPUT_T1.TabIndex = 160
        Me.TextBox_INPUT_T1.WordWrap = False
        '
        'TextBox_OUTPUT_T1
        '
        Me.TextBox_OUTPUT_T1.BackColor = System.Drawing.Color.Navy
        Me.TextBox_OUTPUT_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_OUTPUT_T1.Location = New System.Drawing.Point(4, 425)
        Me.TextBox_OUTPUT_T1.MaxLength = 1000000000
        Me.TextBox_OUTPUT_T1.Multiline = True
        Me.TextBox_OUTPUT_T1.Name = "TextBox_OUTPUT_T1"
        Me.TextBox_OUTPUT_T1.ReadOnly = True
        Me.TextBox_OUTPUT_T1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_OUTPUT_T1.Size = New System.Drawing.Size(198, 328)
        Me.TextBox_OUTPUT_T1.TabIndex = 162
        Me.TextBox_OUTPUT_T1.WordWrap = False
        '
        'CheckBox_X_Mg_T1
        '
        Me.CheckBox_X_Mg_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_X_Mg_T1.Location = New System.Drawing.Point(474, 3)
        Me.CheckBox_X_Mg_T1.Name = "CheckBox_X_Mg_T1"
        Me.CheckBox_X_Mg_T1.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_X_Mg_T1.TabIndex = 204
        Me.CheckBox_X_Mg_T1.Text = "XMg"
        Me.CheckBox_X_Mg_T1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Location = New System.Drawing.Point(371, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 193
        Me.Label6.Text = "Ymax"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Xmg_T1
        '
        Me.CheckBox_Xmg_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Xmg_T1.Location = New System.Drawing.Point(530, 3)
        Me.CheckBox_Xmg_T1.Name = "CheckBox_Xmg_T1"
        Me.CheckBox_Xmg_T1.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Xmg_T1.TabIndex = 205
        Me.CheckBox_Xmg_T1.Text = "Xmg"
        Me.CheckBox_Xmg_T1.UseVisualStyleBackColor = True
        '
        'Label_TFmax_T1
        '
        Me.Label_TFmax_T1.AutoSize = True
        Me.Label_TFmax_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_TFmax_T1.Location = New System.Drawing.Point(585, 34)
        Me.Label_TFmax_T1.Name = "Label_TFmax_T1"
        Me.Label_TFmax_T1.Size = New System.Drawing.Size(57, 13)
        Me.Label_TFmax_T1.TabIndex = 198
        Me.Label_TFmax_T1.Text = "R5=00000"
        Me.Label_TFmax_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Y_Mg_T1
        '
        Me.CheckBox_Y_Mg_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Y_Mg_T1.Location = New System.Drawing.Point(474, 25)
        Me.CheckBox_Y_Mg_T1.Name = "CheckBox_Y_Mg_T1"
        Me.CheckBox_Y_Mg_T1.Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_Y_Mg_T1.TabIndex = 206
        Me.CheckBox_Y_Mg_T1.Text = "YMg"
        Me.CheckBox_Y_Mg_T1.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Location = New System.Drawing.Point(278, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 13)
        Me.Label8.TabIndex = 191
        Me.Label8.Text = "Ymin"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_Ymg_T1
        '
        Me.CheckBox_Ymg_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_Ymg_T1.Location = New System.Drawing.Point(530, 25)
        Me.CheckBox_Ymg_T1.Name = "CheckBox_Ymg_T1"
        Me.CheckBox_Ymg_T1.Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Ymg_T1.TabIndex = 207
        Me.CheckBox_Ymg_T1.Text = "Ymg"
        Me.CheckBox_Ymg_T1.UseVisualStyleBackColor = True
        '
        'Label_Mgr_T1
        '
        Me.Label_Mgr_T1.AutoSize = True
        Me.Label_Mgr_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T1.Location = New System.Drawing.Point(777, 9)
        Me.Label_Mgr_T1.Name = "Label_Mgr_T1"
        Me.Label_Mgr_T1.Size = New System.Drawing.Size(57, 13)
        Me.Label_Mgr_T1.TabIndex = 197
        Me.Label_Mgr_T1.Text = "R3=00000"
        Me.Label_Mgr_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Isp_T1
        '
        Me.Label_Isp_T1.AutoSize = True
        Me.Label_Isp_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T1.Location = New System.Drawing.Point(680, 34)
        Me.Label_Isp_T1.Name = "Label_Isp_T1"
        Me.Label_Isp_T1.Size = New System.Drawing.Size(57, 13)
        Me.Label_Isp_T1.TabIndex = 199
        Me.Label_Isp_T1.Text = "R6=00000"
        Me.Label_Isp_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Ito_T1
        '
        Me.Label_Ito_T1.AutoSize = True
        Me.Label_Ito_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T1.Location = New System.Drawing.Point(680, 59)
        Me.Label_Ito_T1.Name = "Label_Ito_T1"
        Me.Label_Ito_T1.Size = New System.Drawing.Size(63, 13)
        Me.Label_Ito_T1.TabIndex = 202
        Me.Label_Ito_T1.Text = "R10=00000"
        Me.Label_Ito_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_M_LEVEL_T1
        '
        Me.Label_M_LEVEL_T1.AutoSize = True
        Me.Label_M_LEVEL_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_M_LEVEL_T1.Location = New System.Drawing.Point(777, 59)
        Me.Label_M_LEVEL_T1.Name = "Label_M_LEVEL_T1"
        Me.Label_M_LEVEL_T1.Size = New System.Drawing.Size(63, 13)
        Me.Label_M_LEVEL_T1.TabIndex = 203
        Me.Label_M_LEVEL_T1.Text = "R11=00000"
        Me.Label_M_LEVEL_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Tburn_T1
        '
        Me.Label_Tburn_T1.AutoSize = True
        Me.Label_Tburn_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T1.Location = New System.Drawing.Point(680, 9)
        Me.Label_Tburn_T1.Name = "Label_Tburn_T1"
        Me.Label_Tburn_T1.Size = New System.Drawing.Size(57, 13)
        Me.Label_Tburn_T1.TabIndex = 196
        Me.Label_Tburn_T1.Text = "R2=00000"
        Me.Label_Tburn_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Favg_T1
        '
        Me.Label_Favg_T1.AutoSize = True
        Me.Label_Favg_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T1.Location = New System.Drawing.Point(585, 59)
        Me.Label_Favg_T1.Name = "Label_Favg_T1"
        Me.Label_Favg_T1.Size = New System.Drawing.Size(57, 13)
        Me.Label_Favg_T1.TabIndex = 201
        Me.Label_Favg_T1.Text = "R9=00000"
        Me.Label_Favg_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label15.Location = New System.Drawing.Point(278, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 13)
        Me.Label15.TabIndex = 187
        Me.Label15.Text = "Xmin"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label16.Location = New System.Drawing.Point(371, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(33, 13)
        Me.Label16.TabIndex = 189
        Me.Label16.Text = "Xmax"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Fmax_T1
        '
        Me.Label_Fmax_T1.AutoSize = True
        Me.Label_Fmax_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T1.Location = New System.Drawing.Point(585, 9)
        Me.Label_Fmax_T1.Name = "Label_Fmax_T1"
        Me.Label_Fmax_T1.Size = New System.Drawing.Size(57, 13)
        Me.Label_Fmax_T1.TabIndex = 195
        Me.Label_Fmax_T1.Text = "R1=00000"
        Me.Label_Fmax_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_CLASS_T1
        '
        Me.Label_CLASS_T1.AutoSize = True
        Me.Label_CLASS_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_CLASS_T1.Location = New System.Drawing.Point(777, 34)
        Me.Label_CLASS_T1.Name = "Label_CLASS_T1"
        Me.Label_CLASS_T1.Size = New System.Drawing.Size(57, 13)
        Me.Label_CLASS_T1.TabIndex = 200
        Me.Label_CLASS_T1.Text = "R7=00000"
        Me.Label_CLASS_T1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC_T1
        '
        Me.CheckBox_CHC_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHC_T1.Location = New System.Drawing.Point(215, 42)
        Me.CheckBox_CHC_T1.Name = "CheckBox_CHC_T1"
        Me.CheckBox_CHC_T1.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHC_T1.TabIndex = 167
        Me.CheckBox_CHC_T1.Text = "CH C"
        Me.CheckBox_CHC_T1.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB_T1
        '
        Me.CheckBox_CHB_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHB_T1.Location = New System.Drawing.Point(215, 23)
        Me.CheckBox_CHB_T1.Name = "CheckBox_CHB_T1"
        Me.CheckBox_CHB_T1.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHB_T1.TabIndex = 166
        Me.CheckBox_CHB_T1.Text = "CH B"
        Me.CheckBox_CHB_T1.UseVisualStyleBackColor = True
        '
        'CheckBox_CHA_T1
        '
        Me.CheckBox_CHA_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHA_T1.Location = New System.Drawing.Point(215, 4)
        Me.CheckBox_CHA_T1.Name = "CheckBox_CHA_T1"
        Me.CheckBox_CHA_T1.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHA_T1.TabIndex = 165
        Me.CheckBox_CHA_T1.Text = "CH A"
        Me.CheckBox_CHA_T1.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT_T1
        '
        Me.CheckBox_CHT_T1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_CHT_T1.Location = New System.Drawing.Point(215, 61)
        Me.CheckBox_CHT_T1.Name = "CheckBox_CHT_T1"
        Me.CheckBox_CHT_T1.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHT_T1.TabIndex = 168
        Me.CheckBox_CHT_T1.Text = "CH T"
        Me.CheckBox_CHT_T1.UseVisualStyleBackColor = True
        '
        'Button_RESET_T1
        '
        Me.Button_RESET_T1.BackColor = System.Drawing.Color.White
        Me.Button_RESET_T1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_RESET_T1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_RESET_T1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_RESET_T1.Location = New System.Drawing.Point(15, 49)
        Me.Button_RESET_T1.Name = "Button_RESET_T1"
        Me.Button_RESET_T1.Size = New System.Drawing.Size(53, 22)
        Me.Button_RESET_T1.TabIndex = 163
        Me.Button_RESET_T1.Text = "RESET"
        Me.Button_RESET_T1.UseVisualStyleBackColor = False
        '
        'Button_IMG_T1
        '
        Me.Button_IMG_T1.BackColor = System.Drawing.Color.White
        Me.Button_IMG_T1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_IMG_T1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_IMG_T1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_IMG_T1.Location = New System.Drawing.Point(133, 49)
        Me.Button_IMG_T1.Name = "Button_IMG_T1"
        Me.Button_IMG_T1.Size = New System.Drawing.Size(53, 22)
        Me.Button_IMG_T1.TabIndex = 164
        Me.Button_IMG_T1.Text = "IMG"
        Me.Button_IMG_T1.UseVisualStyleBackColor = False
        '
        'Button_OPEN_T1
        '
        Me.Button_OPEN_T1.BackColor = System.Drawing.Color.White
        Me.Button_OPEN_T1.Location = New System.Drawing.Point(12, 15)
        Me.Button_OPEN_T1.Name = "Button_OPEN_T1"
        Me.Button_OPEN_T1.Size = New System.Drawing.Size(85, 21)
        Me.Button_OPEN_T1.TabIndex = 7
        Me.Button_OPEN_T1.Text = "OPEN"
        Me.Button_OPEN_T1.UseVisualStyleBackColor = False
        '
        'Button_PLOT_T1
        '
        Me.Button_PLOT_T1.BackColor = System.Drawing.Color.White
        Me.Button_PLOT_T1.Location = New System.Drawing.Point(103, 15)
        Me.Button_PLOT_T1.Name = "Button_PLOT_T1"
        Me.Button_PLOT_T1.Size = New System.Drawing.Size(85, 21)
        Me.Button_PLOT_T1.TabIndex = 8
        Me.Button_PLOT_T1.Text = "PLOT"
        Me.Button_PLOT_T1.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer1.TabIndex = 223
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 265
        Me.LineShape6.X2 = 577
        Me.LineShape6.Y1 = 46
        Me.LineShape6.Y2 = 46
        '
        'LineShape5
        '
        Me.LineShape5.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 850
        Me.LineShape5.X2 = 850
        Me.LineShape5.Y1 = -3
        Me.LineShape5.Y2 = 79
        '
        'LineShape4
        '
        Me.LineShape4.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 577
        Me.LineShape4.X2 = 577
        Me.LineShape4.Y1 = -3
        Me.LineShape4.Y2 = 79
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 265
        Me.LineShape3.X2 = 265
        Me.LineShape3.Y1 = -3
        Me.LineShape3.Y2 = 79
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 204
        Me.LineShape2.X2 = 204
        Me.LineShape2.Y1 = -6
        Me.LineShape2.Y2 = 759
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = -5
        Me.LineShape1.X2 = 1351
        Me.LineShape1.Y1 = 80
        Me.LineShape1.Y2 = 80
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Navy
        Me.TabPage2.Controls.Add(Me.Button_IMG_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Chart_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Mgr_T2_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Isp_T2_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Ito_T2_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Tburn_T2_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Favg_T2_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Fmax_T2_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label130)
        Me.TabPage2.Controls.Add(Me.Label_Mgr_T8_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Isp_T8_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Ito_T8_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Favg_T8_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Fmax_T8_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label150)
        Me.TabPage2.Controls.Add(Me.Label_Mgr_T7_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Isp_T7_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Ito_T7_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Tburn_T7_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Favg_T7_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Fmax_T7_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label157)
        Me.TabPage2.Controls.Add(Me.Label_Fmax_T5_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Mgr_T5_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Isp_T5_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Ito_T5_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Tburn_T5_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Favg_T5_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label164)
        Me.TabPage2.Controls.Add(Me.Label_Mgr_T6_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Isp_T6_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Ito_T6_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Tburn_T8_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Tburn_T6_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Favg_T6_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Fmax_T6_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label172)
        Me.TabPage2.Controls.Add(Me.Label_Mgr_T4_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Isp_T4_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Ito_T4_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Favg_T4_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Fmax_T4_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label136)
        Me.TabPage2.Controls.Add(Me.Label_Mgr_T3_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Isp_T3_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Tburn_T4_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Ito_T3_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Tburn_T3_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Favg_T3_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Fmax_T3_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label144)
        Me.TabPage2.Controls.Add(Me.Label_Mgr_T1_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Isp_T1_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Ito_T1_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Tburn_T1_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Favg_T1_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label_Fmax_T1_SUMMARY)
        Me.TabPage2.Controls.Add(Me.Label117)
        Me.TabPage2.Controls.Add(Me.CheckBox_T6_SUMMARY)
        Me.TabPage2.Controls.Add(Me.CheckBox_T4_SUMMARY)
        Me.TabPage2.Controls.Add(Me.CheckBox_T2_SUMMARY)
        Me.TabPage2.Controls.Add(Me.CheckBox_T8_SUMMARY)
        Me.TabPage2.Controls.Add(Me.CheckBox_T5_SUMMARY)
        Me.TabPage2.Controls.Add(Me.CheckBox_T3_SUMMARY)
        Me.TabPage2.Controls.Add(Me.CheckBox_T1_SUMMARY)
        Me.TabPage2.Controls.Add(Me.CheckBox_T7_SUMMARY)
        Me.TabPage2.Controls.Add(Me.ShapeContainer10)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "SUMMARY"
        '
        'Button_IMG_SUMMARY
        '
        Me.Button_IMG_SUMMARY.BackColor = System.Drawing.Color.White
        Me.Button_IMG_SUMMARY.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_IMG_SUMMARY.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_IMG_SUMMARY.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_IMG_SUMMARY.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_IMG_SUMMARY.Location = New System.Drawing.Point(9, 104)
        Me.Button_IMG_SUMMARY.Name = "Button_IMG_SUMMARY"
        Me.Button_IMG_SUMMARY.Size = New System.Drawing.Size(53, 22)
        Me.Button_IMG_SUMMARY.TabIndex = 241
        Me.Button_IMG_SUMMARY.Text = "IMG"
        Me.Button_IMG_SUMMARY.UseVisualStyleBackColor = False
        '
        'Chart_SUMMARY
        '
        ChartArea2.Name = "SUMMARY"
        Me.Chart_SUMMARY.ChartAreas.Add(ChartArea2)
        Legend2.Alignment = System.Drawing.StringAlignment.Center
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend2.Name = "Legend1"
        Legend2.Position.Auto = False
        Legend2.Position.Height = 3.72093!
        Legend2.Position.Width = 70.26217!
        Legend2.Position.X = 14.86892!
        Legend2.Position.Y = 95.0!
        Me.Chart_SUMMARY.Legends.Add(Legend2)
        Me.Chart_SUMMARY.Location = New System.Drawing.Point(8, 103)
        Me.Chart_SUMMARY.Name = "Chart_SUMMARY"
        Me.Chart_SUMMARY.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Series7.ChartArea = "SUMMARY"
        Series7.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series7.Legend = "Legend1"
        Series7.Name = "T1_SUMMARY"
        Series8.ChartArea = "SUMMARY"
        Series8.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series8.Legend = "Legend1"
        Series8.Name = "T2_SUMMARY"
        Series9.ChartArea = "SUMMARY"
        Series9.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series9.Legend = "Legend1"
        Series9.Name = "T3_SUMMARY"
        Series10.ChartArea = "SUMMARY"
        Series10.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series10.Legend = "Legend1"
        Series10.Name = "T4_SUMMARY"
        Series11.ChartArea = "SUMMARY"
        Series11.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series11.Legend = "Legend1"
        Series11.Name = "T5_SUMMARY"
        Series12.ChartArea = "SUMMARY"
        Series12.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series12.Legend = "Legend1"
        Series12.Name = "T6_SUMMARY"
        Series13.ChartArea = "SUMMARY"
        Series13.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series13.Legend = "Legend1"
        Series13.Name = "T7_SUMMARY"
        Series14.ChartArea = "SUMMARY"
        Series14.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series14.Legend = "Legend1"
        Series14.Name = "T8_SUMMARY"
        Me.Chart_SUMMARY.Series.Add(Series7)
        Me.Chart_SUMMARY.Series.Add(Series8)
        Me.Chart_SUMMARY.Series.Add(Series9)
        Me.Chart_SUMMARY.Series.Add(Series10)
        Me.Chart_SUMMARY.Series.Add(Series11)
        Me.Chart_SUMMARY.Series.Add(Series12)
        Me.Chart_SUMMARY.Series.Add(Series13)
        Me.Chart_SUMMARY.Series.Add(Series14)
        Me.Chart_SUMMARY.Size = New System.Drawing.Size(1336, 646)
        Me.Chart_SUMMARY.TabIndex = 240
        Me.Chart_SUMMARY.Text = "Chart10"
        '
        'Label_Mgr_T2_SUMMARY
        '
        Me.Label_Mgr_T2_SUMMARY.AutoSize = True
        Me.Label_Mgr_T2_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T2_SUMMARY.Location = New System.Drawing.Point(621, 35)
        Me.Label_Mgr_T2_SUMMARY.Name = "Label_Mgr_T2_SUMMARY"
        Me.Label_Mgr_T2_SUMMARY.Size = New System.Drawing.Size(28, 13)
        Me.Label_Mgr_T2_SUMMARY.TabIndex = 239
        Me.Label_Mgr_T2_SUMMARY.Text = "Mgr:"
        '
        'Label_Isp_T2_SUMMARY
        '
        Me.Label_Isp_T2_SUMMARY.AutoSize = True
        Me.Label_Isp_T2_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T2_SUMMARY.Location = New System.Drawing.Point(520, 35)
        Me.Label_Isp_T2_SUMMARY.Name = "Label_Isp_T2_SUMMARY"
        Me.Label_Isp_T2_SUMMARY.Size = New System.Drawing.Size(24, 13)
        Me.Label_Isp_T2_SUMMARY.TabIndex = 238
        Me.Label_Isp_T2_SUMMARY.Text = "Isp:"
        '
        'Label_Ito_T2_SUMMARY
        '
        Me.Label_Ito_T2_SUMMARY.AutoSize = True
        Me.Label_Ito_T2_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T2_SUMMARY.Location = New System.Drawing.Point(519, 16)
        Me.Label_Ito_T2_SUMMARY.Name = "Label_Ito_T2_SUMMARY"
        Me.Label_Ito_T2_SUMMARY.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ito_T2_SUMMARY.TabIndex = 237
        Me.Label_Ito_T2_SUMMARY.Text = "Ito:"
        '
        'Label_Tburn_T2_SUMMARY
        '
        Me.Label_Tburn_T2_SUMMARY.AutoSize = True
        Me.Label_Tburn_T2_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T2_SUMMARY.Location = New System.Drawing.Point(621, 16)
        Me.Label_Tburn_T2_SUMMARY.Name = "Label_Tburn_T2_SUMMARY"
        Me.Label_Tburn_T2_SUMMARY.Size = New System.Drawing.Size(38, 13)
        Me.Label_Tburn_T2_SUMMARY.TabIndex = 236
        Me.Label_Tburn_T2_SUMMARY.Text = "Tburn:"
        '
        'Label_Favg_T2_SUMMARY
        '
        Me.Label_Favg_T2_SUMMARY.AutoSize = True
        Me.Label_Favg_T2_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T2_SUMMARY.Location = New System.Drawing.Point(406, 35)
        Me.Label_Favg_T2_SUMMARY.Name = "Label_Favg_T2_SUMMARY"
        Me.Label_Favg_T2_SUMMARY.Size = New System.Drawing.Size(34, 13)
        Me.Label_Favg_T2_SUMMARY.TabIndex = 235
        Me.Label_Favg_T2_SUMMARY.Text = "Favg:"
        '
        'Label_Fmax_T2_SUMMARY
        '
        Me.Label_Fmax_T2_SUMMARY.AutoSize = True
        Me.Label_Fmax_T2_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T2_SUMMARY.Location = New System.Drawing.Point(406, 16)
        Me.Label_Fmax_T2_SUMMARY.Name = "Label_Fmax_T2_SUMMARY"
        Me.Label_Fmax_T2_SUMMARY.Size = New System.Drawing.Size(35, 13)
        Me.Label_Fmax_T2_SUMMARY.TabIndex = 234
        Me.Label_Fmax_T2_SUMMARY.Text = "Fmax:"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label130.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label130.Location = New System.Drawing.Point(512, 0)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(41, 13)
        Me.Label130.TabIndex = 233
        Me.Label130.Text = "TEST2"
        '
        'Label_Mgr_T8_SUMMARY
        '
        Me.Label_Mgr_T8_SUMMARY.AutoSize = True
        Me.Label_Mgr_T8_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T8_SUMMARY.Location = New System.Drawing.Point(1252, 85)
        Me.Label_Mgr_T8_SUMMARY.Name = "Label_Mgr_T8_SUMMARY"
        Me.Label_Mgr_T8_SUMMARY.Size = New System.Drawing.Size(28, 13)
        Me.Label_Mgr_T8_SUMMARY.TabIndex = 232
        Me.Label_Mgr_T8_SUMMARY.Text = "Mgr:"
        '
        'Label_Isp_T8_SUMMARY
        '
        Me.Label_Isp_T8_SUMMARY.AutoSize = True
        Me.Label_Isp_T8_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T8_SUMMARY.Location = New System.Drawing.Point(1151, 85)
        Me.Label_Isp_T8_SUMMARY.Name = "Label_Isp_T8_SUMMARY"
        Me.Label_Isp_T8_SUMMARY.Size = New System.Drawing.Size(24, 13)
        Me.Label_Isp_T8_SUMMARY.TabIndex = 231
        Me.Label_Isp_T8_SUMMARY.Text = "Isp:"
        '
        'Label_Ito_T8_SUMMARY
        '
        Me.Label_Ito_T8_SUMMARY.AutoSize = True
        Me.Label_Ito_T8_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T8_SUMMARY.Location = New System.Drawing.Point(1150, 66)
        Me.Label_Ito_T8_SUMMARY.Name = "Label_Ito_T8_SUMMARY"
        Me.Label_Ito_T8_SUMMARY.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ito_T8_SUMMARY.TabIndex = 230
        Me.Label_Ito_T8_SUMMARY.Text = "Ito:"
        '
        'Label_Favg_T8_SUMMARY
        '
        Me.Label_Favg_T8_SUMMARY.AutoSize = True
        Me.Label_Favg_T8_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T8_SUMMARY.Location = New System.Drawing.Point(1037, 85)
        Me.Label_Favg_T8_SUMMARY.Name = "Label_Favg_T8_SUMMARY"
        Me.Label_Favg_T8_SUMMARY.Size = New System.Drawing.Size(34, 13)
        Me.Label_Favg_T8_SUMMARY.TabIndex = 228
        Me.Label_Favg_T8_SUMMARY.Text = "Favg:"
    End Sub

#End Region

End Class
