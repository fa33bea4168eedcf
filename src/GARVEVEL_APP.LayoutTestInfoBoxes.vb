Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'TextBox_MGR_T2
        '
        Me.TextBox_MGR_T2.MaxLength = 6
        Me.TextBox_MGR_T2.Name = "TextBox_MGR_T2"
        Me.TextBox_MGR_T2.Size = New System.Drawing.Size(89, 20)
        Me.TextBox_MGR_T2.TabIndex = 259
        Me.TextBox_MGR_T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_MGR_T2, "Grain Weight")
        '
        'TextBox_TRIG_PORT_T2
        '
        Me.TextBox_TRIG_PORT_T2.Location = New System.Drawing.Point(1066, 30)
        Me.TextBox_TRIG_PORT_T2.MaxLength = 6
        Me.TextBox_TRIG_PORT_T2.Name = "TextBox_TRIG_PORT_T2"
        Me.TextBox_TRIG_PORT_T2.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TRIG_PORT_T2.TabIndex = 258
        Me.TextBox_TRIG_PORT_T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TRIG_PORT_T2, "Triggering Port")
        '
        'TextBox_TEST_N_T2
        '
        Me.TextBox_TEST_N_T2.Location = New System.Drawing.Point(1066, 4)
        Me.TextBox_TEST_N_T2.MaxLength = 6
        Me.TextBox_TEST_N_T2.Name = "TextBox_TEST_N_T2"
        Me.TextBox_TEST_N_T2.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TEST_N_T2.TabIndex = 257
        Me.TextBox_TEST_N_T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_N_T2, "Test ID/Number")
        '
        'TextBox_TEST_NAME_T2
        '
        Me.TextBox_TEST_NAME_T2.Location = New System.Drawing.Point(861, 56)
        Me.TextBox_TEST_NAME_T2.MaxLength = 6
        Me.TextBox_TEST_NAME_T2.Name = "TextBox_TEST_NAME_T2"
        Me.TextBox_TEST_NAME_T2.Size = New System.Drawing.Size(157, 20)
        Me.TextBox_TEST_NAME_T2.TabIndex = 256
        Me.TextBox_TEST_NAME_T2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_NAME_T2, "Test ID/Name")
        '
        'TextBox_NOTES_T3
        '
        Me.TextBox_NOTES_T3.Location = New System.Drawing.Point(1119, 4)
        Me.TextBox_NOTES_T3.MaxLength = 150000
        Me.TextBox_NOTES_T3.Multiline = True
        Me.TextBox_NOTES_T3.Name = "TextBox_NOTES_T3"
        Me.TextBox_NOTES_T3.Size = New System.Drawing.Size(230, 72)
        Me.TextBox_NOTES_T3.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.TextBox_NOTES_T3, "Additional Notes")
        '
        'TextBox_COEF_T_T3
        '
        Me.TextBox_COEF_T_T3.Location = New System.Drawing.Point(963, 30)
        Me.TextBox_COEF_T_T3.MaxLength = 6
        Me.TextBox_COEF_T_T3.Name = "TextBox_COEF_T_T3"
        Me.TextBox_COEF_T_T3.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_T_T3.TabIndex = 263
        Me.TextBox_COEF_T_T3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_T_T3, "Coefficient Temperature")
        '
        'TextBox_COEF_C_T3
        '
        Me.TextBox_COEF_C_T3.Location = New System.Drawing.Point(861, 30)
        Me.TextBox_COEF_C_T3.MaxLength = 6
        Me.TextBox_COEF_C_T3.Name = "TextBox_COEF_C_T3"
        Me.TextBox_COEF_C_T3.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_C_T3.TabIndex = 262
        Me.TextBox_COEF_C_T3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_C_T3, "Coefficient Port C")
        '
        'TextBox_COEF_B_T3
        '
        Me.TextBox_COEF_B_T3.Location = New System.Drawing.Point(963, 4)
        Me.TextBox_COEF_B_T3.MaxLength = 6
        Me.TextBox_COEF_B_T3.Name = "TextBox_COEF_B_T3"
        Me.TextBox_COEF_B_T3.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_B_T3.TabIndex = 261
        Me.TextBox_COEF_B_T3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_B_T3, "Coefficient Port B")
        '
        'TextBox_COEF_A_T3
        '
        Me.TextBox_COEF_A_T3.Location = New System.Drawing.Point(861, 4)
        Me.TextBox_COEF_A_T3.MaxLength = 6
        Me.TextBox_COEF_A_T3.Name = "TextBox_COEF_A_T3"
        Me.TextBox_COEF_A_T3.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_A_T3.TabIndex = 260
        Me.TextBox_COEF_A_T3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_A_T3, "Coefficient Port A")
        '
        'TextBox_MGR_T3
        '
        Me.TextBox_MGR_T3.Location = New System.Drawing.Point(1024, 56)
        Me.TextBox_MGR_T3.MaxLength = 6
        Me.TextBox_MGR_T3.Name = "TextBox_MGR_T3"
        Me.TextBox_MGR_T3.Size = New System.Drawing.Size(89, 20)
        Me.TextBox_MGR_T3.TabIndex = 259
        Me.TextBox_MGR_T3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_MGR_T3, "Grain Weight")
        '
        'TextBox_TRIG_PORT_T3
        '
        Me.TextBox_TRIG_PORT_T3.Location = New System.Drawing.Point(1066, 30)
        Me.TextBox_TRIG_PORT_T3.MaxLength = 6
        Me.TextBox_TRIG_PORT_T3.Name = "TextBox_TRIG_PORT_T3"
        Me.TextBox_TRIG_PORT_T3.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TRIG_PORT_T3.TabIndex = 258
        Me.TextBox_TRIG_PORT_T3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TRIG_PORT_T3, "Triggering Port")
        '
        'TextBox_TEST_N_T3
        '
        Me.TextBox_TEST_N_T3.Location = New System.Drawing.Point(1066, 4)
        Me.TextBox_TEST_N_T3.MaxLength = 6
        Me.TextBox_TEST_N_T3.Name = "TextBox_TEST_N_T3"
        Me.TextBox_TEST_N_T3.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TEST_N_T3.TabIndex = 257
        Me.TextBox_TEST_N_T3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_N_T3, "Test ID/Number")
        '
        'TextBox_TEST_NAME_T3
        '
        Me.TextBox_TEST_NAME_T3.Location = New System.Drawing.Point(861, 56)
        Me.TextBox_TEST_NAME_T3.MaxLength = 6
        Me.TextBox_TEST_NAME_T3.Name = "TextBox_TEST_NAME_T3"
        Me.TextBox_TEST_NAME_T3.Size = New System.Drawing.Size(157, 20)
        Me.TextBox_TEST_NAME_T3.TabIndex = 256
        Me.TextBox_TEST_NAME_T3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_NAME_T3, "Test ID/Name")
        '
        'TextBox_NOTES_T4
        '
        Me.TextBox_NOTES_T4.Location = New System.Drawing.Point(1119, 4)
        Me.TextBox_NOTES_T4.MaxLength = 150000
        Me.TextBox_NOTES_T4.Multiline = True
        Me.TextBox_NOTES_T4.Name = "TextBox_NOTES_T4"
        Me.TextBox_NOTES_T4.Size = New System.Drawing.Size(230, 72)
        Me.TextBox_NOTES_T4.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.TextBox_NOTES_T4, "Additional Notes")
        '
        'TextBox_COEF_T_T4
        '
        Me.TextBox_COEF_T_T4.Location = New System.Drawing.Point(963, 30)
        Me.TextBox_COEF_T_T4.MaxLength = 6
        Me.TextBox_COEF_T_T4.Name = "TextBox_COEF_T_T4"
        Me.TextBox_COEF_T_T4.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_T_T4.TabIndex = 263
        Me.TextBox_COEF_T_T4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_T_T4, "Coefficient Temperature")
        '
        'TextBox_COEF_C_T4
        '
        Me.TextBox_COEF_C_T4.Location = New System.Drawing.Point(861, 30)
        Me.TextBox_COEF_C_T4.MaxLength = 6
        Me.TextBox_COEF_C_T4.Name = "TextBox_COEF_C_T4"
        Me.TextBox_COEF_C_T4.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_C_T4.TabIndex = 262
        Me.TextBox_COEF_C_T4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_C_T4, "Coefficient Port C")
        '
        'TextBox_COEF_B_T4
        '
        Me.TextBox_COEF_B_T4.Location = New System.Drawing.Point(963, 4)
        Me.TextBox_COEF_B_T4.MaxLength = 6
        Me.TextBox_COEF_B_T4.Name = "TextBox_COEF_B_T4"
        Me.TextBox_COEF_B_T4.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_B_T4.TabIndex = 261
        Me.TextBox_COEF_B_T4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_B_T4, "Coefficient Port B")
        '
        'TextBox_COEF_A_T4
        '
        Me.TextBox_COEF_A_T4.Location = New System.Drawing.Point(861, 4)
        Me.TextBox_COEF_A_T4.MaxLength = 6
        Me.TextBox_COEF_A_T4.Name = "TextBox_COEF_A_T4"
        Me.TextBox_COEF_A_T4.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_A_T4.TabIndex = 260
        Me.TextBox_COEF_A_T4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_A_T4, "Coefficient Port A")
        '
        'TextBox_MGR_T4
        '
        Me.TextBox_MGR_T4.Location = New System.Drawing.Point(1024, 56)
        Me.TextBox_MGR_T4.MaxLength = 6
        Me.TextBox_MGR_T4.Name = "TextBox_MGR_T4"
        Me.TextBox_MGR_T4.Size = New System.Drawing.Size(89, 20)
        Me.TextBox_MGR_T4.TabIndex = 259
        Me.TextBox_MGR_T4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_MGR_T4, "Grain Weight")
        '
        'TextBox_TRIG_PORT_T4
        '
        Me.TextBox_TRIG_PORT_T4.Location = New System.Drawing.Point(1066, 30)
        Me.TextBox_TRIG_PORT_T4.MaxLength = 6
        Me.TextBox_TRIG_PORT_T4.Name = "TextBox_TRIG_PORT_T4"
        Me.TextBox_TRIG_PORT_T4.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TRIG_PORT_T4.TabIndex = 258
        Me.TextBox_TRIG_PORT_T4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TRIG_PORT_T4, "Triggering Port")
        '
        'TextBox_TEST_N_T4
        '
        Me.TextBox_TEST_N_T4.Location = New System.Drawing.Point(1066, 4)
        Me.TextBox_TEST_N_T4.MaxLength = 6
        Me.TextBox_TEST_N_T4.Name = "TextBox_TEST_N_T4"
        Me.TextBox_TEST_N_T4.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TEST_N_T4.TabIndex = 257
        Me.TextBox_TEST_N_T4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_N_T4, "Test ID/Number")
        '
        'TextBox_TEST_NAME_T4
        '
        Me.TextBox_TEST_NAME_T4.Location = New System.Drawing.Point(861, 56)
        Me.TextBox_TEST_NAME_T4.MaxLength = 6
        Me.TextBox_TEST_NAME_T4.Name = "TextBox_TEST_NAME_T4"
        Me.TextBox_TEST_NAME_T4.Size = New System.Drawing.Size(157, 20)
        Me.TextBox_TEST_NAME_T4.TabIndex = 256
        Me.TextBox_TEST_NAME_T4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_NAME_T4, "Test ID/Name")
        '
        'TextBox_NOTES_T5
        '
        Me.TextBox_NOTES_T5.Location = New System.Drawing.Point(1119, 4)
        Me.TextBox_NOTES_T5.MaxLength = 150000
        Me.TextBox_NOTES_T5.Multiline = True
        Me.TextBox_NOTES_T5.Name = "TextBox_NOTES_T5"
        Me.TextBox_NOTES_T5.Size = New System.Drawing.Size(230, 72)
        Me.TextBox_NOTES_T5.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.TextBox_NOTES_T5, "Additional Notes")
        '
        'TextBox_COEF_T_T5
        '
        Me.TextBox_COEF_T_T5.Location = New System.Drawing.Point(963, 30)
        Me.TextBox_COEF_T_T5.MaxLength = 6
        Me.TextBox_COEF_T_T5.Name = "TextBox_COEF_T_T5"
        Me.TextBox_COEF_T_T5.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_T_T5.TabIndex = 263
        Me.TextBox_COEF_T_T5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_T_T5, "Coefficient Temperature")
        '
        'TextBox_COEF_C_T5
        '
        Me.TextBox_COEF_C_T5.Location = New System.Drawing.Point(861, 30)
        Me.TextBox_COEF_C_T5.MaxLength = 6
        Me.TextBox_COEF_C_T5.Name = "TextBox_COEF_C_T5"
        Me.TextBox_COEF_C_T5.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_C_T5.TabIndex = 262
        Me.TextBox_COEF_C_T5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_C_T5, "Coefficient Port C")
        '
        'TextBox_COEF_B_T5
        '
        Me.TextBox_COEF_B_T5.Location = New System.Drawing.Point(963, 4)
        Me.TextBox_COEF_B_T5.MaxLength = 6
        Me.TextBox_COEF_B_T5.Name = "TextBox_COEF_B_T5"
        Me.TextBox_COEF_B_T5.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_B_T5.TabIndex = 261
        Me.TextBox_COEF_B_T5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_B_T5, "Coefficient Port B")
        '
        'TextBox_COEF_A_T5
        '
        Me.TextBox_COEF_A_T5.Location = New System.Drawing.Point(861, 4)
        Me.TextBox_COEF_A_T5.MaxLength = 6
        Me.TextBox_COEF_A_T5.Name = "TextBox_COEF_A_T5"
        Me.TextBox_COEF_A_T5.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_A_T5.TabIndex = 260
        Me.TextBox_COEF_A_T5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_A_T5, "Coefficient Port A")
        '
        'TextBox_MGR_T5
        '
        Me.TextBox_MGR_T5.Location = New System.Drawing.Point(1024, 56)
        Me.TextBox_MGR_T5.MaxLength = 6
        Me.TextBox_MGR_T5.Name = "TextBox_MGR_T5"
        Me.TextBox_MGR_T5.Size = New System.Drawing.Size(89, 20)
        Me.TextBox_MGR_T5.TabIndex = 259
        Me.TextBox_MGR_T5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_MGR_T5, "Grain Weight")
        '
        'TextBox_TRIG_PORT_T5
        '
        Me.TextBox_TRIG_PORT_T5.Location = New System.Drawing.Point(1066, 30)
        Me.TextBox_TRIG_PORT_T5.MaxLength = 6
        Me.TextBox_TRIG_PORT_T5.Name = "TextBox_TRIG_PORT_T5"
        Me.TextBox_TRIG_PORT_T5.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TRIG_PORT_T5.TabIndex = 258
        Me.TextBox_TRIG_PORT_T5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TRIG_PORT_T5, "Triggering Port")
        '
        'TextBox_TEST_N_T5
        '
        Me.TextBox_TEST_N_T5.Location = New System.Drawing.Point(1066, 4)
        Me.TextBox_TEST_N_T5.MaxLength = 6
        Me.TextBox_TEST_N_T5.Name = "TextBox_TEST_N_T5"
        Me.TextBox_TEST_N_T5.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TEST_N_T5.TabIndex = 257
        Me.TextBox_TEST_N_T5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_N_T5, "Test ID/Number")
        '
        'TextBox_TEST_NAME_T5
        '
        Me.TextBox_TEST_NAME_T5.Location = New System.Drawing.Point(861, 56)
        Me.TextBox_TEST_NAME_T5.MaxLength = 6
        Me.TextBox_TEST_NAME_T5.Name = "TextBox_TEST_NAME_T5"
        Me.TextBox_TEST_NAME_T5.Size = New System.Drawing.Size(157, 20)
        Me.TextBox_TEST_NAME_T5.TabIndex = 256
        Me.TextBox_TEST_NAME_T5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_NAME_T5, "Test ID/Name")
        '
        'TextBox_NOTES_T6
        '
        Me.TextBox_NOTES_T6.Location = New System.Drawing.Point(1119, 4)
        Me.TextBox_NOTES_T6.MaxLength = 150000
        Me.TextBox_NOTES_T6.Multiline = True
        Me.TextBox_NOTES_T6.Name = "TextBox_NOTES_T6"
        Me.TextBox_NOTES_T6.Size = New System.Drawing.Size(230, 72)
        Me.TextBox_NOTES_T6.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.TextBox_NOTES_T6, "Additional Notes")
        '
        'TextBox_COEF_T_T6
        '
        Me.TextBox_COEF_T_T6.Location = New System.Drawing.Point(963, 30)
        Me.TextBox_COEF_T_T6.MaxLength = 6
        Me.TextBox_COEF_T_T6.Name = "TextBox_COEF_T_T6"
        Me.TextBox_COEF_T_T6.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_T_T6.TabIndex = 263
        Me.TextBox_COEF_T_T6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_T_T6, "Coefficient Temperature")
        '
        'TextBox_COEF_C_T6
        '
        Me.TextBox_COEF_C_T6.Location = New System.Drawing.Point(861, 30)
        Me.TextBox_COEF_C_T6.MaxLength = 6
        Me.TextBox_COEF_C_T6.Name = "TextBox_COEF_C_T6"
        Me.TextBox_COEF_C_T6.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_C_T6.TabIndex = 262
        Me.TextBox_COEF_C_T6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_C_T6, "Coefficient Port C")
        '
        'TextBox_COEF_B_T6
        '
        Me.TextBox_COEF_B_T6.Location = New System.Drawing.Point(963, 4)
        Me.TextBox_COEF_B_T6.MaxLength = 6
        Me.TextBox_COEF_B_T6.Name = "TextBox_COEF_B_T6"
        Me.TextBox_COEF_B_T6.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_B_T6.TabIndex = 261
        Me.TextBox_COEF_B_T6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_B_T6, "Coefficient Port B")
        '
        'TextBox_COEF_A_T6
        '
        Me.TextBox_COEF_A_T6.Location = New System.Drawing.Point(861, 4)
        Me.TextBox_COEF_A_T6.MaxLength = 6
        Me.TextBox_COEF_A_T6.Name = "TextBox_COEF_A_T6"
        Me.TextBox_COEF_A_T6.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_A_T6.TabIndex = 260
        Me.TextBox_COEF_A_T6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_A_T6, "Coefficient Port A")
        '
        'TextBox_MGR_T6
        '
        Me.TextBox_MGR_T6.Location = New System.Drawing.Point(1024, 56)
        Me.TextBox_MGR_T6.MaxLength = 6
        Me.TextBox_MGR_T6.Name = "TextBox_MGR_T6"
        Me.TextBox_MGR_T6.Size = New System.Drawing.Size(89, 20)
        Me.TextBox_MGR_T6.TabIndex = 259
        Me.TextBox_MGR_T6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_MGR_T6, "Grain Weight")
        '
        'TextBox_TRIG_PORT_T6
        '
        Me.TextBox_TRIG_PORT_T6.Location = New System.Drawing.Point(1066, 30)
        Me.TextBox_TRIG_PORT_T6.MaxLength = 6
        Me.TextBox_TRIG_PORT_T6.Name = "TextBox_TRIG_PORT_T6"
        Me.TextBox_TRIG_PORT_T6.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TRIG_PORT_T6.TabIndex = 258
        Me.TextBox_TRIG_PORT_T6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TRIG_PORT_T6, "Triggering Port")
        '
        'TextBox_TEST_N_T6
        '
        Me.TextBox_TEST_N_T6.Location = New System.Drawing.Point(1066, 4)
        Me.TextBox_TEST_N_T6.MaxLength = 6
        Me.TextBox_TEST_N_T6.Name = "TextBox_TEST_N_T6"
        Me.TextBox_TEST_N_T6.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TEST_N_T6.TabIndex = 257
        Me.TextBox_TEST_N_T6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_N_T6, "Test ID/Number")
        '
        'TextBox_TEST_NAME_T6
        '
        Me.TextBox_TEST_NAME_T6.Location = New System.Drawing.Point(861, 56)
        Me.TextBox_TEST_NAME_T6.MaxLength = 6
        Me.TextBox_TEST_NAME_T6.Name = "TextBox_TEST_NAME_T6"
        Me.TextBox_TEST_NAME_T6.Size = New System.Drawing.Size(157, 20)
        Me.TextBox_TEST_NAME_T6.TabIndex = 256
        Me.TextBox_TEST_NAME_T6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_NAME_T6, "Test ID/Name")
        '
        'TextBox_NOTES_T7
        '
        Me.TextBox_NOTES_T7.Location = New System.Drawing.Point(1119, 4)
        Me.TextBox_NOTES_T7.MaxLength = 150000
        Me.TextBox_NOTES_T7.Multiline = True
        Me.TextBox_NOTES_T7.Name = "TextBox_NOTES_T7"
        Me.TextBox_NOTES_T7.Size = New System.Drawing.Size(230, 72)
        Me.TextBox_NOTES_T7.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.TextBox_NOTES_T7, "Additional Notes")
        '
        'TextBox_COEF_T_T7
        '
        Me.TextBox_COEF_T_T7.Location = New System.Drawing.Point(963, 30)
        Me.TextBox_COEF_T_T7.MaxLength = 6
        Me.TextBox_COEF_T_T7.Name = "TextBox_COEF_T_T7"
        Me.TextBox_COEF_T_T7.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_T_T7.TabIndex = 263
        Me.TextBox_COEF_T_T7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_T_T7, "Coefficient Temperature")
        '
        'TextBox_COEF_C_T7
        '
        Me.TextBox_COEF_C_T7.Location = New System.Drawing.Point(861, 30)
        Me.TextBox_COEF_C_T7.MaxLength = 6
        Me.TextBox_COEF_C_T7.Name = "TextBox_COEF_C_T7"
        Me.TextBox_COEF_C_T7.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_C_T7.TabIndex = 262
        Me.TextBox_COEF_C_T7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_C_T7, "Coefficient Port C")
        '
        'TextBox_COEF_B_T7
        '
        Me.TextBox_COEF_B_T7.Location = New System.Drawing.Point(963, 4)
        Me.TextBox_COEF_B_T7.MaxLength = 6
        Me.TextBox_COEF_B_T7.Name = "TextBox_COEF_B_T7"
        Me.TextBox_COEF_B_T7.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_B_T7.TabIndex = 261
        Me.TextBox_COEF_B_T7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_B_T7, "Coefficient Port B")
        '
        'TextBox_COEF_A_T7
        '
        Me.TextBox_COEF_A_T7.Location = New System.Drawing.Point(861, 4)
        Me.TextBox_COEF_A_T7.MaxLength = 6
        Me.TextBox_COEF_A_T7.Name = "TextBox_COEF_A_T7"
        Me.TextBox_COEF_A_T7.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_A_T7.TabIndex = 260
        Me.TextBox_COEF_A_T7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_A_T7, "Coefficient Port A")
        '
        'TextBox_MGR_T7
        '
        Me.TextBox_MGR_T7.Location = New System.Drawing.Point(1024, 56)
        Me.TextBox_MGR_T7.MaxLength = 6
        Me.TextBox_MGR_T7.Name = "TextBox_MGR_T7"
        Me.TextBox_MGR_T7.Size = New System.Drawing.Size(89, 20)
        Me.TextBox_MGR_T7.TabIndex = 259
        Me.TextBox_MGR_T7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_MGR_T7, "Grain Weight")
        '
        'TextBox_TRIG_PORT_T7
        '
        Me.TextBox_TRIG_PORT_T7.Location = New System.Drawing.Point(1066, 30)
        Me.TextBox_TRIG_PORT_T7.MaxLength = 6
        Me.TextBox_TRIG_PORT_T7.Name = "TextBox_TRIG_PORT_T7"
        Me.TextBox_TRIG_PORT_T7.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TRIG_PORT_T7.TabIndex = 258
        Me.TextBox_TRIG_PORT_T7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TRIG_PORT_T7, "Triggering Port")
        '
        'TextBox_TEST_N_T7
        '
        Me.TextBox_TEST_N_T7.Location = New System.Drawing.Point(1066, 4)
        Me.TextBox_TEST_N_T7.MaxLength = 6
        Me.TextBox_TEST_N_T7.Name = "TextBox_TEST_N_T7"
        Me.TextBox_TEST_N_T7.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TEST_N_T7.TabIndex = 257
        Me.TextBox_TEST_N_T7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_N_T7, "Test ID/Number")
        '
        'TextBox_TEST_NAME_T7
        '
        Me.TextBox_TEST_NAME_T7.Location = New System.Drawing.Point(861, 56)
        Me.TextBox_TEST_NAME_T7.MaxLength = 6
        Me.TextBox_TEST_NAME_T7.Name = "TextBox_TEST_NAME_T7"
        Me.TextBox_TEST_NAME_T7.Size = New System.Drawing.Size(157, 20)
        Me.TextBox_TEST_NAME_T7.TabIndex = 256
        Me.TextBox_TEST_NAME_T7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_NAME_T7, "Test ID/Name")
        '
        'TextBox_NOTES_T8
        '
        Me.TextBox_NOTES_T8.Location = New System.Drawing.Point(1119, 4)
        Me.TextBox_NOTES_T8.MaxLength = 150000
        Me.TextBox_NOTES_T8.Multiline = True
        Me.TextBox_NOTES_T8.Name = "TextBox_NOTES_T8"
        Me.TextBox_NOTES_T8.Size = New System.Drawing.Size(230, 72)
        Me.TextBox_NOTES_T8.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.TextBox_NOTES_T8, "Additional Notes")
        '
        'TextBox_COEF_T_T8
        '
        Me.TextBox_COEF_T_T8.Location = New System.Drawing.Point(963, 30)
        Me.TextBox_COEF_T_T8.MaxLength = 6
        Me.TextBox_COEF_T_T8.Name = "TextBox_COEF_T_T8"
        Me.TextBox_COEF_T_T8.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_T_T8.TabIndex = 263
        Me.TextBox_COEF_T_T8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_T_T8, "Coefficient Temperature")
        '
        'TextBox_COEF_C_T8
        '
        Me.TextBox_COEF_C_T8.Location = New System.Drawing.Point(861, 30)
        Me.TextBox_COEF_C_T8.MaxLength = 6
        Me.TextBox_COEF_C_T8.Name = "TextBox_COEF_C_T8"
        Me.TextBox_COEF_C_T8.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_C_T8.TabIndex = 262
        Me.TextBox_COEF_C_T8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_C_T8, "Coefficient Port C")
        '
        'TextBox_COEF_B_T8
        '
        Me.TextBox_COEF_B_T8.Location = New System.Drawing.Point(963, 4)
        Me.TextBox_COEF_B_T8.MaxLength = 6
        Me.TextBox_COEF_B_T8.Name = "TextBox_COEF_B_T8"
        Me.TextBox_COEF_B_T8.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_B_T8.TabIndex = 261
        Me.TextBox_COEF_B_T8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_B_T8, "Coefficient Port B")
        '
        'TextBox_COEF_A_T8
        '
        Me.TextBox_COEF_A_T8.Location = New System.Drawing.Point(861, 4)
        Me.TextBox_COEF_A_T8.MaxLength = 6
        Me.TextBox_COEF_A_T8.Name = "TextBox_COEF_A_T8"
        Me.TextBox_COEF_A_T8.Size = New System.Drawing.Size(84, 20)
        Me.TextBox_COEF_A_T8.TabIndex = 260
        Me.TextBox_COEF_A_T8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_COEF_A_T8, "Coefficient Port A")
        '
        'TextBox_MGR_T8
        '
        Me.TextBox_MGR_T8.Location = New System.Drawing.Point(1024, 56)
        Me.TextBox_MGR_T8.MaxLength = 6
        Me.TextBox_MGR_T8.Name = "TextBox_MGR_T8"
        Me.TextBox_MGR_T8.Size = New System.Drawing.Size(89, 20)
        Me.TextBox_MGR_T8.TabIndex = 259
        Me.TextBox_MGR_T8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_MGR_T8, "Grain Weight")
        '
        'TextBox_TRIG_PORT_T8
        '
        Me.TextBox_TRIG_PORT_T8.Location = New System.Drawing.Point(1066, 30)
        Me.TextBox_TRIG_PORT_T8.MaxLength = 6
        Me.TextBox_TRIG_PORT_T8.Name = "TextBox_TRIG_PORT_T8"
        Me.TextBox_TRIG_PORT_T8.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TRIG_PORT_T8.TabIndex = 258
        Me.TextBox_TRIG_PORT_T8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TRIG_PORT_T8, "Triggering Port")
        '
        'TextBox_TEST_N_T8
        '
        Me.TextBox_TEST_N_T8.Location = New System.Drawing.Point(1066, 4)
        Me.TextBox_TEST_N_T8.MaxLength = 6
        Me.TextBox_TEST_N_T8.Name = "TextBox_TEST_N_T8"
        Me.TextBox_TEST_N_T8.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_TEST_N_T8.TabIndex = 257
        Me.TextBox_TEST_N_T8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_N_T8, "Test ID/Number")
        '
        'TextBox_TEST_NAME_T8
        '
        Me.TextBox_TEST_NAME_T8.Location = New System.Drawing.Point(861, 56)
        Me.TextBox_TEST_NAME_T8.MaxLength = 6
        Me.TextBox_TEST_NAME_T8.Name = "TextBox_TEST_NAME_T8"
        Me.TextBox_TEST_NAME_T8.Size = New System.Drawing.Size(157, 20)
        Me.TextBox_TEST_NAME_T8.TabIndex = 256
        Me.TextBox_TEST_NAME_T8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_TEST_NAME_T8, "Test ID/Name")
        '
        'TextBox_steady_state
        '
        Me.TextBox_steady_state.Location = New System.Drawing.Point(712, 51)
        Me.TextBox_steady_state.MaxLength = 6
        Me.TextBox_steady_state.Name = "TextBox_steady_state"
        Me.TextBox_steady_state.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_steady_state.TabIndex = 183
        Me.TextBox_steady_state.Text = "0.25"
        Me.ToolTip1.SetToolTip(Me.TextBox_steady_state, "Steady State ")
        '
        'TextBox_increments
        '
        Me.TextBox_increments.Location = New System.Drawing.Point(641, 51)
        Me.TextBox_increments.MaxLength = 6
        Me.TextBox_increments.Name = "TextBox_increments"
        Me.TextBox_increments.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_increments.TabIndex = 182
        Me.TextBox_increments.Text = "3"
        Me.ToolTip1.SetToolTip(Me.TextBox_increments, "the number of increments to be used (between 2 and 10)")
        '
        'TextBox_waiver
        '
        Me.TextBox_waiver.Location = New System.Drawing.Point(515, 51)
        Me.TextBox_waiver.MaxLength = 6
        Me.TextBox_waiver.Name = "TextBox_waiver"
        Me.TextBox_waiver.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_waiver.TabIndex = 181
        Me.TextBox_waiver.Text = "0.5"
        Me.ToolTip1.SetToolTip(Me.TextBox_waiver, "the value of the waiver in Newtons")
        '
        'TextBox_ENG_NOTES
        '
        Me.TextBox_ENG_NOTES.Location = New System.Drawing.Point(1103, 19)
        Me.TextBox_ENG_NOTES.Multiline = True
        Me.TextBox_ENG_NOTES.Name = "TextBox_ENG_NOTES"
        Me.TextBox_ENG_NOTES.Size = New System.Drawing.Size(243, 53)
        Me.TextBox_ENG_NOTES.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.TextBox_ENG_NOTES, "Additional Notes")
        '
        'TextBox_ENG_MAN
        '
        Me.TextBox_ENG_MAN.Location = New System.Drawing.Point(951, 52)
        Me.TextBox_ENG_MAN.Name = "TextBox_ENG_MAN"
        Me.TextBox_ENG_MAN.Size = New System.Drawing.Size(132, 20)
        Me.TextBox_ENG_MAN.TabIndex = 75
        Me.TextBox_ENG_MAN.Text = "GARVEVEL"
        Me.TextBox_ENG_MAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_ENG_MAN, "This is a text string indicating the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "manufacturer of the engine. This can " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be any contiguous string of text w/o spaces.")
        '
        'TextBox_ENG_MMO
        '
        Me.TextBox_ENG_MMO.Location = New System.Drawing.Point(848, 52)
        Me.TextBox_ENG_MMO.Name = "TextBox_ENG_MMO"
        Me.TextBox_ENG_MMO.Size = New System.Drawing.Size(85, 20)
        Me.TextBox_ENG_MMO.TabIndex = 73
        Me.TextBox_ENG_MMO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_ENG_MMO, "The total weight of the engine including the propellant in grams")
        '
        'TextBox_ENG_MGR
        '
        Me.TextBox_ENG_MGR.Location = New System.Drawing.Point(745, 52)
        Me.TextBox_ENG_MGR.Name = "TextBox_ENG_MGR"
        Me.TextBox_ENG_MGR.Size = New System.Drawing.Size(85, 20)
        Me.TextBox_ENG_MGR.TabIndex = 72
        Me.TextBox_ENG_MGR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_ENG_MGR, "The mass of the propellant in grams")
        '
        'TextBox_ENG_DELAYS
        '
        Me.TextBox_ENG_DELAYS.Location = New System.Drawing.Point(642, 52)
        Me.TextBox_ENG_DELAYS.Name = "TextBox_ENG_DELAYS"
        Me.TextBox_ENG_DELAYS.Size = New System.Drawing.Size(85, 20)
        Me.TextBox_ENG_DELAYS.TabIndex = 71
        Me.TextBox_ENG_DELAYS.Text = "100"
        Me.TextBox_ENG_DELAYS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_ENG_DELAYS, "available ejection delays. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Each delay time is delimited " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by a dash (‘-’) charact" &
                "er " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Example: 0-3-5-7 )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Leave 100 if unused")
        '
        'TextBox_ENG_LENGTH
        '
        Me.TextBox_ENG_LENGTH.Location = New System.Drawing.Point(539, 52)
        Me.TextBox_ENG_LENGTH.Name = "TextBox_ENG_LENGTH"
        Me.TextBox_ENG_LENGTH.Size = New System.Drawing.Size(85, 20)
        Me.TextBox_ENG_LENGTH.TabIndex = 70
        Me.TextBox_ENG_LENGTH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_ENG_LENGTH, "Motor casing length in mm")
        '
        'TextBox_ENG_DIAMETER
        '
        Me.TextBox_ENG_DIAMETER.Location = New System.Drawing.Point(436, 52)
        Me.TextBox_ENG_DIAMETER.Name = "TextBox_ENG_DIAMETER"
        Me.TextBox_ENG_DIAMETER.Size = New System.Drawing.Size(85, 20)
        Me.TextBox_ENG_DIAMETER.TabIndex = 65
        Me.TextBox_ENG_DIAMETER.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_ENG_DIAMETER, "Motor casing diameter in mm")
        '
        'TextBox_ENG_CODE
        '
        Me.TextBox_ENG_CODE.Location = New System.Drawing.Point(333, 52)
        Me.TextBox_ENG_CODE.Name = "TextBox_ENG_CODE"
        Me.TextBox_ENG_CODE.Size = New System.Drawing.Size(85, 20)
        Me.TextBox_ENG_CODE.TabIndex = 63
        Me.TextBox_ENG_CODE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox_ENG_CODE, "Motor Code or Name")
        '
        'Button_Create_ENG
        '
        Me.Button_Create_ENG.BackColor = System.Drawing.Color.White
        Me.Button_Create_ENG.Location = New System.Drawing.Point(232, 7)
        Me.Button_Create_ENG.Name = "Button_Create_ENG"
        Me.Button_Create_ENG.Size = New System.Drawing.Size(85, 28)
        Me.Button_Create_ENG.TabIndex = 60
        Me.Button_Create_ENG.Text = "CREATE ENG"
        Me.ToolTip1.SetToolTip(Me.Button_Create_ENG, "Will create RockSim engine file")
        Me.Button_Create_ENG.UseVisualStyleBackColor = False
        '
        'Button_ENG_T1
        '
        Me.Button_ENG_T1.BackColor = System.Drawing.Color.White
        Me.Button_ENG_T1.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_ENG_T1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_ENG_T1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_ENG_T1.Location = New System.Drawing.Point(74, 49)
        Me.Button_ENG_T1.Name = "Button_ENG_T1"
        Me.Button_ENG_T1.Size = New System.Drawing.Size(53, 22)
        Me.Button_ENG_T1.TabIndex = 225
        Me.Button_ENG_T1.Text = "ENG"
        Me.ToolTip1.SetToolTip(Me.Button_ENG_T1, "Export data to create Rocket Motor Data File")
        Me.Button_ENG_T1.UseVisualStyleBackColor = False
        '
        'Button_ENG_T2
        '
        Me.Button_ENG_T2.BackColor = System.Drawing.Color.White
        Me.Button_ENG_T2.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_ENG_T2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_ENG_T2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_ENG_T2.Location = New System.Drawing.Point(74, 49)
        Me.Button_ENG_T2.Name = "Button_ENG_T2"
        Me.Button_ENG_T2.Size = New System.Drawing.Size(53, 22)
        Me.Button_ENG_T2.TabIndex = 273
        Me.Button_ENG_T2.Text = "ENG"
        Me.ToolTip1.SetToolTip(Me.Button_ENG_T2, "Export data to create Rocket Motor Data File")
        Me.Button_ENG_T2.UseVisualStyleBackColor = False
        '
        'Button_ENG_T3
        '
        Me.Button_ENG_T3.BackColor = System.Drawing.Color.White
        Me.Button_ENG_T3.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_ENG_T3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_ENG_T3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_ENG_T3.Location = New System.Drawing.Point(74, 49)
        Me.Button_ENG_T3.Name = "Button_ENG_T3"
        Me.Button_ENG_T3.Size = New System.Drawing.Size(53, 22)
        Me.Button_ENG_T3.TabIndex = 273
        Me.Button_ENG_T3.Text = "ENG"
        Me.ToolTip1.SetToolTip(Me.Button_ENG_T3, "Export data to create Rocket Motor Data File")
        Me.Button_ENG_T3.UseVisualStyleBackColor = False
        '
        'Button_ENG_T4
        '
        Me.Button_ENG_T4.BackColor = System.Drawing.Color.White
        Me.Button_ENG_T4.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_ENG_T4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_ENG_T4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_ENG_T4.Location = New System.Drawing.Point(74, 49)
        Me.Button_ENG_T4.Name = "Button_ENG_T4"
        Me.Button_ENG_T4.Size = New System.Drawing.Size(53, 22)
        Me.Button_ENG_T4.TabIndex = 273
        Me.Button_ENG_T4.Text = "ENG"
        Me.ToolTip1.SetToolTip(Me.Button_ENG_T4, "Export data to create Rocket Motor Data File")
        Me.Button_ENG_T4.UseVisualStyleBackColor = False
        '
        'Button_ENG_T5
        '
        Me.Button_ENG_T5.BackColor = System.Drawing.Color.White
        Me.Button_ENG_T5.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_ENG_T5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_ENG_T5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_ENG_T5.Location = New System.Drawing.Point(74, 49)
        Me.Button_ENG_T5.Name = "Button_ENG_T5"
        Me.Button_ENG_T5.Size = New System.Drawing.Size(53, 22)
        Me.Button_ENG_T5.TabIndex = 273
        Me.Button_ENG_T5.Text = "ENG"
        Me.ToolTip1.SetToolTip(Me.Button_ENG_T5, "Export data to create Rocket Motor Data File")
        Me.Button_ENG_T5.UseVisualStyleBackColor = False
        '
        'Button_ENG_T6
        '
        Me.Button_ENG_T6.BackColor = System.Drawing.Color.White
        Me.Button_ENG_T6.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_ENG_T6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_ENG_T6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_ENG_T6.Location = New System.Drawing.Point(74, 49)
        Me.Button_ENG_T6.Name = "Button_ENG_T6"
        Me.Button_ENG_T6.Size = New System.Drawing.Size(53, 22)
        Me.Button_ENG_T6.TabIndex = 273
        Me.Button_ENG_T6.Text = "ENG"
        Me.ToolTip1.SetToolTip(Me.Button_ENG_T6, "Export data to create Rocket Motor Data File")
        Me.Button_ENG_T6.UseVisualStyleBackColor = False
        '
        'Button_ENG_T7
        '
        Me.Button_ENG_T7.BackColor = System.Drawing.Color.White
        Me.Button_ENG_T7.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_ENG_T7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_ENG_T7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_ENG_T7.Location = New System.Drawing.Point(74, 49)
        Me.Button_ENG_T7.Name = "Button_ENG_T7"
        Me.Button_ENG_T7.Size = New System.Drawing.Size(53, 22)
        Me.Button_ENG_T7.TabIndex = 273
        Me.Button_ENG_T7.Text = "ENG"
        Me.ToolTip1.SetToolTip(Me.Button_ENG_T7, "Export data to create Rocket Motor Data File")
        Me.Button_ENG_T7.UseVisualStyleBackColor = False
        '
        'Button_ENG_T8
        '
        Me.Button_ENG_T8.BackColor = System.Drawing.Color.White
        Me.Button_ENG_T8.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_ENG_T8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_ENG_T8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_ENG_T8.Location = New System.Drawing.Point(74, 49)
        Me.Button_ENG_T8.Name = "Button_ENG_T8"
        Me.Button_ENG_T8.Size = New System.Drawing.Size(53, 22)
        Me.Button_ENG_T8.TabIndex = 273
        Me.Button_ENG_T8.Text = "ENG"
        Me.ToolTip1.SetToolTip(Me.Button_ENG_T8, "Export data to create Rocket Motor Data File")
        Me.Button_ENG_T8.UseVisualStyleBackColor = False
        '
        'CheckBox_OFFSET
        '
        Me.CheckBox_OFFSET.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_OFFSET.Location = New System.Drawing.Point(1176, 15)
        Me.CheckBox_OFFSET.Name = "CheckBox_OFFSET"
        Me.CheckBox_OFFSET.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox_OFFSET.TabIndex = 179
        Me.CheckBox_OFFSET.Text = "OFFSET"
        Me.ToolTip1.SetToolTip(Me.CheckBox_OFFSET, "Connect In+ to In- for Port A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Connect In+ to ground for Port B" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or another optio" &
                "n is to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Simply connect the load cell" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check the box when ready" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CheckBox_OFFSET.UseVisualStyleBackColor = True
        '
        'CheckBox_TARE
        '
        Me.CheckBox_TARE.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_TARE.Location = New System.Drawing.Point(1176, 37)
        Me.CheckBox_TARE.Name = "CheckBox_TARE"
        Me.CheckBox_TARE.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox_TARE.TabIndex = 192
        Me.CheckBox_TARE.Text = "TARE"
        Me.ToolTip1.SetToolTip(Me.CheckBox_TARE, "Connect the load cell but no calibration " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Weight should be placed on it" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "I" &
                "f you connected the load cell in Step1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Then do nothing in this step" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check" &
                " the box when ready" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CheckBox_TARE.UseVisualStyleBackColor = True
        '
        'CheckBox_GROSS
        '
        Me.CheckBox_GROSS.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_GROSS.Location = New System.Drawing.Point(1176, 59)
        Me.CheckBox_GROSS.Name = "CheckBox_GROSS"
        Me.CheckBox_GROSS.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox_GROSS.TabIndex = 193
        Me.CheckBox_GROSS.Text = "GROSS"
        Me.ToolTip1.SetToolTip(Me.CheckBox_GROSS, "Place the calibration weight on your stand" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check the box when ready" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CheckBox_GROSS.UseVisualStyleBackColor = True
        '
        'CheckBox_NET
        '
        Me.CheckBox_NET.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_NET.Location = New System.Drawing.Point(1176, 81)
        Me.CheckBox_NET.Name = "CheckBox_NET"
        Me.CheckBox_NET.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox_NET.TabIndex = 194
        Me.CheckBox_NET.Text = "NET"
        Me.ToolTip1.SetToolTip(Me.CheckBox_NET, "Enter the calibration weight in kilograms or grams " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If grams are used, then check the box on th" &
                "e right" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Check the box when ready" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CheckBox_NET.UseVisualStyleBackColor = True
        '
        'TextBox_CAL_WEIGHT
        '
        Me.TextBox_CAL_WEIGHT.Location = New System.Drawing.Point(1229, 82)
        Me.TextBox_CAL_WEIGHT.MaxLength = 6
        Me.TextBox_CAL_WEIGHT.Name = "TextBox_CAL_WEIGHT"
        Me.TextBox_CAL_WEIGHT.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_CAL_WEIGHT.TabIndex = 195
        Me.ToolTip1.SetToolTip(Me.TextBox_CAL_WEIGHT, "Only Integer numbers e.g. 1,2,3,4,5,6...." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "min 1kg - max 255kg" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "min 1gr - max 255gr")
        '
        'CheckBox_KG_GR
        '
        Me.CheckBox_KG_GR.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CheckBox_KG_GR.Location = New System.Drawing.Point(1277, 81)
        Me.CheckBox_KG_GR.Name = "CheckBox_KG_GR"
        Me.CheckBox_KG_GR.Size = New System.Drawing.Size(39, 22)
        Me.CheckBox_KG_GR.TabIndex = 196
        Me.CheckBox_KG_GR.Text = "gr"
        Me.ToolTip1.SetToolTip(Me.CheckBox_KG_GR, "Check this if the calibration weight is in grams")
        Me.CheckBox_KG_GR.UseVisualStyleBackColor = True
        '
        'Button_DFT
        '
        Me.Button_DFT.BackColor = System.Drawing.Color.White
        Me.Button_DFT.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button_DFT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button_DFT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.Button_DFT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_DFT.Location = New System.Drawing.Point(1285, 114)
        Me.Button_DFT.Name = "Button_DFT"
        Me.Button_DFT.Size = New System.Drawing.Size(53, 22)
        Me.Button_DFT.TabIndex = 198
        Me.Button_DFT.Text = "DFT"
        Me.ToolTip1.SetToolTip(Me.Button_DFT, "Displays a DFT frequency plot")
        Me.Button_DFT.UseVisualStyleBackColor = False
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.Navy
        Me.TabPage12.Controls.Add(Me.Chart_ENG)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_NOTES)
        Me.TabPage12.Controls.Add(Me.Label65)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_MAN)
        Me.TabPage12.Controls.Add(Me.Label7)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_MMO)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_MGR)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_DELAYS)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_LENGTH)
        Me.TabPage12.Controls.Add(Me.Label63)
        Me.TabPage12.Controls.Add(Me.Label9)
        Me.TabPage12.Controls.Add(Me.Label10)
        Me.TabPage12.Controls.Add(Me.Label60)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_DIAMETER)
        Me.TabPage12.Controls.Add(Me.Label59)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_CODE)
        Me.TabPage12.Controls.Add(Me.Label11)
        Me.TabPage12.Controls.Add(Me.Button_Reset_ENG)
        Me.TabPage12.Controls.Add(Me.Button_Create_ENG)
        Me.TabPage12.Controls.Add(Me.TextBox_ENG_DATA)
        Me.TabPage12.Controls.Add(Me.ShapeContainer11)
        Me.TabPage12.ForeColor = System.Drawing.Color.Black
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(1352, 757)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "ENG FILE CREATOR"
    End Sub

End Class
