Imports Microsoft.VisualBasic.PowerPacks
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Numerics
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()


        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        '
        'Label_Fmax_T8_SUMMARY
        '
        Me.Label_Fmax_T8_SUMMARY.AutoSize = True
        Me.Label_Fmax_T8_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T8_SUMMARY.Location = New System.Drawing.Point(1037, 66)
        Me.Label_Fmax_T8_SUMMARY.Name = "Label_Fmax_T8_SUMMARY"
        Me.Label_Fmax_T8_SUMMARY.Size = New System.Drawing.Size(35, 13)
        Me.Label_Fmax_T8_SUMMARY.TabIndex = 227
        Me.Label_Fmax_T8_SUMMARY.Text = "Fmax:"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label150.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label150.Location = New System.Drawing.Point(1143, 50)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(41, 13)
        Me.Label150.TabIndex = 226
        Me.Label150.Text = "TEST8"
        '
        'Label_Mgr_T7_SUMMARY
        '
        Me.Label_Mgr_T7_SUMMARY.AutoSize = True
        Me.Label_Mgr_T7_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T7_SUMMARY.Location = New System.Drawing.Point(935, 85)
        Me.Label_Mgr_T7_SUMMARY.Name = "Label_Mgr_T7_SUMMARY"
        Me.Label_Mgr_T7_SUMMARY.Size = New System.Drawing.Size(28, 13)
        Me.Label_Mgr_T7_SUMMARY.TabIndex = 225
        Me.Label_Mgr_T7_SUMMARY.Text = "Mgr:"
        '
        'Label_Isp_T7_SUMMARY
        '
        Me.Label_Isp_T7_SUMMARY.AutoSize = True
        Me.Label_Isp_T7_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T7_SUMMARY.Location = New System.Drawing.Point(834, 85)
        Me.Label_Isp_T7_SUMMARY.Name = "Label_Isp_T7_SUMMARY"
        Me.Label_Isp_T7_SUMMARY.Size = New System.Drawing.Size(24, 13)
        Me.Label_Isp_T7_SUMMARY.TabIndex = 224
        Me.Label_Isp_T7_SUMMARY.Text = "Isp:"
        '
        'Label_Ito_T7_SUMMARY
        '
        Me.Label_Ito_T7_SUMMARY.AutoSize = True
        Me.Label_Ito_T7_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T7_SUMMARY.Location = New System.Drawing.Point(833, 66)
        Me.Label_Ito_T7_SUMMARY.Name = "Label_Ito_T7_SUMMARY"
        Me.Label_Ito_T7_SUMMARY.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ito_T7_SUMMARY.TabIndex = 223
        Me.Label_Ito_T7_SUMMARY.Text = "Ito:"
        '
        'Label_Tburn_T7_SUMMARY
        '
        Me.Label_Tburn_T7_SUMMARY.AutoSize = True
        Me.Label_Tburn_T7_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T7_SUMMARY.Location = New System.Drawing.Point(935, 66)
        Me.Label_Tburn_T7_SUMMARY.Name = "Label_Tburn_T7_SUMMARY"
        Me.Label_Tburn_T7_SUMMARY.Size = New System.Drawing.Size(38, 13)
        Me.Label_Tburn_T7_SUMMARY.TabIndex = 222
        Me.Label_Tburn_T7_SUMMARY.Text = "Tburn:"
        '
        'Label_Favg_T7_SUMMARY
        '
        Me.Label_Favg_T7_SUMMARY.AutoSize = True
        Me.Label_Favg_T7_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T7_SUMMARY.Location = New System.Drawing.Point(720, 85)
        Me.Label_Favg_T7_SUMMARY.Name = "Label_Favg_T7_SUMMARY"
        Me.Label_Favg_T7_SUMMARY.Size = New System.Drawing.Size(34, 13)
        Me.Label_Favg_T7_SUMMARY.TabIndex = 221
        Me.Label_Favg_T7_SUMMARY.Text = "Favg:"
        '
        'Label_Fmax_T7_SUMMARY
        '
        Me.Label_Fmax_T7_SUMMARY.AutoSize = True
        Me.Label_Fmax_T7_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T7_SUMMARY.Location = New System.Drawing.Point(720, 66)
        Me.Label_Fmax_T7_SUMMARY.Name = "Label_Fmax_T7_SUMMARY"
        Me.Label_Fmax_T7_SUMMARY.Size = New System.Drawing.Size(35, 13)
        Me.Label_Fmax_T7_SUMMARY.TabIndex = 220
        Me.Label_Fmax_T7_SUMMARY.Text = "Fmax:"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label157.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label157.Location = New System.Drawing.Point(826, 50)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(41, 13)
        Me.Label157.TabIndex = 219
        Me.Label157.Text = "TEST7"
        '
        'Label_Fmax_T5_SUMMARY
        '
        Me.Label_Fmax_T5_SUMMARY.AutoSize = True
        Me.Label_Fmax_T5_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T5_SUMMARY.Location = New System.Drawing.Point(90, 66)
        Me.Label_Fmax_T5_SUMMARY.Name = "Label_Fmax_T5_SUMMARY"
        Me.Label_Fmax_T5_SUMMARY.Size = New System.Drawing.Size(35, 13)
        Me.Label_Fmax_T5_SUMMARY.TabIndex = 206
        Me.Label_Fmax_T5_SUMMARY.Text = "Fmax:"
        '
        'Label_Mgr_T5_SUMMARY
        '
        Me.Label_Mgr_T5_SUMMARY.AutoSize = True
        Me.Label_Mgr_T5_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T5_SUMMARY.Location = New System.Drawing.Point(305, 85)
        Me.Label_Mgr_T5_SUMMARY.Name = "Label_Mgr_T5_SUMMARY"
        Me.Label_Mgr_T5_SUMMARY.Size = New System.Drawing.Size(28, 13)
        Me.Label_Mgr_T5_SUMMARY.TabIndex = 211
        Me.Label_Mgr_T5_SUMMARY.Text = "Mgr:"
        '
        'Label_Isp_T5_SUMMARY
        '
        Me.Label_Isp_T5_SUMMARY.AutoSize = True
        Me.Label_Isp_T5_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T5_SUMMARY.Location = New System.Drawing.Point(204, 85)
        Me.Label_Isp_T5_SUMMARY.Name = "Label_Isp_T5_SUMMARY"
        Me.Label_Isp_T5_SUMMARY.Size = New System.Drawing.Size(24, 13)
        Me.Label_Isp_T5_SUMMARY.TabIndex = 210
        Me.Label_Isp_T5_SUMMARY.Text = "Isp:"
        '
        'Label_Ito_T5_SUMMARY
        '
        Me.Label_Ito_T5_SUMMARY.AutoSize = True
        Me.Label_Ito_T5_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T5_SUMMARY.Location = New System.Drawing.Point(203, 66)
        Me.Label_Ito_T5_SUMMARY.Name = "Label_Ito_T5_SUMMARY"
        Me.Label_Ito_T5_SUMMARY.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ito_T5_SUMMARY.TabIndex = 209
        Me.Label_Ito_T5_SUMMARY.Text = "Ito:"
        '
        'Label_Tburn_T5_SUMMARY
        '
        Me.Label_Tburn_T5_SUMMARY.AutoSize = True
        Me.Label_Tburn_T5_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T5_SUMMARY.Location = New System.Drawing.Point(305, 66)
        Me.Label_Tburn_T5_SUMMARY.Name = "Label_Tburn_T5_SUMMARY"
        Me.Label_Tburn_T5_SUMMARY.Size = New System.Drawing.Size(38, 13)
        Me.Label_Tburn_T5_SUMMARY.TabIndex = 208
        Me.Label_Tburn_T5_SUMMARY.Text = "Tburn:"
        '
        'Label_Favg_T5_SUMMARY
        '
        Me.Label_Favg_T5_SUMMARY.AutoSize = True
        Me.Label_Favg_T5_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T5_SUMMARY.Location = New System.Drawing.Point(90, 85)
        Me.Label_Favg_T5_SUMMARY.Name = "Label_Favg_T5_SUMMARY"
        Me.Label_Favg_T5_SUMMARY.Size = New System.Drawing.Size(34, 13)
        Me.Label_Favg_T5_SUMMARY.TabIndex = 207
        Me.Label_Favg_T5_SUMMARY.Text = "Favg:"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label164.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label164.Location = New System.Drawing.Point(196, 50)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(41, 13)
        Me.Label164.TabIndex = 205
        Me.Label164.Text = "TEST5"
        '
        'Label_Mgr_T6_SUMMARY
        '
        Me.Label_Mgr_T6_SUMMARY.AutoSize = True
        Me.Label_Mgr_T6_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T6_SUMMARY.Location = New System.Drawing.Point(621, 85)
        Me.Label_Mgr_T6_SUMMARY.Name = "Label_Mgr_T6_SUMMARY"
        Me.Label_Mgr_T6_SUMMARY.Size = New System.Drawing.Size(28, 13)
        Me.Label_Mgr_T6_SUMMARY.TabIndex = 218
        Me.Label_Mgr_T6_SUMMARY.Text = "Mgr:"
        '
        'Label_Isp_T6_SUMMARY
        '
        Me.Label_Isp_T6_SUMMARY.AutoSize = True
        Me.Label_Isp_T6_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T6_SUMMARY.Location = New System.Drawing.Point(520, 85)
        Me.Label_Isp_T6_SUMMARY.Name = "Label_Isp_T6_SUMMARY"
        Me.Label_Isp_T6_SUMMARY.Size = New System.Drawing.Size(24, 13)
        Me.Label_Isp_T6_SUMMARY.TabIndex = 217
        Me.Label_Isp_T6_SUMMARY.Text = "Isp:"
        '
        'Label_Ito_T6_SUMMARY
        '
        Me.Label_Ito_T6_SUMMARY.AutoSize = True
        Me.Label_Ito_T6_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T6_SUMMARY.Location = New System.Drawing.Point(519, 66)
        Me.Label_Ito_T6_SUMMARY.Name = "Label_Ito_T6_SUMMARY"
        Me.Label_Ito_T6_SUMMARY.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ito_T6_SUMMARY.TabIndex = 216
        Me.Label_Ito_T6_SUMMARY.Text = "Ito:"
        '
        'Label_Tburn_T8_SUMMARY
        '
        Me.Label_Tburn_T8_SUMMARY.AutoSize = True
        Me.Label_Tburn_T8_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T8_SUMMARY.Location = New System.Drawing.Point(1252, 66)
        Me.Label_Tburn_T8_SUMMARY.Name = "Label_Tburn_T8_SUMMARY"
        Me.Label_Tburn_T8_SUMMARY.Size = New System.Drawing.Size(38, 13)
        Me.Label_Tburn_T8_SUMMARY.TabIndex = 229
        Me.Label_Tburn_T8_SUMMARY.Text = "Tburn:"
        '
        'Label_Tburn_T6_SUMMARY
        '
        Me.Label_Tburn_T6_SUMMARY.AutoSize = True
        Me.Label_Tburn_T6_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T6_SUMMARY.Location = New System.Drawing.Point(621, 66)
        Me.Label_Tburn_T6_SUMMARY.Name = "Label_Tburn_T6_SUMMARY"
        Me.Label_Tburn_T6_SUMMARY.Size = New System.Drawing.Size(38, 13)
        Me.Label_Tburn_T6_SUMMARY.TabIndex = 215
        Me.Label_Tburn_T6_SUMMARY.Text = "Tburn:"
        '
        'Label_Favg_T6_SUMMARY
        '
        Me.Label_Favg_T6_SUMMARY.AutoSize = True
        Me.Label_Favg_T6_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T6_SUMMARY.Location = New System.Drawing.Point(406, 85)
        Me.Label_Favg_T6_SUMMARY.Name = "Label_Favg_T6_SUMMARY"
        Me.Label_Favg_T6_SUMMARY.Size = New System.Drawing.Size(34, 13)
        Me.Label_Favg_T6_SUMMARY.TabIndex = 214
        Me.Label_Favg_T6_SUMMARY.Text = "Favg:"
        '
        'Label_Fmax_T6_SUMMARY
        '
        Me.Label_Fmax_T6_SUMMARY.AutoSize = True
        Me.Label_Fmax_T6_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T6_SUMMARY.Location = New System.Drawing.Point(406, 66)
        Me.Label_Fmax_T6_SUMMARY.Name = "Label_Fmax_T6_SUMMARY"
        Me.Label_Fmax_T6_SUMMARY.Size = New System.Drawing.Size(35, 13)
        Me.Label_Fmax_T6_SUMMARY.TabIndex = 213
        Me.Label_Fmax_T6_SUMMARY.Text = "Fmax:"
        '
        'Label172
        '
        Me.Label172.AutoSize = True
        Me.Label172.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label172.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label172.Location = New System.Drawing.Point(512, 50)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(41, 13)
        Me.Label172.TabIndex = 212
        Me.Label172.Text = "TEST6"
        '
        'Label_Mgr_T4_SUMMARY
        '
        Me.Label_Mgr_T4_SUMMARY.AutoSize = True
        Me.Label_Mgr_T4_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T4_SUMMARY.Location = New System.Drawing.Point(1252, 35)
        Me.Label_Mgr_T4_SUMMARY.Name = "Label_Mgr_T4_SUMMARY"
        Me.Label_Mgr_T4_SUMMARY.Size = New System.Drawing.Size(28, 13)
        Me.Label_Mgr_T4_SUMMARY.TabIndex = 204
        Me.Label_Mgr_T4_SUMMARY.Text = "Mgr:"
        '
        'Label_Isp_T4_SUMMARY
        '
        Me.Label_Isp_T4_SUMMARY.AutoSize = True
        Me.Label_Isp_T4_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T4_SUMMARY.Location = New System.Drawing.Point(1151, 35)
        Me.Label_Isp_T4_SUMMARY.Name = "Label_Isp_T4_SUMMARY"
        Me.Label_Isp_T4_SUMMARY.Size = New System.Drawing.Size(24, 13)
        Me.Label_Isp_T4_SUMMARY.TabIndex = 203
        Me.Label_Isp_T4_SUMMARY.Text = "Isp:"
        '
        'Label_Ito_T4_SUMMARY
        '
        Me.Label_Ito_T4_SUMMARY.AutoSize = True
        Me.Label_Ito_T4_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T4_SUMMARY.Location = New System.Drawing.Point(1150, 16)
        Me.Label_Ito_T4_SUMMARY.Name = "Label_Ito_T4_SUMMARY"
        Me.Label_Ito_T4_SUMMARY.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ito_T4_SUMMARY.TabIndex = 202
        Me.Label_Ito_T4_SUMMARY.Text = "Ito:"
        '
        'Label_Favg_T4_SUMMARY
        '
        Me.Label_Favg_T4_SUMMARY.AutoSize = True
        Me.Label_Favg_T4_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T4_SUMMARY.Location = New System.Drawing.Point(1037, 35)
        Me.Label_Favg_T4_SUMMARY.Name = "Label_Favg_T4_SUMMARY"
        Me.Label_Favg_T4_SUMMARY.Size = New System.Drawing.Size(34, 13)
        Me.Label_Favg_T4_SUMMARY.TabIndex = 200
        Me.Label_Favg_T4_SUMMARY.Text = "Favg:"
        '
        'Label_Fmax_T4_SUMMARY
        '
        Me.Label_Fmax_T4_SUMMARY.AutoSize = True
        Me.Label_Fmax_T4_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T4_SUMMARY.Location = New System.Drawing.Point(1037, 16)
        Me.Label_Fmax_T4_SUMMARY.Name = "Label_Fmax_T4_SUMMARY"
        Me.Label_Fmax_T4_SUMMARY.Size = New System.Drawing.Size(35, 13)
        Me.Label_Fmax_T4_SUMMARY.TabIndex = 199
        Me.Label_Fmax_T4_SUMMARY.Text = "Fmax:"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label136.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label136.Location = New System.Drawing.Point(1143, 0)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(41, 13)
        Me.Label136.TabIndex = 198
        Me.Label136.Text = "TEST4"
        '
        'Label_Mgr_T3_SUMMARY
        '
        Me.Label_Mgr_T3_SUMMARY.AutoSize = True
        Me.Label_Mgr_T3_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T3_SUMMARY.Location = New System.Drawing.Point(935, 35)
        Me.Label_Mgr_T3_SUMMARY.Name = "Label_Mgr_T3_SUMMARY"
        Me.Label_Mgr_T3_SUMMARY.Size = New System.Drawing.Size(28, 13)
        Me.Label_Mgr_T3_SUMMARY.TabIndex = 197
        Me.Label_Mgr_T3_SUMMARY.Text = "Mgr:"
        '
        'Label_Isp_T3_SUMMARY
        '
        Me.Label_Isp_T3_SUMMARY.AutoSize = True
        Me.Label_Isp_T3_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T3_SUMMARY.Location = New System.Drawing.Point(834, 35)
        Me.Label_Isp_T3_SUMMARY.Name = "Label_Isp_T3_SUMMARY"
        Me.Label_Isp_T3_SUMMARY.Size = New System.Drawing.Size(24, 13)
        Me.Label_Isp_T3_SUMMARY.TabIndex = 196
        Me.Label_Isp_T3_SUMMARY.Text = "Isp:"
        '
        'Label_Tburn_T4_SUMMARY
        '
        Me.Label_Tburn_T4_SUMMARY.AutoSize = True
        Me.Label_Tburn_T4_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T4_SUMMARY.Location = New System.Drawing.Point(1252, 16)
        Me.Label_Tburn_T4_SUMMARY.Name = "Label_Tburn_T4_SUMMARY"
        Me.Label_Tburn_T4_SUMMARY.Size = New System.Drawing.Size(38, 13)
        Me.Label_Tburn_T4_SUMMARY.TabIndex = 201
        Me.Label_Tburn_T4_SUMMARY.Text = "Tburn:"
        '
        'Label_Ito_T3_SUMMARY
        '
        Me.Label_Ito_T3_SUMMARY.AutoSize = True
        Me.Label_Ito_T3_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T3_SUMMARY.Location = New System.Drawing.Point(833, 16)
        Me.Label_Ito_T3_SUMMARY.Name = "Label_Ito_T3_SUMMARY"
        Me.Label_Ito_T3_SUMMARY.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ito_T3_SUMMARY.TabIndex = 195
        Me.Label_Ito_T3_SUMMARY.Text = "Ito:"
        '
        'Label_Tburn_T3_SUMMARY
        '
        Me.Label_Tburn_T3_SUMMARY.AutoSize = True
        Me.Label_Tburn_T3_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T3_SUMMARY.Location = New System.Drawing.Point(935, 16)
        Me.Label_Tburn_T3_SUMMARY.Name = "Label_Tburn_T3_SUMMARY"
        Me.Label_Tburn_T3_SUMMARY.Size = New System.Drawing.Size(38, 13)
        Me.Label_Tburn_T3_SUMMARY.TabIndex = 194
        Me.Label_Tburn_T3_SUMMARY.Text = "Tburn:"
        '
        'Label_Favg_T3_SUMMARY
        '
        Me.Label_Favg_T3_SUMMARY.AutoSize = True
        Me.Label_Favg_T3_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T3_SUMMARY.Location = New System.Drawing.Point(720, 35)
        Me.Label_Favg_T3_SUMMARY.Name = "Label_Favg_T3_SUMMARY"
        Me.Label_Favg_T3_SUMMARY.Size = New System.Drawing.Size(34, 13)
        Me.Label_Favg_T3_SUMMARY.TabIndex = 193
        Me.Label_Favg_T3_SUMMARY.Text = "Favg:"
        '
        'Label_Fmax_T3_SUMMARY
        '
        Me.Label_Fmax_T3_SUMMARY.AutoSize = True
        Me.Label_Fmax_T3_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T3_SUMMARY.Location = New System.Drawing.Point(720, 16)
        Me.Label_Fmax_T3_SUMMARY.Name = "Label_Fmax_T3_SUMMARY"
        Me.Label_Fmax_T3_SUMMARY.Size = New System.Drawing.Size(35, 13)
        Me.Label_Fmax_T3_SUMMARY.TabIndex = 192
        Me.Label_Fmax_T3_SUMMARY.Text = "Fmax:"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label144.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label144.Location = New System.Drawing.Point(826, 0)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(41, 13)
        Me.Label144.TabIndex = 191
        Me.Label144.Text = "TEST3"
        '
        'Label_Mgr_T1_SUMMARY
        '
        Me.Label_Mgr_T1_SUMMARY.AutoSize = True
        Me.Label_Mgr_T1_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Mgr_T1_SUMMARY.Location = New System.Drawing.Point(305, 35)
        Me.Label_Mgr_T1_SUMMARY.Name = "Label_Mgr_T1_SUMMARY"
        Me.Label_Mgr_T1_SUMMARY.Size = New System.Drawing.Size(28, 13)
        Me.Label_Mgr_T1_SUMMARY.TabIndex = 183
        Me.Label_Mgr_T1_SUMMARY.Text = "Mgr:"
        '
        'Label_Isp_T1_SUMMARY
        '
        Me.Label_Isp_T1_SUMMARY.AutoSize = True
        Me.Label_Isp_T1_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Isp_T1_SUMMARY.Location = New System.Drawing.Point(204, 35)
        Me.Label_Isp_T1_SUMMARY.Name = "Label_Isp_T1_SUMMARY"
        Me.Label_Isp_T1_SUMMARY.Size = New System.Drawing.Size(24, 13)
        Me.Label_Isp_T1_SUMMARY.TabIndex = 182
        Me.Label_Isp_T1_SUMMARY.Text = "Isp:"
        '
        'Label_Ito_T1_SUMMARY
        '
        Me.Label_Ito_T1_SUMMARY.AutoSize = True
        Me.Label_Ito_T1_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Ito_T1_SUMMARY.Location = New System.Drawing.Point(203, 16)
        Me.Label_Ito_T1_SUMMARY.Name = "Label_Ito_T1_SUMMARY"
        Me.Label_Ito_T1_SUMMARY.Size = New System.Drawing.Size(22, 13)
        Me.Label_Ito_T1_SUMMARY.TabIndex = 181
        Me.Label_Ito_T1_SUMMARY.Text = "Ito:"
        '
        'Label_Tburn_T1_SUMMARY
        '
        Me.Label_Tburn_T1_SUMMARY.AutoSize = True
        Me.Label_Tburn_T1_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Tburn_T1_SUMMARY.Location = New System.Drawing.Point(305, 16)
        Me.Label_Tburn_T1_SUMMARY.Name = "Label_Tburn_T1_SUMMARY"
        Me.Label_Tburn_T1_SUMMARY.Size = New System.Drawing.Size(38, 13)
        Me.Label_Tburn_T1_SUMMARY.TabIndex = 180
        Me.Label_Tburn_T1_SUMMARY.Text = "Tburn:"
        '
        'Label_Favg_T1_SUMMARY
        '
        Me.Label_Favg_T1_SUMMARY.AutoSize = True
        Me.Label_Favg_T1_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Favg_T1_SUMMARY.Location = New System.Drawing.Point(90, 35)
        Me.Label_Favg_T1_SUMMARY.Name = "Label_Favg_T1_SUMMARY"
        Me.Label_Favg_T1_SUMMARY.Size = New System.Drawing.Size(34, 13)
        Me.Label_Favg_T1_SUMMARY.TabIndex = 179
        Me.Label_Favg_T1_SUMMARY.Text = "Favg:"
        '
        'Label_Fmax_T1_SUMMARY
        '
        Me.Label_Fmax_T1_SUMMARY.AutoSize = True
        Me.Label_Fmax_T1_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label_Fmax_T1_SUMMARY.Location = New System.Drawing.Point(90, 16)
        Me.Label_Fmax_T1_SUMMARY.Name = "Label_Fmax_T1_SUMMARY"
        Me.Label_Fmax_T1_SUMMARY.Size = New System.Drawing.Size(35, 13)
        Me.Label_Fmax_T1_SUMMARY.TabIndex = 178
        Me.Label_Fmax_T1_SUMMARY.Text = "Fmax:"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label117.Location = New System.Drawing.Point(196, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(41, 13)
        Me.Label117.TabIndex = 177
        Me.Label117.Text = "TEST1"
        '
        'CheckBox_T6_SUMMARY
        '
        Me.CheckBox_T6_SUMMARY.Checked = True
        Me.CheckBox_T6_SUMMARY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_T6_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_T6_SUMMARY.Location = New System.Drawing.Point(47, 51)
        Me.CheckBox_T6_SUMMARY.Name = "CheckBox_T6_SUMMARY"
        Me.CheckBox_T6_SUMMARY.Size = New System.Drawing.Size(40, 22)
        Me.CheckBox_T6_SUMMARY.TabIndex = 175
        Me.CheckBox_T6_SUMMARY.Text = "T6"
        Me.CheckBox_T6_SUMMARY.UseVisualStyleBackColor = True
        '
        'CheckBox_T4_SUMMARY
        '
        Me.CheckBox_T4_SUMMARY.Checked = True
        Me.CheckBox_T4_SUMMARY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_T4_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_T4_SUMMARY.Location = New System.Drawing.Point(47, 27)
        Me.CheckBox_T4_SUMMARY.Name = "CheckBox_T4_SUMMARY"
        Me.CheckBox_T4_SUMMARY.Size = New System.Drawing.Size(40, 22)
        Me.CheckBox_T4_SUMMARY.TabIndex = 174
        Me.CheckBox_T4_SUMMARY.Text = "T4"
        Me.CheckBox_T4_SUMMARY.UseVisualStyleBackColor = True
        '
        'CheckBox_T2_SUMMARY
        '
        Me.CheckBox_T2_SUMMARY.Checked = True
        Me.CheckBox_T2_SUMMARY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_T2_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_T2_SUMMARY.Location = New System.Drawing.Point(47, 3)
        Me.CheckBox_T2_SUMMARY.Name = "CheckBox_T2_SUMMARY"
        Me.CheckBox_T2_SUMMARY.Size = New System.Drawing.Size(40, 22)
        Me.CheckBox_T2_SUMMARY.TabIndex = 173
        Me.CheckBox_T2_SUMMARY.Text = "T2"
        Me.CheckBox_T2_SUMMARY.UseVisualStyleBackColor = True
        '
        'CheckBox_T8_SUMMARY
        '
        Me.CheckBox_T8_SUMMARY.Checked = True
        Me.CheckBox_T8_SUMMARY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_T8_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_T8_SUMMARY.Location = New System.Drawing.Point(47, 75)
        Me.CheckBox_T8_SUMMARY.Name = "CheckBox_T8_SUMMARY"
        Me.CheckBox_T8_SUMMARY.Size = New System.Drawing.Size(40, 22)
        Me.CheckBox_T8_SUMMARY.TabIndex = 176
        Me.CheckBox_T8_SUMMARY.Text = "T8"
        Me.CheckBox_T8_SUMMARY.UseVisualStyleBackColor = True
        '
        'CheckBox_T5_SUMMARY
        '
        Me.CheckBox_T5_SUMMARY.Checked = True
        Me.CheckBox_T5_SUMMARY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_T5_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_T5_SUMMARY.Location = New System.Drawing.Point(2, 51)
        Me.CheckBox_T5_SUMMARY.Name = "CheckBox_T5_SUMMARY"
        Me.CheckBox_T5_SUMMARY.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_T5_SUMMARY.TabIndex = 171
        Me.CheckBox_T5_SUMMARY.Text = "T5"
        Me.CheckBox_T5_SUMMARY.UseVisualStyleBackColor = True
        '
        'CheckBox_T3_SUMMARY
        '
        Me.CheckBox_T3_SUMMARY.Checked = True
        Me.CheckBox_T3_SUMMARY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_T3_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_T3_SUMMARY.Location = New System.Drawing.Point(2, 27)
        Me.CheckBox_T3_SUMMARY.Name = "CheckBox_T3_SUMMARY"
        Me.CheckBox_T3_SUMMARY.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_T3_SUMMARY.TabIndex = 170
        Me.CheckBox_T3_SUMMARY.Text = "T3"
        Me.CheckBox_T3_SUMMARY.UseVisualStyleBackColor = True
        '
        'CheckBox_T1_SUMMARY
        '
        Me.CheckBox_T1_SUMMARY.Checked = True
        Me.CheckBox_T1_SUMMARY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_T1_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_T1_SUMMARY.Location = New System.Drawing.Point(2, 3)
        Me.CheckBox_T1_SUMMARY.Name = "CheckBox_T1_SUMMARY"
        Me.CheckBox_T1_SUMMARY.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_T1_SUMMARY.TabIndex = 169
        Me.CheckBox_T1_SUMMARY.Text = "T1"
        Me.CheckBox_T1_SUMMARY.UseVisualStyleBackColor = True
        '
        'CheckBox_T7_SUMMARY
        '
        Me.CheckBox_T7_SUMMARY.Checked = True
        Me.CheckBox_T7_SUMMARY.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_T7_SUMMARY.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_T7_SUMMARY.Location = New System.Drawing.Point(2, 75)
        Me.CheckBox_T7_SUMMARY.Name = "CheckBox_T7_SUMMARY"
        Me.CheckBox_T7_SUMMARY.Size = New System.Drawing.Size(53, 22)
        Me.CheckBox_T7_SUMMARY.TabIndex = 172
        Me.CheckBox_T7_SUMMARY.Text = "T7"
        Me.CheckBox_T7_SUMMARY.UseVisualStyleBackColor = True
        '
        'ShapeContainer10
        '
        Me.ShapeContainer10.Location = New System.Drawing.Point(3, 3)
        Me.ShapeContainer10.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer10.Name = "ShapeContainer10"
        Me.ShapeContainer10.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape19, Me.RectangleShape18, Me.RectangleShape17, Me.RectangleShape16, Me.RectangleShape15, Me.RectangleShape14, Me.RectangleShape13, Me.RectangleShape12, Me.RectangleShape11})
        Me.ShapeContainer10.Size = New System.Drawing.Size(1346, 751)
        Me.ShapeContainer10.TabIndex = 184
        Me.ShapeContainer10.TabStop = False
        '
        'RectangleShape19
        '
        Me.RectangleShape19.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape19.Location = New System.Drawing.Point(-4, -5)
        Me.RectangleShape19.Name = "RectangleShape19"
        Me.RectangleShape19.Size = New System.Drawing.Size(89, 101)
        '
        'RectangleShape18
        '
        Me.RectangleShape18.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape18.Location = New System.Drawing.Point(1030, 46)
        Me.RectangleShape18.Name = "RectangleShape18"
        Me.RectangleShape18.Size = New System.Drawing.Size(319, 50)
        '
        'RectangleShape17
        '
        Me.RectangleShape17.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape17.Location = New System.Drawing.Point(1030, -2)
        Me.RectangleShape17.Name = "RectangleShape17"
        Me.RectangleShape17.Size = New System.Drawing.Size(322, 48)
        '
        'RectangleShape16
        '
        Me.RectangleShape16.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape16.Location = New System.Drawing.Point(715, 46)
        Me.RectangleShape16.Name = "RectangleShape16"
        Me.RectangleShape16.Size = New System.Drawing.Size(315, 50)
        '
        'RectangleShape15
        '
        Me.RectangleShape15.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape15.Location = New System.Drawing.Point(715, -2)
        Me.RectangleShape15.Name = "RectangleShape15"
        Me.RectangleShape15.Size = New System.Drawing.Size(315, 48)
        '
        'RectangleShape14
        '
        Me.RectangleShape14.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape14.Location = New System.Drawing.Point(400, 46)
        Me.RectangleShape14.Name = "RectangleShape14"
        Me.RectangleShape14.Size = New System.Drawing.Size(315, 50)
        '
        'RectangleShape13
        '
        Me.RectangleShape13.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape13.Location = New System.Drawing.Point(400, -2)
        Me.RectangleShape13.Name = "RectangleShape13"
        Me.RectangleShape13.Size = New System.Drawing.Size(315, 48)
        '
        'RectangleShape12
        '
        Me.RectangleShape12.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape12.Location = New System.Drawing.Point(85, 46)
        Me.RectangleShape12.Name = "RectangleShape12"
        Me.RectangleShape12.Size = New System.Drawing.Size(315, 50)
        '
        'RectangleShape11
        '
        Me.RectangleShape11.BorderColor = System.Drawing.Color.WhiteSmoke
        Me.RectangleShape11.Location = New System.Drawing.Point(85, -2)
        Me.RectangleShape11.Name = "RectangleShape11"
        Me.RectangleShape11.Size = New System.Drawing.Size(315, 48)
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Navy
        Me.TabPage1.Controls.Add(Me.ProgressBar_Main)
        Me.TabPage1.Controls.Add(Me.Button_DFT)
        Me.TabPage1.Controls.Add(Me.CheckBox_KG_GR)
        Me.TabPage1.Controls.Add(Me.TextBox_CAL_WEIGHT)
        Me.TabPage1.Controls.Add(Me.CheckBox_NET)
        Me.TabPage1.Controls.Add(Me.CheckBox_GROSS)
        Me.TabPage1.Controls.Add(Me.CheckBox_TARE)
        Me.TabPage1.Controls.Add(Me.CheckBox_OFFSET)
        Me.TabPage1.Controls.Add(Me.RadioButton_FORMAT)
        Me.TabPage1.Controls.Add(Me.CheckBox_DL_MEM3)
        Me.TabPage1.Controls.Add(Me.CheckBox_DL_MEM2)
        Me.TabPage1.Controls.Add(Me.CheckBox_DL_MEM1)
        Me.TabPage1.Controls.Add(Me.RadioButton_CALIBRATION)
        Me.TabPage1.Controls.Add(Me.CheckBox_incremental)
        Me.TabPage1.Controls.Add(Me.CheckBox_waiver)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TextBox_steady_state)
        Me.TabPage1.Controls.Add(Me.TextBox_increments)
        Me.TabPage1.Controls.Add(Me.TextBox_waiver)
        Me.TabPage1.Controls.Add(Me.TextBox_Ymax)
        Me.TabPage1.Controls.Add(Me.TextBox_Ymin)
        Me.TabPage1.Controls.Add(Me.TextBox_Notes)
        Me.TabPage1.Controls.Add(Me.TextBox_CoefT)
        Me.TabPage1.Controls.Add(Me.TextBox_CoefC)
        Me.TabPage1.Controls.Add(Me.TextBox_CoefB)
        Me.TabPage1.Controls.Add(Me.TextBox_CoefA)
        Me.TabPage1.Controls.Add(Me.TextBox_Mgr)
        Me.TabPage1.Controls.Add(Me.TextBox_Tiggering_port)
        Me.TabPage1.Controls.Add(Me.TextBox_Test_Number)
        Me.TabPage1.Controls.Add(Me.TextBox_Name)
        Me.TabPage1.Controls.Add(Me.TextBox_Input)
        Me.TabPage1.Controls.Add(Me.TextBox_Output)
        Me.TabPage1.Controls.Add(Me.TextBox_Xmax)
        Me.TabPage1.Controls.Add(Me.TextBox_Xmin)
        Me.TabPage1.Controls.Add(Me.Chart1)
        Me.TabPage1.Controls.Add(Me.CheckBox_X_MagorGrid)
        Me.TabPage1.Controls.Add(Me.Label_Ymax)
        Me.TabPage1.Controls.Add(Me.CheckBox_X_MinorGrid)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.CheckBox_CHC)
        Me.TabPage1.Controls.Add(Me.CheckBox_CHB)
        Me.TabPage1.Controls.Add(Me.Label_R5)
        Me.TabPage1.Controls.Add(Me.Label_Status)
        Me.TabPage1.Controls.Add(Me.CheckBox_Y_MagorGrid)
        Me.TabPage1.Controls.Add(Me.Label_Ymin)
        Me.TabPage1.Controls.Add(Me.Button_Reset)
        Me.TabPage1.Controls.Add(Me.CheckBox_Y_MinorGrid)
        Me.TabPage1.Controls.Add(Me.Button_Clear_Input_output)
        Me.TabPage1.Controls.Add(Me.Button_Save)
        Me.TabPage1.Controls.Add(Me.CheckBox_CHA)
        Me.TabPage1.Controls.Add(Me.CheckBox_CHT)
        Me.TabPage1.Controls.Add(Me.Label_R3)
        Me.TabPage1.Controls.Add(Me.Label_R6)
        Me.TabPage1.Controls.Add(Me.Label_R10)
        Me.TabPage1.Controls.Add(Me.Button_Open)
        Me.TabPage1.Controls.Add(Me.Label_R11)
        Me.TabPage1.Controls.Add(Me.Button_Image)
        Me.TabPage1.Controls.Add(Me.Label_R2)
        Me.TabPage1.Controls.Add(Me.Label_R9)
        Me.TabPage1.Controls.Add(Me.Label_Xmin)
        Me.TabPage1.Controls.Add(Me.RadioButton_DL_Data)
        Me.TabPage1.Controls.Add(Me.Button_Apply)
        Me.TabPage1.Controls.Add(Me.Label_Xmax)
        Me.TabPage1.Controls.Add(Me.RadioButton_Real_Time)
        Me.TabPage1.Controls.Add(Me.Label_R1)
        Me.TabPage1.Controls.Add(Me.Button_GLCD_THRUST_STAND)
        Me.TabPage1.Controls.Add(Me.RadioButton_Off_Line)
        Me.TabPage1.Controls.Add(Me.Label_R7)
        Me.TabPage1.Controls.Add(Me.Button_Plot)
        Me.TabPage1.Controls.Add(Me.ShapeContainer2)
        Me.TabPage1.Controls.Add(Me.Label_weight)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "MAIN"
        '
        'ProgressBar_Main
        '
        Me.ProgressBar_Main.Location = New System.Drawing.Point(6, 339)
        Me.ProgressBar_Main.Name = "ProgressBar_Main"
        Me.ProgressBar_Main.Size = New System.Drawing.Size(173, 23)
        Me.ProgressBar_Main.TabIndex = 199
        Me.ProgressBar_Main.Visible = False
        '
        'RadioButton_FORMAT
        '
        Me.RadioButton_FORMAT.AutoSize = True
        Me.RadioButton_FORMAT.BackColor = System.Drawing.Color.Navy
        Me.RadioButton_FORMAT.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton_FORMAT.Location = New System.Drawing.Point(12, 164)
        Me.RadioButton_FORMAT.Name = "RadioButton_FORMAT"
        Me.RadioButton_FORMAT.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton_FORMAT.TabIndex = 191
        Me.RadioButton_FORMAT.Text = "FORMAT"
        Me.RadioButton_FORMAT.UseVisualStyleBackColor = False
        '
        'CheckBox_DL_MEM3
        '
        Me.CheckBox_DL_MEM3.AutoSize = True
        Me.CheckBox_DL_MEM3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_DL_MEM3.Location = New System.Drawing.Point(128, 118)
        Me.CheckBox_DL_MEM3.Name = "CheckBox_DL_MEM3"
        Me.CheckBox_DL_MEM3.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox_DL_MEM3.TabIndex = 190
        Me.CheckBox_DL_MEM3.Text = "MEM3"
        Me.CheckBox_DL_MEM3.UseVisualStyleBackColor = True
        '
        'CheckBox_DL_MEM2
        '
        Me.CheckBox_DL_MEM2.AutoSize = True
        Me.CheckBox_DL_MEM2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_DL_MEM2.Location = New System.Drawing.Point(128, 99)
        Me.CheckBox_DL_MEM2.Name = "CheckBox_DL_MEM2"
        Me.CheckBox_DL_MEM2.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox_DL_MEM2.TabIndex = 189
        Me.CheckBox_DL_MEM2.Text = "MEM2"
        Me.CheckBox_DL_MEM2.UseVisualStyleBackColor = True
        '
        'CheckBox_DL_MEM1
        '
        Me.CheckBox_DL_MEM1.AutoSize = True
        Me.CheckBox_DL_MEM1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_DL_MEM1.Location = New System.Drawing.Point(128, 80)
        Me.CheckBox_DL_MEM1.Name = "CheckBox_DL_MEM1"
        Me.CheckBox_DL_MEM1.Size = New System.Drawing.Size(57, 17)
        Me.CheckBox_DL_MEM1.TabIndex = 188
        Me.CheckBox_DL_MEM1.Text = "MEM1"
        Me.CheckBox_DL_MEM1.UseVisualStyleBackColor = True
        '
        'RadioButton_CALIBRATION
        '
        Me.RadioButton_CALIBRATION.AutoSize = True
        Me.RadioButton_CALIBRATION.BackColor = System.Drawing.Color.Navy
        Me.RadioButton_CALIBRATION.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton_CALIBRATION.Location = New System.Drawing.Point(12, 143)
        Me.RadioButton_CALIBRATION.Name = "RadioButton_CALIBRATION"
        Me.RadioButton_CALIBRATION.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton_CALIBRATION.TabIndex = 187
        Me.RadioButton_CALIBRATION.Text = "CALIBRATION"
        Me.RadioButton_CALIBRATION.UseVisualStyleBackColor = False
        '
        'CheckBox_incremental
        '
        Me.CheckBox_incremental.Checked = True
        Me.CheckBox_incremental.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_incremental.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_incremental.Location = New System.Drawing.Point(557, 50)
        Me.CheckBox_incremental.Name = "CheckBox_incremental"
        Me.CheckBox_incremental.Size = New System.Drawing.Size(82, 22)
        Me.CheckBox_incremental.TabIndex = 186
        Me.CheckBox_incremental.Text = "Incremental"
        Me.CheckBox_incremental.UseVisualStyleBackColor = True
        '
        'CheckBox_waiver
        '
        Me.CheckBox_waiver.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_waiver.Location = New System.Drawing.Point(453, 50)
        Me.CheckBox_waiver.Name = "CheckBox_waiver"
        Me.CheckBox_waiver.Size = New System.Drawing.Size(60, 22)
        Me.CheckBox_waiver.TabIndex = 185
        Me.CheckBox_waiver.Text = "Waiver"
        Me.CheckBox_waiver.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.Location = New System.Drawing.Point(688, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 184
        Me.Label4.Text = "SS:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox_Ymax
        '
        Me.TextBox_Ymax.Location = New System.Drawing.Point(583, 23)
        Me.TextBox_Ymax.MaxLength = 6
        Me.TextBox_Ymax.Name = "TextBox_Ymax"
        Me.TextBox_Ymax.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymax.TabIndex = 56
        '
        'TextBox_Ymin
        '
        Me.TextBox_Ymin.Location = New System.Drawing.Point(490, 23)
        Me.TextBox_Ymin.MaxLength = 6
        Me.TextBox_Ymin.Name = "TextBox_Ymin"
        Me.TextBox_Ymin.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Ymin.TabIndex = 54
        '
        'TextBox_Input
        '
        Me.TextBox_Input.BackColor = System.Drawing.Color.Navy
        Me.TextBox_Input.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_Input.Location = New System.Drawing.Point(2, 250)
        Me.TextBox_Input.MaxLength = 1000000000
        Me.TextBox_Input.Multiline = True
        Me.TextBox_Input.Name = "TextBox_Input"
        Me.TextBox_Input.ReadOnly = True
        Me.TextBox_Input.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Input.Size = New System.Drawing.Size(198, 243)
        Me.TextBox_Input.TabIndex = 0
        Me.TextBox_Input.WordWrap = False
        '
        'TextBox_Output
        '
        Me.TextBox_Output.BackColor = System.Drawing.Color.Navy
        Me.TextBox_Output.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox_Output.Location = New System.Drawing.Point(2, 506)
        Me.TextBox_Output.MaxLength = 1000000000
        Me.TextBox_Output.Multiline = True
        Me.TextBox_Output.Name = "TextBox_Output"
        Me.TextBox_Output.ReadOnly = True
        Me.TextBox_Output.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Output.Size = New System.Drawing.Size(198, 243)
        Me.TextBox_Output.TabIndex = 159
        Me.TextBox_Output.WordWrap = False
        '
        'TextBox_Xmax
        '
        Me.TextBox_Xmax.Location = New System.Drawing.Point(583, 1)
        Me.TextBox_Xmax.MaxLength = 6
        Me.TextBox_Xmax.Name = "TextBox_Xmax"
        Me.TextBox_Xmax.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmax.TabIndex = 52
        '
        'TextBox_Xmin
        '
        Me.TextBox_Xmin.Location = New System.Drawing.Point(490, 1)
        Me.TextBox_Xmin.MaxLength = 6
        Me.TextBox_Xmin.Name = "TextBox_Xmin"
        Me.TextBox_Xmin.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Xmin.TabIndex = 50
        '
        'ChartArea1
        '
        ChartArea1.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.All
        ChartArea1.AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisY2.IsStartedFromZero = False
        ChartArea1.AxisY2.MajorGrid.Enabled = False
        ChartArea1.AxisY2.MajorTickMark.Enabled = False
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea1.InnerPlotPosition.Auto = False
        ChartArea1.InnerPlotPosition.Height = 92.0!
        ChartArea1.InnerPlotPosition.Width = 90.0!
        ChartArea1.InnerPlotPosition.X = 6.0!
        ChartArea1.InnerPlotPosition.Y = 2.0!
        ChartArea1.Name = "CHA"
        ChartArea1.Position.Auto = False
        ChartArea1.Position.Height = 94.0!
        ChartArea1.Position.Width = 94.0!
        ChartArea1.Position.Y = 3.0!
        '
        'ChartArea2
        '
        ChartArea2.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.All
        ChartArea2.AlignWithChartArea = "CHA"
        ChartArea2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea2.InnerPlotPosition.Auto = False
        ChartArea2.InnerPlotPosition.Height = 92.0!
        ChartArea2.InnerPlotPosition.Width = 94.0!
        ChartArea2.InnerPlotPosition.X = 6.0!
        ChartArea2.InnerPlotPosition.Y = 2.0!
        ChartArea2.Name = "CHB"
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 94.0!
        ChartArea2.Position.Width = 94.0!
        ChartArea2.Position.Y = 3.0!
        '
        'ChartArea3
        '
        ChartArea3.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.All
        ChartArea3.AlignWithChartArea = "CHA"
        ChartArea3.AxisY2.IsStartedFromZero = False
        ChartArea3.AxisY2.MajorGrid.Enabled = False
        ChartArea3.AxisY2.MajorTickMark.Enabled = False
        ChartArea3.BackColor = System.Drawing.Color.Transparent
        ChartArea3.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea3.InnerPlotPosition.Auto = False
        ChartArea3.InnerPlotPosition.Height = 92.0!
        ChartArea3.InnerPlotPosition.Width = 94.0!
        ChartArea3.InnerPlotPosition.X = 6.0!
        ChartArea3.InnerPlotPosition.Y = 2.0!
        ChartArea3.Name = "CHC"
        ChartArea3.Position.Auto = False
        ChartArea3.Position.Height = 94.0!
        ChartArea3.Position.Width = 94.0!
        ChartArea3.Position.Y = 3.0!
        '
        'ChartArea4
        '
        ChartArea4.AlignmentOrientation = System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.All
        ChartArea4.AlignWithChartArea = "CHA"
        ChartArea4.BackColor = System.Drawing.Color.Transparent
        ChartArea4.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea4.InnerPlotPosition.Auto = False
        ChartArea4.InnerPlotPosition.Height = 92.0!
        ChartArea4.InnerPlotPosition.Width = 94.0!
        ChartArea4.InnerPlotPosition.X = 6.0!
        ChartArea4.InnerPlotPosition.Y = 2.0!
        ChartArea4.Name = "CHT"
        ChartArea4.Position.Auto = False
        ChartArea4.Position.Height = 94.0!
        ChartArea4.Position.Width = 94.0!
        ChartArea4.Position.Y = 3.0!
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.ChartAreas.Add(ChartArea2)
        Me.Chart1.ChartAreas.Add(ChartArea3)
        Me.Chart1.ChartAreas.Add(ChartArea4)

    End Sub


End Class
