' Provides the Test 3 and Test 4 handlers of the thrust stand form. For Test 3 it turns the
' selected dt_T3 rows into a time/force listing and chart. For Test 4 it loads a text log into
' dt_T4, scales the raw channels with per-channel coefficients and manages chart options.
' Button_OPEN_T4_Click feeds each log line through TempBuffer to PortDataReceived_T4, and the two
' share input_string, output_string, counter and info_ok, which must be reset before the first
' line. The first data line supplies coefficients, the second supplies test details, and every
' later line becomes a scaled row.
Imports System.IO

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used as the Y axis minimum, rounded to two places, whenever TextBox_Ymin_T4 is emptied;
    ''' T4_y_max_abs plays the same part for the maximum.
    ''' </summary>
    Private T4_y_min_abs As Double
    Private T4_y_max_abs As Double

    Friend WithEvents Chart_T4 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents CheckBox_INCREMENTAL_T4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_WAIVER_T4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_STEADY_STATE_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_INCREMENTS_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_WAIVER_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Ymax_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Ymin_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_NOTES_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_T_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_C_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_B_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_A_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MGR_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TRIG_PORT_T4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TEST_N_T4 As System.Windows.Forms.TextBox

    '----------------------------------------------------------------
    '------------ ENGINE_TEST_THRUST_VS_TIME ------------------------
    '................................................................

    Private Sub CheckBox_WAIVER_T3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_WAIVER_T3.CheckedChanged
        ' Checking waiver clears incremental and the handler below does the reverse, so at most
        ' one stays checked, though both may be unchecked.
        If CheckBox_WAIVER_T3.Checked Then
            CheckBox_INCREMENTAL_T3.Checked = False
        End If
    End Sub

    Private Sub CheckBox_INCREMENTAL_T3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_INCREMENTAL_T3.CheckedChanged
        If CheckBox_INCREMENTAL_T3.Checked Then
            CheckBox_WAIVER_T3.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the engine listing from dt_T3 rows after f_start_position through f_end_position,
    ''' using column 1 as time and column 2 (channel A) or 3 (channel B) as force, both shifted to
    ''' start at the reference sample.
    ''' </summary>
    Private Sub Button_ENG_T3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ENG_T3.Click
        ResetEng()
        TextBox_ENG_MGR.Text = TextBox_MGR_T3.Text
        TextBox_ENG_CODE.Text = motor_class & Math.Round(favg, 0).ToString
        ' temp_string is shared by both channel blocks, so with A and B both checked, B's points
        ' follow A's in the same text and the same "ENG" series.
        temp_string = ""

        ' BEGIN THRUST VS. TIME PLOT
        ' BEGIN CHANNEL FOR LOADCELL (FIRST CHANNEL) 
        If CheckBox_CHA_T3.Checked = True Then

            'ENG_T3_CH_A  LOADCELL
            For i As Integer = (f_start_position + 1) To f_end_position
                ' The start row itself is skipped because it is the zero reference; for example a
                ' time of 2.3456 with f_start_time 1.2 gives x = 1.1456, rounded to 1.146.
                x = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T3.Rows(i).Item(2)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next i

            ' VERIFY THAT AVERAGE FORCE VALUE HAS ON DECAY TAIL
            If Math.Round(Double.Parse(dt_T3.Rows(f_end_position).Item(2)), 3) <> 0.0000 Then
                '-------- average force value is diffrend from zero. Probably there is no decay tail  
                ' -------- calculate last point in the decay tail  
                x = Math.Round(Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position).Item(1)), 3) + Math.Round(Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - Double.Parse(dt_T3.Rows(f_end_position - 1).Item(1)), 3)
                ' Adds one closing point at zero force one sample period after the last time, as
                ' (end − start) + (end − previous); with start 1.0, end 3.0 and previous 2.99 this
                ' gives x = 2.01. The point goes only into the text, not the chart, and is tested
                ' on the raw column value, not the offset one.
                y = 0.0
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
            End If

            ' Shows the listing and switches to the engine tab; when both channels are checked
            ' this happens twice, the second time with the combined text.
            TextBox_ENG_DATA.Text = temp_string
            TabControl1.SelectedTab = TabPage12
        End If

        ' BEGIN CHANNEL FOR LOADCELL (SECOND CHANNEL) 
        If CheckBox_CHB_T3.Checked = True Then
            '-------------------------------------
            '         ENG_T3_CH_B  LOADCELL 
            '-------------------------------------
            For i As Integer = (f_start_position + 1) To f_end_position
                ' Same steps as channel A, but force is read from column 3 while still being
                ' offset by f_start_value.
                x = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T3.Rows(i).Item(3)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next i

            ' VERIFY THAT AVERAGE FORCE VALUE HAS ON DECAY TAIL
            If Math.Round(Double.Parse(dt_T3.Rows(f_end_position).Item(3)), 3) <> 0.0000 Then
                '-------- average force value is diffrend from zero. Probably there is no decay tail  
                ' -------- calculate last point in the decay tail  
                x = Math.Round(Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position).Item(1)), 3) + Math.Round(Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - Double.Parse(dt_T3.Rows(f_end_position - 1).Item(1)), 3)
                y = 0.0
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
            End If


            TextBox_ENG_DATA.Text = temp_string
            TabControl1.SelectedTab = TabPage12
        End If

    End Sub

    '----------------------------------------------------------------
    '------------ ENGINE_TEST_THRUST_VS_TIME (4 chaneles PLOT)------
    '................................................................
    Private Sub CheckBox_CHA_T4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHA_T4.CheckedChanged
        ' The four channel boxes act like radio buttons: checking one clears the other three,
        ' whose own handlers then do nothing because they are now unchecked. Unchecking leaves
        ' none selected.
        If CheckBox_CHA_T4.Checked Then
            CheckBox_CHB_T4.Checked = False
            CheckBox_CHC_T4.Checked = False
            CheckBox_CHT_T4.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHB_T4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHB_T4.CheckedChanged
        If CheckBox_CHB_T4.Checked Then
            CheckBox_CHA_T4.Checked = False
            CheckBox_CHC_T4.Checked = False
            CheckBox_CHT_T4.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHC_T4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHC_T4.CheckedChanged
        If CheckBox_CHC_T4.Checked Then
            CheckBox_CHA_T4.Checked = False
            CheckBox_CHB_T4.Checked = False
            CheckBox_CHT_T4.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHT_T4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHT_T4.CheckedChanged
        If CheckBox_CHT_T4.Checked Then
            CheckBox_CHA_T4.Checked = False
            CheckBox_CHB_T4.Checked = False
            CheckBox_CHC_T4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' All Test 4 plotting is done by PlotOffLine_T4.
    ''' </summary>
    Private Sub Button_PLOT_T4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PLOT_T4.Click
        PlotOffLine_T4()
    End Sub


    Private Sub Button_IMG_T4_Click(sender As Object, e As EventArgs) Handles Button_IMG_T4.Click
        ' Copies the screen region under the form at its current position and size, so any window
        ' overlapping the form is captured too.
        Dim bmpScreenCapture As New Bitmap(Me.Width, Me.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim dc As Graphics = Graphics.FromImage(bmpScreenCapture)
        dc.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        ' The image is saved in the working directory under a name built from unpadded date and
        ' time parts, so names do not sort by time.
        bmpScreenCapture.Save(Directory.GetCurrentDirectory & "/GLCD_THRUST_STAND_T4_" & Date.Now.Year & "_" & Date.Now.Month & "_" & Date.Now.Day & "_" & Date.Now.Hour & "_" & Date.Now.Minute & "_" & Date.Now.Second & ".png", System.Drawing.Imaging.ImageFormat.Png)
        ' Opens Explorer on that directory so the saved image is easy to find.
        Process.Start("explorer.exe", Directory.GetCurrentDirectory())
    End Sub

    Private Sub Button_OPEN_T4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OPEN_T4.Click
        Dim FILE As StreamReader
        ' Loading is refused while either text box holds data; with an OK-only box the result is
        ' always Ok, so the handler always exits here and the user must reset first.
        If ((TextBox_INPUT_T4.Text <> "") Or (TextBox_OUTPUT_T4.Text <> "")) Then
            If MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MESSAGE") = MsgBoxResult.Ok Then Exit Sub
        End If
        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory()
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

        ' Clearing this shared state makes PortDataReceived_T4 treat the next data line as the
        ' coefficient line.
        input_string = ""
        output_string = ""
        counter = 0
        info_ok = 0

        dt_T4.Clear()

        Me.Cursor = Cursors.WaitCursor

        Try
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                FILE = New StreamReader(OpenFileDialog1.FileName)
                ' The seed starts with an apostrophe, so the first pass only reads the file's
                ' first line. Lines starting with an apostrophe are skipped, and the loop stops at
                ' the first blank line or at end of file, since ReadLine then returns Nothing,
                ' which equals "" in a VB string compare.
                line = "''''"
                Do While (line <> "")
                    ' DoEvents keeps the form responsive while a long file is read.
                    Windows.Forms.Application.DoEvents()
                    If (Microsoft.VisualBasic.Left(line, 1) <> "'") Then
                        TempBuffer = System.Text.Encoding.ASCII.GetBytes(line)
                        Call PortDataReceived_T4()
                        line = FILE.ReadLine()
                    Else
                        line = FILE.ReadLine()
                    End If
                Loop
                FILE.Close()
            End If
        Catch Exp As Exception
            ' Any read or parse error ends the load, but the text boxes below still receive
            ' whatever was gathered before the error.
            MsgBox("THE FILE COULD NOT BE OPENED" & vbCrLf & "Error message:" & vbCrLf & vbCrLf & Exp.Message, , "ERROR")
        End Try

        TextBox_INPUT_T4.Text = input_string
        TextBox_OUTPUT_T4.Text = output_string

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Parses TempBuffer as one log line. Fields are split by StringSeparators, raw fields 0–4 move
    ''' to slots 1–5 (dropping the sixth), and slot 0 takes the running counter, so each line needs
    ''' at least six fields. The first data line sets coefficients, the second sets test details,
    ''' and later lines are scaled, added to dt_T4 and appended to output_string.
    ''' </summary>
    Public Sub PortDataReceived_T4()
        ' Every line, including the two header lines, is echoed to the input text.
        input_string = input_string + System.Text.Encoding.ASCII.GetString(TempBuffer) + vbNewLine
        line = System.Text.Encoding.ASCII.GetString(TempBuffer)
        If (Microsoft.VisualBasic.Left(line, 1) = "'") Then
        Else
            CH = line.Split(StringSeparators, StringSplitOptions.None)
            For i = 5 To 1 Step -1
                CH(i) = CH(i - 1)
            Next
            CH(0) = counter.ToString()

            'REPROCESS
            If (info_ok = 1) Then
                ' Coefficients come from the text boxes, not from the first line, so values typed
                ' by the user take precedence; non-numeric text throws and is reported by the open
                ' handler.
                coefa = TextBox_COEF_A_T4.Text
                coefb = TextBox_COEF_B_T4.Text
                coefc = TextBox_COEF_C_T4.Text
                coeft = TextBox_COEF_T_T4.Text

                'LOAD CELL  CH_A----------------------
                temp = Double.Parse(CH(2)) * coefa * 0.00980665
                CH(2) = Math.Round(temp, 2).ToString
                'LOAD CELL  CH_B----------------------
                temp = Double.Parse(CH(3)) * coefb * 0.00980665
                CH(3) = Math.Round(temp, 2).ToString
                'LOAD CELL  CH_C----------------------
                temp = Double.Parse(CH(4)) * coefc * 0.00980665
                CH(4) = Math.Round(temp, 2).ToString
                'TEMPERATURE  Celsius ---------------
                temp = Double.Parse(CH(5)) / coeft
                CH(5) = Math.Round(temp, 2).ToString
                dt_T4.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))

                ' Writes the row just added as one semicolon-separated line: counter, raw field 0,
                ' the three forces and temperature.
                output_string = output_string & dt_T4.Rows(dt_T4.Rows.Count - 1).Item(0).ToString & ";" & dt_T4.Rows(dt_T4.Rows.Count - 1).Item(1).ToString & ";" & dt_T4.Rows(dt_T4.Rows.Count - 1).Item(2).ToString & ";" & dt_T4.Rows(dt_T4.Rows.Count - 1).Item(3).ToString & ";" & dt_T4.Rows(dt_T4.Rows.Count - 1).Item(4).ToString & ";" & dt_T4.Rows(dt_T4.Rows.Count - 1).Item(5).ToString & System.Environment.NewLine

            End If

            ' The first data line holds the calibration values; each box is filled only if empty,
            ' so values already entered are kept.
            If (counter = 0) And (info_ok = 0) Then
                coefa = Double.Parse(CH(2))
                coefb = Double.Parse(CH(3))
                coefc = Double.Parse(CH(4))
                coeft = Double.Parse(CH(5))
                If (TextBox_COEF_A_T4.Text = "") Then TextBox_COEF_A_T4.Text = coefa.ToString

                If (TextBox_COEF_B_T4.Text = "") Then TextBox_COEF_B_T4.Text = coefb.ToString

                If (TextBox_COEF_C_T4.Text = "") Then TextBox_COEF_C_T4.Text = coefc.ToString

                If (TextBox_COEF_T_T4.Text = "") Then TextBox_COEF_T_T4.Text = coeft.ToString

            End If


            ' The second data line holds the test name, test number, mass and trigger port. After
            ' it, counter restarts so the first measurement row is numbered 1, and info_ok
            ' switches later lines to scaling.
            If (counter = 1) And (info_ok = 0) Then
                If (TextBox_TEST_NAME_T4.Text = "") Then TextBox_TEST_NAME_T4.Text = CH(2)

                If (TextBox_TEST_N_T4.Text = "") Then TextBox_TEST_N_T4.Text = CH(3)

                If (TextBox_MGR_T4.Text = "") Then TextBox_MGR_T4.Text = CH(4)

                If (TextBox_TRIG_PORT_T4.Text = "") Then TextBox_TRIG_PORT_T4.Text = CH(5)

                counter = 0
                info_ok = 1
            End If

            ' Counts lines in the header phase and numbers data rows once info_ok is set.
            counter += 1
        End If

    End Sub


    ''' <summary>
    ''' Hides the result labels so stale values are not shown after a reset.
    ''' </summary>
    Public Sub HideLabels_T4()
        Label_Fmax_T4.Visible = False
        Label_TFmax_T4.Visible = False

        Label_Favg_T4.Visible = False
        Label_Tburn_T4.Visible = False

        Label_Isp_T4.Visible = False
        Label_Ito_T4.Visible = False


        Label_Mgr_T4.Visible = False
        Label_CLASS_T4.Visible = False
        Label_M_LEVEL_T4.Visible = False
    End Sub

    Private Sub CheckBox_X_Mg_T4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_X_Mg_T4.CheckedChanged
        If CheckBox_X_Mg_T4.Checked Then
            ' Each grid box switches only its own grid line, independent of the others.
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MajorGrid.Enabled = True
        Else
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Xmg_T4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Xmg_T4.CheckedChanged
        If CheckBox_Xmg_T4.Checked Then
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MinorGrid.Enabled = True
        Else
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MinorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Y_Mg_T4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Y_Mg_T4.CheckedChanged
        If CheckBox_Y_Mg_T4.Checked Then
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MajorGrid.Enabled = True
        Else
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Ymg_T4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Ymg_T4.CheckedChanged
        If CheckBox_Ymg_T4.Checked Then
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MinorGrid.Enabled = True
        Else
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MinorGrid.Enabled = False
        End If
    End Sub

    Private Sub TextBox_Ymin_T4_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymin_T4.TextChanged
        If TextBox_Ymin_T4.Text <> "" Then
            Try
                ' Text that does not parse is ignored and the previous minimum stays, so partial
                ' input such as "-" is harmless.
                Chart_T4.ChartAreas("ChartArea_T4").AxisY.Minimum = Double.Parse(TextBox_Ymin_T4.Text)
            Catch ex As Exception

            End Try
        Else
            ' An emptied box restores the stored minimum, which is also what the reset button
            ' triggers when it clears this box.
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.Minimum = Math.Round(T4_y_min_abs, 2)

        End If
    End Sub

    Private Sub TextBox_Ymax_T4_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymax_T4.TextChanged
        If TextBox_Ymax_T4.Text <> "" Then
            Try
                ' Same rule as the minimum: text that does not parse leaves the current maximum
                ' unchanged.
                Chart_T4.ChartAreas("ChartArea_T4").AxisY.Maximum = Double.Parse(TextBox_Ymax_T4.Text)
            Catch ex As Exception

            End Try
        Else
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.Maximum = Math.Round(T4_y_max_abs, 2)

        End If
    End Sub

    ''' <summary>
    ''' Returns Test 4 to its starting state: hides the chart area, clears all four series, the
    ''' table and both text views, and restores the defaults 0.5 waiver, 3 increments and 0.25
    ''' steady state. Clearing the Y limit boxes fires their handlers, which reset the axis to the
    ''' stored values.
    ''' </summary>
    Private Sub Button_RESET_T4_Click(sender As Object, e As EventArgs) Handles Button_RESET_T4.Click
        HideLabels_T4()
        Chart_T4.ChartAreas("ChartArea_T4").Visible = False
        Chart_T4.Series("T4_CHA").Points.Clear()
        Chart_T4.Series("T4_CHB").Points.Clear()
        Chart_T4.Series("T4_CHC").Points.Clear()
        Chart_T4.Series("T4_CHT").Points.Clear()

        dt_T4.Clear()

        TextBox_INPUT_T4.Clear()
        TextBox_OUTPUT_T4.Clear()

        CheckBox_CHA_T4.Checked = False
        CheckBox_CHB_T4.Checked = False
        CheckBox_CHC_T4.Checked = False
        CheckBox_CHT_T4.Checked = False
        TextBox_Xmin_T4.Clear()
        TextBox_Ymin_T4.Clear()
        TextBox_Xmax_T4.Clear()
        TextBox_Ymax_T4.Clear()

        CheckBox_X_Mg_T4.Checked = False
        CheckBox_Y_Mg_T4.Checked = False
        CheckBox_Xmg_T4.Checked = False
        CheckBox_Ymg_T4.Checked = False
        CheckBox_WAIVER_T4.Checked = False
        TextBox_WAIVER_T4.Text = "0.5"
        ' Set after the waiver is cleared, so incremental mode ends up as the only active mode.
        CheckBox_INCREMENTAL_T4.Checked = True
        TextBox_INCREMENTS_T4.Text = "3"
        TextBox_STEADY_STATE_T4.Text = "0.25"
        TextBox_COEF_A_T4.Clear()
        TextBox_COEF_C_T4.Clear()
        TextBox_COEF_B_T4.Clear()
        TextBox_COEF_T_T4.Clear()
        TextBox_TEST_N_T4.Clear()
        TextBox_TRIG_PORT_T4.Clear()
        TextBox_TEST_NAME_T4.Clear()
        TextBox_MGR_T4.Clear()
        TextBox_NOTES_T4.Clear()

    End Sub
End Class
