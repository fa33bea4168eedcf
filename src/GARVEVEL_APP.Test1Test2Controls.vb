' Loads and converts logged test-stand data for the second test tab, and exports the selected
' channel of the first tab as engine-curve text and chart points. A text log is replayed line by
' line through PortDataReceived_T2 via the shared TempBuffer and line fields. That routine treats
' the first non-comment record as channel coefficients and the second as test details, then turns
' each later record into a dt_T2 row and a semicolon line of output text. Parsing state (counter,
' info_ok, input_string, output_string) lives in form fields, so it must be reset before each
' replay, as Button_OPEN_T2_Click does. The remaining handlers keep channel choices exclusive,
' drive chart grids and axis limits, and restore defaults on reset.
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports DSPLib
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl

    Dim temp_string As String

    ''' <summary>
    ''' Read by Button_ENG_T1_Click: rows f_start_position+1 through f_end_position of dt_T1 are
    ''' exported, with time offset by f_start_time and value offset by f_start_value.
    ''' </summary>
    Dim f_start_position As Int32
    Dim f_start_time As Double
    Dim f_start_value As Double
    Dim f_end_position As Int32
    ''' <summary>
    ''' favg is rounded to a whole number and appended to motor_class to form the engine code; for
    ''' example, motor_class "C" and favg 5.6 give "C6".
    ''' </summary>
    Dim favg As Double
    Dim motor_class As String
    Dim x As Double
    Dim y As Double

    ''' <summary>
    ''' Fallback Y-axis limits that are used when the Ymin or Ymax box is emptied, rounded to two
    ''' decimals.
    ''' </summary>
    Dim T2_y_min_abs As Double
    Dim T2_y_max_abs As Double

    Private Sub CheckBox_WAIVER_T1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_WAIVER_T1.CheckedChanged
        ' Waiver and incremental are mutually exclusive, but unchecking one does not check the
        ' other, so both can end up unchecked.
        If CheckBox_WAIVER_T1.Checked = True Then
            CheckBox_INCREMENTAL_T1.Checked = False
        End If
    End Sub

    Private Sub CheckBox_INCREMENTAL_T1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_INCREMENTAL_T1.CheckedChanged
        If CheckBox_INCREMENTAL_T1.Checked = True Then
            CheckBox_WAIVER_T1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each checked channel (A reads column 2, B reads column 3) is appended as "x y" lines to the
    ''' same temp_string and plotted into the single "ENG" series, so checking both channels yields
    ''' two consecutive blocks.
    ''' </summary>
    Private Sub Button_ENG_T1_Click(sender As Object, e As EventArgs) Handles Button_ENG_T1.Click
        ResetEng()
        TextBox_ENG_MGR.Text = TextBox_MGR_T1.Text
        TextBox_ENG_CODE.Text = motor_class + Math.Round(favg, 0).ToString
        temp_string = ""
        If CheckBox_CHA_T1.Checked = True Then
            For i As Integer = f_start_position + 1 To f_end_position
                ' Column 1 is time. With f_start_time 1.200 and a row time of 1.450, x is 0.25
                ' after rounding to three decimals.
                x = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T1.Rows(i).Item(2)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                temp_string = temp_string + x.ToString + " " + y.ToString + vbCrLf
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next i
            ' When the last sample's raw value does not round to zero, a closing point at y = 0 is
            ' added to the text only, not to the chart. Its x is the span from the start row to
            ' the end row plus one sample interval: start 1.000, end 3.000 and previous 2.990 give
            ' 2 + 0.01 = 2.01. This needs f_end_position of at least 1.
            If Math.Round(Double.Parse(dt_T1.Rows(f_end_position).Item(2)), 3) <> 0 Then
                x = Math.Round(Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position).Item(1)), 3) + Math.Round(Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - Double.Parse(dt_T1.Rows(f_end_position - 1).Item(1)), 3)
                y = 0
                temp_string = temp_string + x.ToString + " " + y.ToString + vbCrLf
            End If
            TextBox_ENG_DATA.Text = temp_string
            ' Shows the tab that holds the exported text and chart.
            TabControl1.SelectedTab = TabPage12
        End If
        If CheckBox_CHB_T1.Checked = True Then
            For i As Integer = f_start_position + 1 To f_end_position
                x = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T1.Rows(i).Item(3)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                temp_string = temp_string + x.ToString + " " + y.ToString + vbCrLf
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next i
            If Math.Round(Double.Parse(dt_T1.Rows(f_end_position).Item(3)), 3) <> 0 Then
                x = Math.Round(Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position).Item(1)), 3) + Math.Round(Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - Double.Parse(dt_T1.Rows(f_end_position - 1).Item(1)), 3)
                y = 0
                temp_string = temp_string + x.ToString + " " + y.ToString + vbCrLf
            End If
            TextBox_ENG_DATA.Text = temp_string
            TabControl1.SelectedTab = TabPage12
        End If
    End Sub

    Private Sub CheckBox_CHA_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHA_T2.CheckedChanged
        ' At most one of the four channels can be checked; unchecking the active one leaves none
        ' selected.
        If CheckBox_CHA_T2.Checked = True Then
            CheckBox_CHB_T2.Checked = False
            CheckBox_CHC_T2.Checked = False
            CheckBox_CHT_T2.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHB_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHB_T2.CheckedChanged
        If CheckBox_CHB_T2.Checked = True Then
            CheckBox_CHA_T2.Checked = False
            CheckBox_CHC_T2.Checked = False
            CheckBox_CHT_T2.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHC_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHC_T2.CheckedChanged
        If CheckBox_CHC_T2.Checked = True Then
            CheckBox_CHA_T2.Checked = False
            CheckBox_CHB_T2.Checked = False
            CheckBox_CHT_T2.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHT_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHT_T2.CheckedChanged
        If CheckBox_CHT_T2.Checked = True Then
            CheckBox_CHA_T2.Checked = False
            CheckBox_CHB_T2.Checked = False
            CheckBox_CHC_T2.Checked = False
        End If
    End Sub

    Private Sub Button_PLOT_T2_Click(sender As Object, e As EventArgs) Handles Button_PLOT_T2.Click
        PlotOffLine_T2()
    End Sub

    Private Sub Button_IMG_T2_Click(sender As Object, e As EventArgs) Handles Button_IMG_T2.Click
        ' Captures the screen area under the form's bounds, so any window lying over the form is
        ' captured as well.
        Dim bmp As Bitmap = New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim gr As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
        gr.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        ' Timestamp parts are not zero-padded, so second 9 appears as "_9"; files go to the
        ' current working directory.
        bmp.Save(System.IO.Directory.GetCurrentDirectory + "/GLCD_THRUST_STAND_T2_" + Date.Now.Year.ToString + "_" + Date.Now.Month.ToString + "_" + Date.Now.Day.ToString + "_" + Date.Now.Hour.ToString + "_" + Date.Now.Minute.ToString + "_" + Date.Now.Second.ToString + ".png", System.Drawing.Imaging.ImageFormat.Png)
        Process.Start("explorer.exe", System.IO.Directory.GetCurrentDirectory)
    End Sub

    Private Sub Button_OPEN_T2_Click(sender As Object, e As EventArgs) Handles Button_OPEN_T2.Click
        ' An Exclamation message box has only an OK button, so this always aborts; the user must
        ' reset the tab before loading another file.
        If TextBox_INPUT_T2.Text <> "" Or TextBox_OUTPUT_T2.Text <> "" Then
            If MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.Exclamation, "MESSAGE") = vbOK Then
                Exit Sub
            End If
        End If
        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"
        ' Clearing counter and info_ok makes the first records of the new file be read as
        ' coefficients and test details again.
        input_string = ""
        output_string = ""
        counter = 0
        info_ok = 0
        dt_T2.Clear()
        Me.Cursor = Cursors.WaitCursor
        Try
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                Dim FILE_NAME As String = OpenFileDialog1.FileName
                Dim objReader As New System.IO.StreamReader(FILE_NAME)
                ' Seeding line with a leading apostrophe makes the first pass take the skip
                ' branch, which only reads the first line. The loop ends at the first blank line
                ' or at end of file, because ReadLine returns Nothing and Nothing = "" is True in
                ' Visual Basic.
                line = "''''"
                Do Until line = ""
                    ' Keeps the form responsive while long files are replayed.
                    Application.DoEvents()
                    ' Lines starting with an apostrophe are skipped. Other lines go through
                    ' TempBuffer as ASCII, so any non-ASCII character becomes "?".
                    If Microsoft.VisualBasic.Left(line, 1) <> "'" Then
                        TempBuffer = System.Text.Encoding.ASCII.GetBytes(line)
                        PortDataReceived_T2()
                        line = objReader.ReadLine()
                    Else
                        line = objReader.ReadLine()
                    End If
                Loop
                objReader.Close()
            End If
        Catch Ex As Exception
            ' Whatever was parsed before the failure is still shown, because the text boxes are
            ' filled after the Try block.
            MsgBox("THE FILE COULD NOT BE OPENED" & vbCrLf + "Error message:" & vbCrLf & vbCrLf & Ex.Message, MsgBoxStyle.OkOnly, "ERROR")
        End Try
        TextBox_INPUT_T2.Text = input_string
        TextBox_OUTPUT_T2.Text = output_string
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Control depends on counter and info_ok. Record 0 supplies the coefficients and record 1 the
    ''' test details. counter is then reset to 0 and immediately incremented, so the data rows are
    ''' numbered from 1.
    ''' </summary>
    Public Sub PortDataReceived_T2()
        input_string = input_string + System.Text.Encoding.ASCII.GetString(TempBuffer) + vbCrLf
        line = System.Text.Encoding.ASCII.GetString(TempBuffer)
        If Microsoft.VisualBasic.Left(line, 1) <> "'" Then
            ' Fields shift right by one so that CH(0) can hold the record number: the first field
            ' becomes CH(1) and the next four become CH(2)..CH(5). The line must split into at
            ' least six parts, and the sixth is overwritten.
            CH = line.Split(StringSeparators, StringSplitOptions.None)
            For i = 5 To 1 Step -1
                CH(i) = CH(i - 1)
            Next i
            CH(0) = counter.ToString ' ADDING RECORD NUMBER
            If info_ok = 1 Then 'PROCESSING DATA
                ' Coefficients are reread from the text boxes for every row, so values typed into
                ' the boxes override the file header. A non-numeric box fails the conversion on
                ' the first data row.
                coefa = TextBox_COEF_A_T2.Text
                coefb = TextBox_COEF_B_T2.Text
                coefc = TextBox_COEF_C_T2.Text
                coeft = TextBox_COEF_T_T2.Text
                ' Channels A–C are scaled by their coefficient and this factor; a raw value of
                ' 1000 with a coefficient of 1 gives 9.80665, stored as 9.81.
                temp = Double.Parse(CH(2)) * (coefa) * (0.00980665) 'ch(2) = NUMBER
                CH(2) = Math.Round(temp, 2).ToString 'ch(2) = CONVERTED NUMBER
                temp = Double.Parse(CH(3)) * (coefb) * (0.00980665) 'ch(3) = NUMBER
                CH(3) = Math.Round(temp, 2).ToString 'ch(3) = CONVERTED NUMBER
                temp = Double.Parse(CH(4)) * (coefc) * (0.00980665) 'ch(4) = NUMBER
                CH(4) = Math.Round(temp, 2).ToString 'ch(4) = CONVERTED NUMBER
                ' The T channel is divided by its coefficient instead of being multiplied.
                temp = Double.Parse(CH(5)) / (coeft) 'ch(5) = NUMBER
                CH(5) = Math.Round(temp, 2).ToString 'ch(5) = CONVERTED NUMBER
                dt_T2.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))
                ' Reads the six columns back from the row just added and joins them with
                ' semicolons.
                output_string = output_string + dt_T2.Rows(dt_T2.Rows.Count - 1).Item(0).ToString + ";" + dt_T2.Rows(dt_T2.Rows.Count - 1).Item(1).ToString + ";" + dt_T2.Rows(dt_T2.Rows.Count - 1).Item(2).ToString + ";" + dt_T2.Rows(dt_T2.Rows.Count - 1).Item(3).ToString + ";" + dt_T2.Rows(dt_T2.Rows.Count - 1).Item(4).ToString + ";" + dt_T2.Rows(dt_T2.Rows.Count - 1).Item(5).ToString + Environment.NewLine
            End If
            ' The data branch above runs first, and it only runs once info_ok is 1, so no record
            ' is handled both as header and as data. Boxes are filled only when empty, so manual
            ' entries survive loading.
            If counter = 0 And info_ok = 0 Then
                coefa = Double.Parse(CH(2))
                coefb = Double.Parse(CH(3))
                coefc = Double.Parse(CH(4))
                coeft = Double.Parse(CH(5))
                If TextBox_COEF_A_T2.Text = "" Then
                    TextBox_COEF_A_T2.Text = coefa.ToString()
                End If
                If TextBox_COEF_B_T2.Text = "" Then
                    TextBox_COEF_B_T2.Text = coefb.ToString()
                End If
                If TextBox_COEF_C_T2.Text = "" Then
                    TextBox_COEF_C_T2.Text = coefc.ToString()
                End If
                If TextBox_COEF_T_T2.Text = "" Then
                    TextBox_COEF_T_T2.Text = coeft.ToString
                End If
            End If
            ' The second record fills the test name, test number, MGR and trigger port boxes, then
            ' switches parsing to data mode.
            If counter = 1 And info_ok = 0 Then
                If TextBox_TEST_NAME_T2.Text = "" Then
                    TextBox_TEST_NAME_T2.Text = CH(2)
                End If
                If TextBox_TEST_N_T2.Text = "" Then
                    TextBox_TEST_N_T2.Text = CH(3)
                End If
                If TextBox_MGR_T2.Text = "" Then
                    TextBox_MGR_T2.Text = CH(4)
                End If
                If TextBox_TRIG_PORT_T2.Text = "" Then
                    TextBox_TRIG_PORT_T2.Text = CH(5)
                End If
                counter = 0
                info_ok = 1
            End If
            ' Counts every non-comment record; this is what separates the header records from the
            ' data records.
            counter += 1
        End If
    End Sub

    Public Sub HideLabels_T2()
        Label_Fmax_T2.Visible = False
        Label_TFmax_T2.Visible = False
        Label_Favg_T2.Visible = False
        Label_Tburn_T2.Visible = False
        Label_Isp_T2.Visible = False
        Label_Ito_T2.Visible = False
        Label_Mgr_T2.Visible = False
        Label_CLASS_T2.Visible = False
        Label_M_LEVEL_T2.Visible = False
    End Sub

    ''' <summary>
    ''' The four grid checkboxes each toggle one grid of ChartArea_T2 on or off.
    ''' </summary>
    Private Sub CheckBox_X_Mg_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_X_Mg_T2.CheckedChanged
        If CheckBox_X_Mg_T2.Checked = True Then
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MajorGrid.Enabled = True
        Else
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Xmg_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Xmg_T2.CheckedChanged
        If CheckBox_Xmg_T2.Checked = True Then
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MinorGrid.Enabled = True
        Else
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MinorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Y_Mg_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Y_Mg_T2.CheckedChanged
        If CheckBox_Y_Mg_T2.Checked = True Then
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MajorGrid.Enabled = True
        Else
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Ymg_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Ymg_T2.CheckedChanged
        If CheckBox_Ymg_T2.Checked = True Then
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MinorGrid.Enabled = True
        Else
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MinorGrid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A parseable value sets the axis minimum, and unparseable text leaves the previous minimum
    ''' unchanged. An empty box reverts to T2_y_min_abs, so -3.456 becomes -3.46.
    ''' </summary>
    Private Sub TextBox_Ymin_T2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymin_T2.TextChanged
        If TextBox_Ymin_T2.Text <> "" Then
            Try
                Chart_T2.ChartAreas("ChartArea_T2").AxisY.Minimum = Double.Parse(TextBox_Ymin_T2.Text)
            Catch ex As Exception

            End Try
        Else
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.Minimum = Math.Round(T2_y_min_abs, 2)
        End If

    End Sub

    ''' <summary>
    ''' Same rules as Ymin, applied to the maximum with T2_y_max_abs.
    ''' </summary>
    Private Sub TextBox_Ymax_T2_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymax_T2.TextChanged
        If TextBox_Ymax_T2.Text <> "" Then
            Try
                Chart_T2.ChartAreas("ChartArea_T2").AxisY.Maximum = Double.Parse(TextBox_Ymax_T2.Text)
            Catch ex As Exception

            End Try
        Else
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.Maximum = Math.Round(T2_y_max_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Returns the tab to its state before loading: the chart area is hidden, the series, table and
    ''' text are cleared, and the detection defaults are restored (waiver 0.5, increments 3, steady
    ''' state 0.25).
    ''' </summary>
    Private Sub Button_RESET_T2_Click(sender As Object, e As EventArgs) Handles Button_RESET_T2.Click
        HideLabels_T2()
        Chart_T2.ChartAreas("ChartArea_T2").Visible = False
        Chart_T2.Series("T2_CHA").Points.Clear()
        Chart_T2.Series("T2_CHB").Points.Clear()
        Chart_T2.Series("T2_CHC").Points.Clear()
        Chart_T2.Series("T2_CHT").Points.Clear()

        dt_T2.Clear()
        TextBox_INPUT_T2.Clear()
        TextBox_OUTPUT_T2.Clear()
        CheckBox_CHA_T2.Checked = False
        CheckBox_CHB_T2.Checked = False
        CheckBox_CHC_T2.Checked = False
        CheckBox_CHT_T2.Checked = False
        TextBox_Xmin_T2.Clear()
        ' Clearing a box that held text raises its TextChanged handler, which sets the axis back
        ' to the stored extremes.
        TextBox_Ymin_T2.Clear()
        TextBox_Xmax_T2.Clear()
        TextBox_Ymax_T2.Clear()
        CheckBox_X_Mg_T2.Checked = False
        CheckBox_Y_Mg_T2.Checked = False
        CheckBox_Xmg_T2.Checked = False
        CheckBox_Ymg_T2.Checked = False
        CheckBox_WAIVER_T2.Checked = False
        TextBox_WAIVER_T2.Text = "0.5"
        CheckBox_INCREMENTAL_T2.Checked = True
        TextBox_INCREMENTS_T2.Text = "3"
        TextBox_STEADY_STATE_T2.Text = "0.25"

        ' Emptying the coefficient and info boxes lets the header of the next loaded file fill
        ' them.
        TextBox_COEF_A_T2.Clear()
        TextBox_COEF_C_T2.Clear()
        TextBox_COEF_B_T2.Clear()
        TextBox_COEF_T_T2.Clear()
        TextBox_TEST_N_T2.Clear()
        TextBox_TRIG_PORT_T2.Clear()
        TextBox_TEST_NAME_T2.Clear()
        TextBox_MGR_T2.Clear()

        TextBox_NOTES_T2.Clear()

    End Sub


End Class
