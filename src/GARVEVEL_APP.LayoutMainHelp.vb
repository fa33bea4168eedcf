Partial Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim series73 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series74 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series75 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series76 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series77 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series78 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series79 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series80 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series81 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series82 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series83 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim series84 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GARVEVEL_APP))
        Dim resources_Location As System.Drawing.Point
        Dim resources_Size As System.Drawing.Size
        Dim resources_Margin As System.Windows.Forms.Padding
        Dim resources_shapes() As Global.Microsoft.VisualBasic.PowerPacks.Shape
        legend1.Alignment = System.Drawing.StringAlignment.Center
        legend1.BackColor = System.Drawing.Color.Transparent
        legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        legend1.Name = "Legend1"
        legend1.Position.Auto = False
        legend1.Position.Height = 3.0!
        legend1.Position.Width = 52.79146!
        legend1.Position.X = 23.60427!
        legend1.Position.Y = 96.0!
        Chart1.Legends.Add(legend1)
        resources_Location = New System.Drawing.Point(211, 108)
        Chart1.Location = resources_Location
        Chart1.Name = "Chart1"
        series73.BorderWidth = 2
        series73.ChartArea = "CHA"
        series73.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        series73.Legend = "Legend1"
        series73.Name = "THRUST"
        series74.BorderWidth = 2
        series74.ChartArea = "CHB"
        series74.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        series74.IsVisibleInLegend = False
        series74.Legend = "Legend1"
        series74.Name = "CHB"
        series75.ChartArea = "CHA"
        series75.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        series75.IsValueShownAsLabel = True
        series75.Legend = "Legend1"
        series75.Name = "PRESSURE"
        series75.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        series76.BorderWidth = 2
        series76.ChartArea = "CHT"
        series76.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        series76.IsVisibleInLegend = False
        series76.Legend = "Legend1"
        series76.Name = "CHT"
        series77.BorderWidth = 2
        series77.ChartArea = "CHA"
        series77.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series77.Color = System.Drawing.Color.Red
        series77.IsVisibleInLegend = False
        series77.Legend = "Legend1"
        series77.Name = "START_CHA"
        series78.BorderWidth = 2
        series78.ChartArea = "CHA"
        series78.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series78.Color = System.Drawing.Color.Red
        series78.IsVisibleInLegend = False
        series78.Legend = "Legend1"
        series78.Name = "END_CHA"
        series79.BorderWidth = 2
        series79.ChartArea = "CHB"
        series79.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series79.Color = System.Drawing.Color.Red
        series79.IsVisibleInLegend = False
        series79.Legend = "Legend1"
        series79.Name = "START_CHB"
        series80.BorderWidth = 2
        series80.ChartArea = "CHB"
        series80.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series80.Color = System.Drawing.Color.Red
        series80.IsVisibleInLegend = False
        series80.Legend = "Legend1"
        series80.Name = "END_CHB"
        series81.BorderWidth = 2
        series81.ChartArea = "CHC"
        series81.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series81.Color = System.Drawing.Color.Red
        series81.IsVisibleInLegend = False
        series81.Legend = "Legend1"
        series81.Name = "START_CHC"
        series82.BorderWidth = 2
        series82.ChartArea = "CHC"
        series82.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series82.Color = System.Drawing.Color.Red
        series82.IsVisibleInLegend = False
        series82.Legend = "Legend1"
        series82.Name = "END_CHC"
        series83.BorderWidth = 2
        series83.ChartArea = "CHT"
        series83.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series83.Color = System.Drawing.Color.Red
        series83.IsVisibleInLegend = False
        series83.Legend = "Legend1"
        series83.Name = "START_CHT"
        series84.BorderWidth = 2
        series84.ChartArea = "CHT"
        series84.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        series84.Color = System.Drawing.Color.Red
        series84.IsVisibleInLegend = False
        series84.Legend = "Legend1"
        series84.Name = "END_CHT"
        Chart1.Series.Add(series73)
        Chart1.Series.Add(series74)
        Chart1.Series.Add(series75)
        Chart1.Series.Add(series76)
        Chart1.Series.Add(series77)
        Chart1.Series.Add(series78)
        Chart1.Series.Add(series79)
        Chart1.Series.Add(series80)
        Chart1.Series.Add(series81)
        Chart1.Series.Add(series82)
        Chart1.Series.Add(series83)
        Chart1.Series.Add(series84)
        resources_Size = New System.Drawing.Size(1135, 643)
        Chart1.Size = resources_Size
        Chart1.TabIndex = 48
        Chart1.Text = "Chart1"
        '
        'CheckBox_X_MagorGrid
        '
        Me.CheckBox_X_MagorGrid.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(650, 0)
        Me.CheckBox_X_MagorGrid.Location = resources_Location
        Me.CheckBox_X_MagorGrid.Name = "CheckBox_X_MagorGrid"
        resources_Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_X_MagorGrid.Size = resources_Size
        Me.CheckBox_X_MagorGrid.TabIndex = 147
        Me.CheckBox_X_MagorGrid.Text = "XMg"
        Me.CheckBox_X_MagorGrid.UseVisualStyleBackColor = True
        '
        'Label_Ymax
        '
        Me.Label_Ymax.AutoSize = True
        Me.Label_Ymax.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(547, 27)
        Me.Label_Ymax.Location = resources_Location
        Me.Label_Ymax.Name = "Label_Ymax"
        resources_Size = New System.Drawing.Size(33, 13)
        Me.Label_Ymax.Size = resources_Size
        Me.Label_Ymax.TabIndex = 55
        Me.Label_Ymax.Text = "Ymax"
        Me.Label_Ymax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_X_MinorGrid
        '
        Me.CheckBox_X_MinorGrid.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(706, 0)
        Me.CheckBox_X_MinorGrid.Location = resources_Location
        Me.CheckBox_X_MinorGrid.Name = "CheckBox_X_MinorGrid"
        resources_Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_X_MinorGrid.Size = resources_Size
        Me.CheckBox_X_MinorGrid.TabIndex = 148
        Me.CheckBox_X_MinorGrid.Text = "Xmg"
        Me.CheckBox_X_MinorGrid.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(1226, 2)
        Me.Label2.Location = resources_Location
        Me.Label2.Name = "Label2"
        resources_Size = New System.Drawing.Size(78, 13)
        Me.Label2.Size = resources_Size
        Me.Label2.TabIndex = 173
        Me.Label2.Text = "CALIBRATION"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(230, 4)
        Me.Label1.Location = resources_Location
        Me.Label1.Name = "Label1"
        resources_Size = New System.Drawing.Size(59, 13)
        Me.Label1.Size = resources_Size
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "HID PORT"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox_CHC
        '
        Me.CheckBox_CHC.Enabled = False
        Me.CheckBox_CHC.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(383, 35)
        Me.CheckBox_CHC.Location = resources_Location
        Me.CheckBox_CHC.Name = "CheckBox_CHC"
        resources_Size = New System.Drawing.Size(61, 22)
        Me.CheckBox_CHC.Size = resources_Size
        Me.CheckBox_CHC.TabIndex = 102
        Me.CheckBox_CHC.Text = "CH C"
        Me.CheckBox_CHC.UseVisualStyleBackColor = True
        '
        'CheckBox_CHB
        '
        Me.CheckBox_CHB.Enabled = False
        Me.CheckBox_CHB.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(383, 18)
        Me.CheckBox_CHB.Location = resources_Location
        Me.CheckBox_CHB.Name = "CheckBox_CHB"
        resources_Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_CHB.Size = resources_Size
        Me.CheckBox_CHB.TabIndex = 100
        Me.CheckBox_CHB.Text = "CH B"
        Me.CheckBox_CHB.UseVisualStyleBackColor = True
        '
        'Label_R5
        '
        Me.Label_R5.AutoSize = True
        Me.Label_R5.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(761, 31)
        Me.Label_R5.Location = resources_Location
        Me.Label_R5.Name = "Label_R5"
        resources_Size = New System.Drawing.Size(57, 13)
        Me.Label_R5.Size = resources_Size
        Me.Label_R5.TabIndex = 125
        Me.Label_R5.Text = "R5=00000"
        Me.Label_R5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Status
        '
        Me.Label_Status.BackColor = System.Drawing.Color.Navy
        Me.Label_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(2, 198)
        Me.Label_Status.Location = resources_Location
        Me.Label_Status.Name = "Label_Status"
        resources_Size = New System.Drawing.Size(198, 13)
        Me.Label_Status.Size = resources_Size
        Me.Label_Status.TabIndex = 1
        Me.Label_Status.Text = "STATUS"
        Me.Label_Status.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckBox_Y_MagorGrid
        '
        Me.CheckBox_Y_MagorGrid.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(650, 22)
        Me.CheckBox_Y_MagorGrid.Location = resources_Location
        Me.CheckBox_Y_MagorGrid.Name = "CheckBox_Y_MagorGrid"
        resources_Size = New System.Drawing.Size(50, 22)
        Me.CheckBox_Y_MagorGrid.Size = resources_Size
        Me.CheckBox_Y_MagorGrid.TabIndex = 149
        Me.CheckBox_Y_MagorGrid.Text = "YMg"
        Me.CheckBox_Y_MagorGrid.UseVisualStyleBackColor = True
        '
        'Label_Ymin
        '
        Me.Label_Ymin.AutoSize = True
        Me.Label_Ymin.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(454, 27)
        Me.Label_Ymin.Location = resources_Location
        Me.Label_Ymin.Name = "Label_Ymin"
        resources_Size = New System.Drawing.Size(30, 13)
        Me.Label_Ymin.Size = resources_Size
        Me.Label_Ymin.TabIndex = 53
        Me.Label_Ymin.Text = "Ymin"
        Me.Label_Ymin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Reset
        '
        Me.Button_Reset.BackColor = System.Drawing.Color.White
        Me.Button_Reset.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_Reset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_Reset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        resources_Location = New System.Drawing.Point(316, 12)
        Me.Button_Reset.Location = resources_Location
        Me.Button_Reset.Name = "Button_Reset"
        resources_Size = New System.Drawing.Size(53, 22)
        Me.Button_Reset.Size = resources_Size
        Me.Button_Reset.TabIndex = 91
        Me.Button_Reset.Text = "RESET"
        Me.Button_Reset.UseVisualStyleBackColor = False
        '
        'CheckBox_Y_MinorGrid
        '
        Me.CheckBox_Y_MinorGrid.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(706, 22)
        Me.CheckBox_Y_MinorGrid.Location = resources_Location
        Me.CheckBox_Y_MinorGrid.Name = "CheckBox_Y_MinorGrid"
        resources_Size = New System.Drawing.Size(49, 22)
        Me.CheckBox_Y_MinorGrid.Size = resources_Size
        Me.CheckBox_Y_MinorGrid.TabIndex = 150
        Me.CheckBox_Y_MinorGrid.Text = "Ymg"
        Me.CheckBox_Y_MinorGrid.UseVisualStyleBackColor = True
        '
        'Button_Clear_Input_output
        '
        Me.Button_Clear_Input_output.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button_Clear_Input_output.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        resources_Location = New System.Drawing.Point(39, 216)
        Me.Button_Clear_Input_output.Location = resources_Location
        Me.Button_Clear_Input_output.Name = "Button_Clear_Input_output"
        resources_Size = New System.Drawing.Size(118, 20)
        Me.Button_Clear_Input_output.Size = resources_Size
        Me.Button_Clear_Input_output.TabIndex = 47
        Me.Button_Clear_Input_output.Text = "CLEAR"
        Me.Button_Clear_Input_output.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button_Clear_Input_output.UseVisualStyleBackColor = False
        '
        'Button_Save
        '
        Me.Button_Save.BackColor = System.Drawing.Color.White
        resources_Location = New System.Drawing.Point(12, 12)
        Me.Button_Save.Location = resources_Location
        Me.Button_Save.Name = "Button_Save"
        resources_Size = New System.Drawing.Size(85, 21)
        Me.Button_Save.Size = resources_Size
        Me.Button_Save.TabIndex = 5
        Me.Button_Save.Text = "SAVE"
        Me.Button_Save.UseVisualStyleBackColor = False
        '
        'CheckBox_CHA
        '
        Me.CheckBox_CHA.Checked = True
        Me.CheckBox_CHA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CHA.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(383, 1)
        Me.CheckBox_CHA.Location = resources_Location
        Me.CheckBox_CHA.Name = "CheckBox_CHA"
        resources_Size = New System.Drawing.Size(61, 22)
        Me.CheckBox_CHA.Size = resources_Size
        Me.CheckBox_CHA.TabIndex = 98
        Me.CheckBox_CHA.Text = "CH A"
        Me.CheckBox_CHA.UseVisualStyleBackColor = True
        '
        'CheckBox_CHT
        '
        Me.CheckBox_CHT.Enabled = False
        Me.CheckBox_CHT.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(383, 52)
        Me.CheckBox_CHT.Location = resources_Location
        Me.CheckBox_CHT.Name = "CheckBox_CHT"
        resources_Size = New System.Drawing.Size(61, 22)
        Me.CheckBox_CHT.Size = resources_Size
        Me.CheckBox_CHT.TabIndex = 161
        Me.CheckBox_CHT.Text = "CH T"
        Me.CheckBox_CHT.UseVisualStyleBackColor = True
        '
        'Label_R3
        '
        Me.Label_R3.AutoSize = True
        Me.Label_R3.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(953, 6)
        Me.Label_R3.Location = resources_Location
        Me.Label_R3.Name = "Label_R3"
        resources_Size = New System.Drawing.Size(57, 13)
        Me.Label_R3.Size = resources_Size
        Me.Label_R3.TabIndex = 121
        Me.Label_R3.Text = "R3=00000"
        Me.Label_R3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_R6
        '
        Me.Label_R6.AutoSize = True
        Me.Label_R6.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(856, 31)
        Me.Label_R6.Location = resources_Location
        Me.Label_R6.Name = "Label_R6"
        resources_Size = New System.Drawing.Size(57, 13)
        Me.Label_R6.Size = resources_Size
        Me.Label_R6.TabIndex = 126
        Me.Label_R6.Text = "R6=00000"
        Me.Label_R6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_R10
        '
        Me.Label_R10.AutoSize = True
        Me.Label_R10.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(856, 56)
        Me.Label_R10.Location = resources_Location
        Me.Label_R10.Name = "Label_R10"
        resources_Size = New System.Drawing.Size(63, 13)
        Me.Label_R10.Size = resources_Size
        Me.Label_R10.TabIndex = 139
        Me.Label_R10.Text = "R10=00000"
        Me.Label_R10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Open
        '
        Me.Button_Open.BackColor = System.Drawing.Color.White
        resources_Location = New System.Drawing.Point(103, 12)
        Me.Button_Open.Location = resources_Location
        Me.Button_Open.Name = "Button_Open"
        resources_Size = New System.Drawing.Size(85, 21)
        Me.Button_Open.Size = resources_Size
        Me.Button_Open.TabIndex = 6
        Me.Button_Open.Text = "OPEN"
        Me.Button_Open.UseVisualStyleBackColor = False
        '
        'Label_R11
        '
        Me.Label_R11.AutoSize = True
        Me.Label_R11.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(953, 56)
        Me.Label_R11.Location = resources_Location
        Me.Label_R11.Name = "Label_R11"
        resources_Size = New System.Drawing.Size(63, 13)
        Me.Label_R11.Size = resources_Size
        Me.Label_R11.TabIndex = 140
        Me.Label_R11.Text = "R11=00000"
        Me.Label_R11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Image
        '
        Me.Button_Image.BackColor = System.Drawing.Color.White
        Me.Button_Image.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_Image.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_Image.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        resources_Location = New System.Drawing.Point(316, 41)
        Me.Button_Image.Location = resources_Location
        Me.Button_Image.Name = "Button_Image"
        resources_Size = New System.Drawing.Size(53, 22)
        Me.Button_Image.Size = resources_Size
        Me.Button_Image.TabIndex = 153
        Me.Button_Image.Text = "IMG"
        Me.Button_Image.UseVisualStyleBackColor = False
        '
        'Label_R2
        '
        Me.Label_R2.AutoSize = True
        Me.Label_R2.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(856, 6)
        Me.Label_R2.Location = resources_Location
        Me.Label_R2.Name = "Label_R2"
        resources_Size = New System.Drawing.Size(57, 13)
        Me.Label_R2.Size = resources_Size
        Me.Label_R2.TabIndex = 120
        Me.Label_R2.Text = "R2=00000"
        Me.Label_R2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_R9
        '
        Me.Label_R9.AutoSize = True
        Me.Label_R9.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(761, 56)
        Me.Label_R9.Location = resources_Location
        Me.Label_R9.Name = "Label_R9"
        resources_Size = New System.Drawing.Size(57, 13)
        Me.Label_R9.Size = resources_Size
        Me.Label_R9.TabIndex = 138
        Me.Label_R9.Text = "R9=00000"
        Me.Label_R9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Xmin
        '
        Me.Label_Xmin.AutoSize = True
        Me.Label_Xmin.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(454, 5)
        Me.Label_Xmin.Location = resources_Location
        Me.Label_Xmin.Name = "Label_Xmin"
        resources_Size = New System.Drawing.Size(30, 13)
        Me.Label_Xmin.Size = resources_Size
        Me.Label_Xmin.TabIndex = 49
        Me.Label_Xmin.Text = "Xmin"
        Me.Label_Xmin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton_DL_Data
        '
        Me.RadioButton_DL_Data.AutoSize = True
        Me.RadioButton_DL_Data.BackColor = System.Drawing.Color.Navy
        Me.RadioButton_DL_Data.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(12, 101)
        Me.RadioButton_DL_Data.Location = resources_Location
        Me.RadioButton_DL_Data.Name = "RadioButton_DL_Data"
        resources_Size = New System.Drawing.Size(71, 17)
        Me.RadioButton_DL_Data.Size = resources_Size
        Me.RadioButton_DL_Data.TabIndex = 157
        Me.RadioButton_DL_Data.Text = "DL DATA"
        Me.RadioButton_DL_Data.UseVisualStyleBackColor = False
        '
        'Button_Apply
        '
        Me.Button_Apply.BackColor = System.Drawing.Color.White
        resources_Location = New System.Drawing.Point(12, 39)
        Me.Button_Apply.Location = resources_Location
        Me.Button_Apply.Name = "Button_Apply"
        resources_Size = New System.Drawing.Size(85, 21)
        Me.Button_Apply.Size = resources_Size
        Me.Button_Apply.TabIndex = 9
        Me.Button_Apply.Text = "APPLY"
        Me.Button_Apply.UseVisualStyleBackColor = False
        '
        'Label_Xmax
        '
        Me.Label_Xmax.AutoSize = True
        Me.Label_Xmax.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(547, 5)
        Me.Label_Xmax.Location = resources_Location
        Me.Label_Xmax.Name = "Label_Xmax"
        resources_Size = New System.Drawing.Size(33, 13)
        Me.Label_Xmax.Size = resources_Size
        Me.Label_Xmax.TabIndex = 51
        Me.Label_Xmax.Text = "Xmax"
        Me.Label_Xmax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton_Real_Time
        '
        Me.RadioButton_Real_Time.AutoSize = True
        Me.RadioButton_Real_Time.BackColor = System.Drawing.Color.Navy
        Me.RadioButton_Real_Time.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(12, 80)
        Me.RadioButton_Real_Time.Location = resources_Location
        Me.RadioButton_Real_Time.Name = "RadioButton_Real_Time"
        resources_Size = New System.Drawing.Size(82, 17)
        Me.RadioButton_Real_Time.Size = resources_Size
        Me.RadioButton_Real_Time.TabIndex = 155
        Me.RadioButton_Real_Time.Text = "REAL TIME"
        Me.RadioButton_Real_Time.UseVisualStyleBackColor = False
        '
        'Label_R1
        '
        Me.Label_R1.AutoSize = True
        Me.Label_R1.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(761, 6)
        Me.Label_R1.Location = resources_Location
        Me.Label_R1.Name = "Label_R1"
        resources_Size = New System.Drawing.Size(57, 13)
        Me.Label_R1.Size = resources_Size
        Me.Label_R1.TabIndex = 119
        Me.Label_R1.Text = "R1=00000"
        Me.Label_R1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_GLCD_THRUST_STAND
        '
        Me.Button_GLCD_THRUST_STAND.BackColor = System.Drawing.Color.Brown
        Me.Button_GLCD_THRUST_STAND.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_GLCD_THRUST_STAND.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button_GLCD_THRUST_STAND.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(214, 20)
        Me.Button_GLCD_THRUST_STAND.Location = resources_Location
        Me.Button_GLCD_THRUST_STAND.Name = "Button_GLCD_THRUST_STAND"
        resources_Size = New System.Drawing.Size(87, 50)
        Me.Button_GLCD_THRUST_STAND.Size = resources_Size
        Me.Button_GLCD_THRUST_STAND.TabIndex = 18
        Me.Button_GLCD_THRUST_STAND.Text = "SMALL THRUST STAND"
        Me.Button_GLCD_THRUST_STAND.UseVisualStyleBackColor = False
        '
        'RadioButton_Off_Line
        '
        Me.RadioButton_Off_Line.AutoSize = True
        Me.RadioButton_Off_Line.BackColor = System.Drawing.Color.Navy
        Me.RadioButton_Off_Line.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(12, 122)
        Me.RadioButton_Off_Line.Location = resources_Location
        Me.RadioButton_Off_Line.Name = "RadioButton_Off_Line"
        resources_Size = New System.Drawing.Size(72, 17)
        Me.RadioButton_Off_Line.Size = resources_Size
        Me.RadioButton_Off_Line.TabIndex = 156
        Me.RadioButton_Off_Line.Text = "OFF LINE"
        Me.RadioButton_Off_Line.UseVisualStyleBackColor = False
        '
        'Label_R7
        '
        Me.Label_R7.AutoSize = True
        Me.Label_R7.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(953, 31)
        Me.Label_R7.Location = resources_Location
        Me.Label_R7.Name = "Label_R7"
        resources_Size = New System.Drawing.Size(57, 13)
        Me.Label_R7.Size = resources_Size
        Me.Label_R7.TabIndex = 127
        Me.Label_R7.Text = "R7=00000"
        Me.Label_R7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Plot
        '
        Me.Button_Plot.BackColor = System.Drawing.Color.White
        resources_Location = New System.Drawing.Point(103, 39)
        Me.Button_Plot.Location = resources_Location
        Me.Button_Plot.Name = "Button_Plot"
        resources_Size = New System.Drawing.Size(85, 21)
        Me.Button_Plot.Size = resources_Size
        Me.Button_Plot.TabIndex = 10
        Me.Button_Plot.Text = "PLOT"
        Me.Button_Plot.UseVisualStyleBackColor = False
        '
        'ShapeContainer2
        '
        resources_Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer2.Location = resources_Location
        resources_Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Margin = resources_Margin
        Me.ShapeContainer2.Name = "ShapeContainer2"
        resources_shapes = New Global.Microsoft.VisualBasic.PowerPacks.Shape() {Me.OvalShape4, Me.OvalShape3, Me.OvalShape2, Me.OvalShape1, Me.RectangleShape10, Me.RectangleShape9, Me.RectangleShape8, Me.RectangleShape7, Me.RectangleShape6, Me.RectangleShape5, Me.RectangleShape4, Me.RectangleShape3, Me.RectangleShape2, Me.RectangleShape1}
        Me.ShapeContainer2.Shapes.AddRange(resources_shapes)
        resources_Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer2.Size = resources_Size
        Me.ShapeContainer2.TabIndex = 178
        Me.ShapeContainer2.TabStop = False
        '
        'OvalShape4
        '
        Me.OvalShape4.BackColor = System.Drawing.Color.Red
        Me.OvalShape4.BackStyle = Global.Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape4.BorderColor = System.Drawing.Color.Red
        Me.OvalShape4.FillColor = System.Drawing.Color.Red
        Me.OvalShape4.FillGradientColor = System.Drawing.Color.Red
        Me.OvalShape4.FillGradientStyle = Global.Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        resources_Location = New System.Drawing.Point(1321, 81)
        Me.OvalShape4.Location = resources_Location
        Me.OvalShape4.Name = "OvalShape4"
        resources_Size = New System.Drawing.Size(13, 13)
        Me.OvalShape4.Size = resources_Size
        '
        'OvalShape3
        '
        Me.OvalShape3.BackColor = System.Drawing.Color.Red
        Me.OvalShape3.BackStyle = Global.Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape3.BorderColor = System.Drawing.Color.Red
        Me.OvalShape3.FillColor = System.Drawing.Color.Red
        Me.OvalShape3.FillGradientColor = System.Drawing.Color.Red
        Me.OvalShape3.FillGradientStyle = Global.Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        resources_Location = New System.Drawing.Point(1321, 59)
        Me.OvalShape3.Location = resources_Location
        Me.OvalShape3.Name = "OvalShape3"
        resources_Size = New System.Drawing.Size(13, 13)
        Me.OvalShape3.Size = resources_Size
        '
        'OvalShape2
        '
        Me.OvalShape2.BackColor = System.Drawing.Color.Red
        Me.OvalShape2.BackStyle = Global.Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape2.BorderColor = System.Drawing.Color.Red
        Me.OvalShape2.FillColor = System.Drawing.Color.Red
        Me.OvalShape2.FillGradientColor = System.Drawing.Color.Red
        Me.OvalShape2.FillGradientStyle = Global.Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        resources_Location = New System.Drawing.Point(1321, 37)
        Me.OvalShape2.Location = resources_Location
        Me.OvalShape2.Name = "OvalShape2"
        resources_Size = New System.Drawing.Size(13, 13)
        Me.OvalShape2.Size = resources_Size
        '
        'OvalShape1
        '
        Me.OvalShape1.BackColor = System.Drawing.Color.Red
        Me.OvalShape1.BackStyle = Global.Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.OvalShape1.BorderColor = System.Drawing.Color.Red
        Me.OvalShape1.FillColor = System.Drawing.Color.Red
        Me.OvalShape1.FillGradientColor = System.Drawing.Color.Red
        Me.OvalShape1.FillGradientStyle = Global.Microsoft.VisualBasic.PowerPacks.FillGradientStyle.Central
        resources_Location = New System.Drawing.Point(1321, 15)
        Me.OvalShape1.Location = resources_Location
        Me.OvalShape1.Name = "OvalShape1"
        resources_Size = New System.Drawing.Size(13, 13)
        Me.OvalShape1.Size = resources_Size
        '
        'RectangleShape10
        '
        Me.RectangleShape10.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(446, 44)
        Me.RectangleShape10.Location = resources_Location
        Me.RectangleShape10.Name = "RectangleShape10"
        resources_Size = New System.Drawing.Size(307, 28)
        Me.RectangleShape10.Size = resources_Size
        '
        'RectangleShape9
        '
        Me.RectangleShape9.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(-6, 72)
        Me.RectangleShape9.Location = resources_Location
        Me.RectangleShape9.Name = "RectangleShape9"
        resources_Size = New System.Drawing.Size(207, 113)
        Me.RectangleShape9.Size = resources_Size
        '
        'RectangleShape8
        '
        Me.RectangleShape8.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(307, -5)
        Me.RectangleShape8.Location = resources_Location
        Me.RectangleShape8.Name = "RectangleShape8"
        resources_Size = New System.Drawing.Size(66, 77)
        Me.RectangleShape8.Size = resources_Size
        '
        'RectangleShape7
        '
        Me.RectangleShape7.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(1026, -5)
        Me.RectangleShape7.Location = resources_Location
        Me.RectangleShape7.Name = "RectangleShape7"
        resources_Size = New System.Drawing.Size(139, 105)
        Me.RectangleShape7.Size = resources_Size
        '
        'RectangleShape6
        '
        Me.RectangleShape6.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(201, 72)
        Me.RectangleShape6.Location = resources_Location
        Me.RectangleShape6.Name = "RectangleShape6"
        resources_Size = New System.Drawing.Size(825, 28)
        Me.RectangleShape6.Size = resources_Size
        '
        'RectangleShape5
        '
        Me.RectangleShape5.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(1026, -6)
        Me.RectangleShape5.Location = resources_Location
        Me.RectangleShape5.Name = "RectangleShape5"
        resources_Size = New System.Drawing.Size(323, 106)
        Me.RectangleShape5.Size = resources_Size
        '
        'RectangleShape4
        '
        Me.RectangleShape4.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(446, -2)
        Me.RectangleShape4.Location = resources_Location
        Me.RectangleShape4.Name = "RectangleShape4"
        resources_Size = New System.Drawing.Size(307, 74)
        Me.RectangleShape4.Size = resources_Size
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(-7, -2)
        Me.RectangleShape3.Location = resources_Location
        Me.RectangleShape3.Name = "RectangleShape3"
        resources_Size = New System.Drawing.Size(208, 187)
        Me.RectangleShape3.Size = resources_Size
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(201, 100)
        Me.RectangleShape2.Location = resources_Location
        Me.RectangleShape2.Name = "RectangleShape2"
        resources_Size = New System.Drawing.Size(1149, 653)
        Me.RectangleShape2.Size = resources_Size
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(-7, -2)
        Me.RectangleShape1.Location = resources_Location
        Me.RectangleShape1.Name = "RectangleShape1"
        resources_Size = New System.Drawing.Size(208, 755)
        Me.RectangleShape1.Size = resources_Size
        '
        'Label_weight
        '
        Me.Label_weight.AutoSize = True
        Me.Label_weight.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label_weight.ForeColor = System.Drawing.Color.OrangeRed
        resources_Location = New System.Drawing.Point(1170, 31)
        Me.Label_weight.Location = resources_Location
        Me.Label_weight.Name = "Label_weight"
        resources_Size = New System.Drawing.Size(183, 42)
        Me.Label_weight.Size = resources_Size
        Me.Label_weight.TabIndex = 197
        Me.Label_weight.Text = "000.0000"
        Me.Label_weight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_weight.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        resources_Location = New System.Drawing.Point(0, -2)
        Me.TabControl1.Location = resources_Location
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        resources_Size = New System.Drawing.Size(1360, 783)
        Me.TabControl1.Size = resources_Size
        Me.TabControl1.TabIndex = 178
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.Navy
        Me.TabPage11.Controls.Add(Me.RichTextBox1)
        resources_Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Location = resources_Location
        Me.TabPage11.Name = "TabPage11"
        resources_Margin = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Padding = resources_Margin
        resources_Size = New System.Drawing.Size(1352, 757)
        Me.TabPage11.Size = resources_Size
        Me.TabPage11.TabIndex = 12
        Me.TabPage11.Text = "HELP"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.Navy
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.ForeColor = System.Drawing.Color.WhiteSmoke
        resources_Location = New System.Drawing.Point(1, 1)
        Me.RichTextBox1.Location = resources_Location
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        resources_Size = New System.Drawing.Size(1351, 756)
        Me.RichTextBox1.Size = resources_Size
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'GARVEVEL_APP
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Navy
        resources_Size = New System.Drawing.Size(1360, 760)
        Me.ClientSize = resources_Size
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "GARVEVEL_APP"
        Me.Text = "GARVEVEL SMALL THRUST STAND   (Jordan Mills ©) "
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        CType(Me.Chart_ENG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        CType(Me.Chart_T8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.Chart_T7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.Chart_T6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.Chart_T5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.Chart_T4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.Chart_T3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.Chart_T2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.Chart_T1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Chart_SUMMARY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
