' Handles the controls of two test tabs: T5 turns a selected sample window of dt_T5 into a text
' and chart export on the ENG page, and T6 loads an offline text log, scales it and shows chart
' options. For T6, Button_OPEN_T6_Click reads the file line by line and hands each usable line to
' PortDataReceived_T6 through the shared TempBuffer. PortDataReceived_T6 builds input_string,
' output_string and dt_T6. The class-level counter and info_ok make it read the first data line as
' coefficients and the second as test info; only later lines become scaled rows.
' Button_RESET_T6_Click returns the tab to its defaults so another file can be opened.
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Text
Imports System.Math
Imports System.Numerics
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports DSPLib

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form


#Region "--------------------------------------------------------------------------------------GLOBAL v.30 NEW SMALL T5----------------------------------------------------------------------"

    '----- T5




    ' T5



    Dim T6_y_min_abs As Double
    ''' <summary>
    ''' Fallback Y-axis limits, together with T6_y_min_abs above; they are applied, rounded to 2
    ''' decimals, when the Ymin or Ymax box is emptied.
    ''' </summary>
    Dim T6_y_max_abs As Double

    ' New


#End Region


    ' MANAGMENT OF MAIN CHART AND ZOOM PUCK WIHT FIRING PROFILE ADDED LOG MONITOR


    ' ENG



    ' ------- T5 Waveform Post-Processing

    Private Sub CheckBox_WAIVER_T5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_WAIVER_T5.CheckedChanged
        ' Only checking enforces exclusivity, so both boxes may be unchecked; the handler
        ' triggered on the other box does nothing because that box is then unchecked, so there is
        ' no loop.
        If CheckBox_WAIVER_T5.Checked Then CheckBox_INCREMENTAL_T5.Checked = False
    End Sub

    Private Sub CheckBox_INCREMENTAL_T5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_INCREMENTAL_T5.CheckedChanged
        If CheckBox_INCREMENTAL_T5.Checked Then CheckBox_WAIVER_T5.Checked = False
    End Sub

    Private Sub Button_ENG_T5_Click(sender As Object, e As EventArgs) Handles Button_ENG_T5.Click

        ' Clears the ENG page first so the points and text below describe only this export.
        ResetEng()

        TextBox_ENG_MGR.Text = TextBox_MGR_T5.Text

        ' The code is motor_class followed by favg rounded to a whole number, e.g. favg 12.6 gives
        ' "13".
        TextBox_ENG_CODE.Text = motor_class & Math.Round(favg, 0).ToString

        ' temp_string is reset only here, so with both CHA and CHB checked the CHB block appends
        ' to the same text and the same "ENG" series, giving one file with both traces.
        temp_string = ""
        If CheckBox_CHA_T5.Checked Then
            ' Starts after f_start_position, so the start row itself is not emitted; x and y are
            ' relative to f_start_time and f_start_value, e.g. time 1.234 with start 1.000 gives x
            ' 0.234.
            For i As Integer = f_start_position + 1 To f_end_position

                x = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T5.Rows(i).Item(2)) - f_start_value

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine

                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                ' The tooltip is set on the whole series, so setting it on every pass just repeats
                ' the same value.
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"

            Next i

            ' If the last sample is not zero, a closing zero point is appended one sample interval
            ' after the end, e.g. start 1.000, end 2.500, previous 2.490 gives x = 1.5 + 0.01 =
            ' 1.51. This point goes into the text only, not into the chart.
            If Math.Round(Double.Parse(dt_T5.Rows(f_end_position).Item(2)), 3) <> 0.0 Then
                x = Math.Round(Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position).Item(1)), 3) + Math.Round(Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - Double.Parse(dt_T5.Rows(f_end_position - 1).Item(1)), 3)
                y = 0.0

                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine

            End If

            TextBox_ENG_DATA.Text = temp_string
            ' Switches to the page that holds the ENG results.
            TabControl1.SelectedTab = TabPage12

        End If

        If CheckBox_CHB_T5.Checked Then
            For i As Integer = f_start_position + 1 To f_end_position

                x = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                ' Column 3 holds CHB; it uses the same f_start_value offset as CHA.
                y = Double.Parse(dt_T5.Rows(i).Item(3)) - f_start_value

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine

                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"

            Next i
            ' The same closing zero point as for CHA, tested on the CHB column.
            If Math.Round(Double.Parse(dt_T5.Rows(f_end_position).Item(3)), 3) <> 0.0 Then
                x = Math.Round(Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position).Item(1)), 3) + Math.Round(Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - Double.Parse(dt_T5.Rows(f_end_position - 1).Item(1)), 3)
                y = 0.0
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
            End If


            TextBox_ENG_DATA.Text = temp_string
            TabControl1.SelectedTab = TabPage12

        End If
    End Sub

    ''' <summary>
    ''' The four channel boxes act like radio buttons when checked, but all four may be left
    ''' unchecked.
    ''' </summary>
    Private Sub CheckBox_CHA_T6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHA_T6.CheckedChanged
        If CheckBox_CHA_T6.Checked Then
            CheckBox_CHB_T6.Checked = False
            CheckBox_CHC_T6.Checked = False
            CheckBox_CHT_T6.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHB_T6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHB_T6.CheckedChanged
        If CheckBox_CHB_T6.Checked Then
            CheckBox_CHA_T6.Checked = False
            CheckBox_CHC_T6.Checked = False
            CheckBox_CHT_T6.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHC_T6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHC_T6.CheckedChanged
        If CheckBox_CHC_T6.Checked Then
            CheckBox_CHA_T6.Checked = False
            CheckBox_CHB_T6.Checked = False
            CheckBox_CHT_T6.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHT_T6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHT_T6.CheckedChanged
        If CheckBox_CHT_T6.Checked Then
            CheckBox_CHA_T6.Checked = False
            CheckBox_CHB_T6.Checked = False
            CheckBox_CHC_T6.Checked = False
        End If
    End Sub

    Private Sub Button_PLOT_T6_Click(sender As Object, e As EventArgs) Handles Button_PLOT_T6.Click

        PlotOffLine_T6()

    End Sub

    Private Sub Button_IMG_T6_Click(sender As Object, e As EventArgs) Handles Button_IMG_T6.Click

        ' Captures the screen area the form covers, including anything over it. Date parts in the
        ' name are not zero-padded, so month 3 appears as "_3_". Explorer then opens the working
        ' directory where the PNG was saved.
        Dim screenImage = New Bitmap(Width, Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim graph = Graphics.FromImage(screenImage)
        graph.CopyFromScreen(Location.X, Location.Y, 0, 0, Size, CopyPixelOperation.SourceCopy)
        screenImage.Save(Directory.GetCurrentDirectory & "/GLCD_THRUST_STAND_T6_" & DateTime.Now.Year & "_" & DateTime.Now.Month & "_" & DateTime.Now.Day & "_" & DateTime.Now.Hour & "_" & DateTime.Now.Minute & "_" & DateTime.Now.Second & ".png", System.Drawing.Imaging.ImageFormat.Png)
        Process.Start("explorer.exe", Directory.GetCurrentDirectory)

    End Sub


    Private Sub Button_OPEN_T6_Click(sender As Object, e As EventArgs) Handles Button_OPEN_T6.Click

        Dim myStreamReader As System.IO.StreamReader

        ' The message box has only an OK button, so whenever either box has text the method
        ' leaves; the user must reset the tab first.
        If TextBox_INPUT_T6.Text <> "" Or TextBox_OUTPUT_T6.Text <> "" Then
            If MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.Exclamation, "MESSAGE") = vbOK Then
                Exit Sub
            End If
        End If


        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

        ' Resets the parsing state so the next file's first two data lines are read as headers
        ' again.
        input_string = ""
        output_string = ""
        counter = 0
        info_ok = 0
        dt_T6.Clear()


        Me.Cursor = Cursors.WaitCursor

        Try

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                myStreamReader = New System.IO.StreamReader(OpenFileDialog1.FileName)
                ' The seed value starts with an apostrophe, so the first pass only reads. The loop
                ' ends at the first empty line or at end of file, because a Nothing string equals
                ' "" in VB. Lines starting with an apostrophe are skipped.
                line = "''''"
                Do While line <> ""
                    System.Windows.Forms.Application.DoEvents()
                    If Strings.Left(line, 1) <> "'" Then
                        ' The line goes into TempBuffer as ASCII bytes, which PortDataReceived_T6
                        ' decodes; non-ASCII characters become "?".
                        TempBuffer = System.Text.Encoding.ASCII.GetBytes(line)
                        PortDataReceived_T6()
                        line = myStreamReader.ReadLine
                    Else
                        line = myStreamReader.ReadLine
                    End If

                Loop

                myStreamReader.Close()

            End If

        Catch ex As Exception
            ' Parse or conversion errors raised in PortDataReceived_T6 also end up here; the lines
            ' read before the error still show, because the text boxes are filled below.
            MsgBox("THE FILE COULD NOT BE OPENED" & vbNewLine & "Error message:" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "ERROR")

        End Try

        TextBox_INPUT_T6.Text = input_string
        TextBox_OUTPUT_T6.Text = output_string
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Splits one line with StringSeparators and shifts the fields right by one, putting counter at
    ''' index 0 and dropping the sixth field. The split therefore needs at least six fields:
    ''' "a;b;c;d;e;f" becomes [counter,a,b,c,d,e]. The scaling block runs before the header checks,
    ''' so the line that sets info_ok to 1 is not added as a row.
    ''' </summary>
    Sub PortDataReceived_T6()

        input_string = input_string & System.Text.Encoding.ASCII.GetString(TempBuffer) & vbNewLine

        line = System.Text.Encoding.ASCII.GetString(TempBuffer)

        If Strings.Left(line, 1) <> "'" Then

            ' ''offline (test --------------------------------------------------------------------------------------------------------------------------------------
            CH = line.Split(StringSeparators, System.StringSplitOptions.None)

            For i = 5 To 1 Step -1
                CH(i) = CH(i - 1)
            Next i

            CH(0) = counter.ToString

            If info_ok = 1 Then

                ' The coefficients are re-read from the text boxes on every row and converted
                ' implicitly; non-numeric text throws to the caller's Catch.
                coefa = TextBox_COEF_A_T6.Text
                coefb = TextBox_COEF_B_T6.Text
                coefc = TextBox_COEF_C_T6.Text
                coeft = TextBox_COEF_T_T6.Text

                ' Fields 2 to 4 are scaled the same way, e.g. raw 1000 with coefficient 1 gives
                ' 9.81 after rounding to 2 decimals.
                temp = Double.Parse(CH(2)) * coefa * 0.00980665
                CH(2) = Math.Round(temp, 2).ToString

                temp = Double.Parse(CH(3)) * coefb * 0.00980665
                CH(3) = Math.Round(temp, 2).ToString

                temp = Double.Parse(CH(4)) * coefc * 0.00980665
                CH(4) = Math.Round(temp, 2).ToString

                ' Field 5 is divided by its coefficient with no extra constant, e.g. raw 250 with
                ' coefficient 10 gives 25.
                temp = Double.Parse(CH(5)) / coeft
                CH(5) = Math.Round(temp, 2).ToString

                dt_T6.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))

                ' Builds a semicolon-separated line from the row just added, with the same six
                ' columns as dt_T6.
                output_string = output_string & dt_T6.Rows(dt_T6.Rows.Count - 1).Item(0).ToString & ";" & dt_T6.Rows(dt_T6.Rows.Count - 1).Item(1).ToString & ";" & dt_T6.Rows(dt_T6.Rows.Count - 1).Item(2).ToString & ";" & dt_T6.Rows(dt_T6.Rows.Count - 1).Item(3).ToString & ";" & dt_T6.Rows(dt_T6.Rows.Count - 1).Item(4).ToString & ";" & dt_T6.Rows(dt_T6.Rows.Count - 1).Item(5).ToString & Environment.NewLine

            End If
            ' ''offline (test --------------------------------------------------------------------------------------------------------------------------------------


            ' ---- ottiene i 4 coefficienti
            If counter = 0 And info_ok = 0 Then

                ' First data line: after the shift, fields 2 to 5 hold the four coefficients.
                coefa = Double.Parse(CH(2))
                coefb = Double.Parse(CH(3))
                coefc = Double.Parse(CH(4))
                coeft = Double.Parse(CH(5))

                ' A box is filled only if empty, so values the user typed before loading take
                ' priority over the file.
                If TextBox_COEF_A_T6.Text = "" Then TextBox_COEF_A_T6.Text = coefa.ToString
                If TextBox_COEF_B_T6.Text = "" Then TextBox_COEF_B_T6.Text = coefb.ToString
                If TextBox_COEF_C_T6.Text = "" Then TextBox_COEF_C_T6.Text = coefc.ToString
                If TextBox_COEF_T_T6.Text = "" Then TextBox_COEF_T_T6.Text = coeft.ToString


            End If
            '----'ottiene i 4 coefficienti


            ' ---- ottiene il resto delle info
            If counter = 1 And info_ok = 0 Then

                ' Second data line: test name, test number, the MGR value and the trigger port,
                ' again only into empty boxes.
                If TextBox_TEST_NAME_T6.Text = "" Then TextBox_TEST_NAME_T6.Text = CH(2)
                If TextBox_TEST_N_T6.Text = "" Then TextBox_TEST_N_T6.Text = CH(3)
                If TextBox_MGR_T6.Text = "" Then TextBox_MGR_T6.Text = CH(4)
                If TextBox_TRIG_PORT_T6.Text = "" Then TextBox_TRIG_PORT_T6.Text = CH(5)

                ' Setting counter to 0 here, plus the increment below, makes the first data row
                ' get counter 1.
                counter = 0
                info_ok = 1

            End If
            '----


            counter = counter + 1

        End If ' T5 testo e non valori

    End Sub

    ''' <summary>
    ''' Hides the nine T6 result labels.
    ''' </summary>
    Sub HideLabels_T6()
        Label_Fmax_T6.Visible = False
        Label_TFmax_T6.Visible = False
        Label_Favg_T6.Visible = False
        Label_Tburn_T6.Visible = False
        Label_Isp_T6.Visible = False
        Label_Ito_T6.Visible = False
        Label_Mgr_T6.Visible = False
        Label_CLASS_T6.Visible = False
        Label_M_LEVEL_T6.Visible = False
    End Sub

    Private Sub CheckBox_X_Mg_T6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_X_Mg_T6.CheckedChanged
        If CheckBox_X_Mg_T6.Checked Then
            ' Each grid box maps directly onto one grid of ChartArea_T6.
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MajorGrid.Enabled = True
        Else
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MajorGrid.Enabled = False
        End If

    End Sub

    Private Sub CheckBox_Xmg_T6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Xmg_T6.CheckedChanged
        If CheckBox_Xmg_T6.Checked Then
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MinorGrid.Enabled = True
        Else
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MinorGrid.Enabled = False
        End If

    End Sub

    Private Sub CheckBox_Y_Mg_T6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Y_Mg_T6.CheckedChanged
        If CheckBox_Y_Mg_T6.Checked Then
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MajorGrid.Enabled = True
        Else
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MajorGrid.Enabled = False
        End If

    End Sub

    Private Sub CheckBox_Ymg_T6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Ymg_T6.CheckedChanged
        If CheckBox_Ymg_T6.Checked Then
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MinorGrid.Enabled = True
        Else
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MinorGrid.Enabled = False
        End If

    End Sub

    Private Sub TextBox_Ymin_T6_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymin_T6.TextChanged
        If TextBox_Ymin_T6.Text <> "" Then
            Try
                ' An unparsable entry such as a lone "-" is ignored, so the axis keeps its
                ' previous minimum until the text parses.
                Chart_T6.ChartAreas("ChartArea_T6").AxisY.Minimum = Double.Parse(TextBox_Ymin_T6.Text)
            Catch ex As Exception
            End Try
        Else
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.Minimum = Math.Round(T6_y_min_abs, 2)
        End If
    End Sub

    Private Sub TextBox_Ymax_T6_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymax_T6.TextChanged
        If TextBox_Ymax_T6.Text <> "" Then
            Try
                ' Same rule as Ymin: a bad entry keeps the old maximum, and an empty box restores
                ' T6_y_max_abs.
                Chart_T6.ChartAreas("ChartArea_T6").AxisY.Maximum = Double.Parse(TextBox_Ymax_T6.Text)
            Catch ex As Exception
            End Try
        Else
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.Maximum = Math.Round(T6_y_max_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the input and output boxes lets the next Open go ahead. Clearing Ymin and Ymax
    ''' fires their TextChanged handlers, which put back the stored Y limits. Clearing the
    ''' coefficient and info boxes lets the next file's header lines fill them.
    ''' </summary>
    Private Sub Button_RESET_T6_Click(sender As Object, e As EventArgs) Handles Button_RESET_T6.Click

        HideLabels_T6()
        Chart_T6.ChartAreas("ChartArea_T6").Visible = False
        Chart_T6.Series("T6_CHA").Points.Clear()
        Chart_T6.Series("T6_CHB").Points.Clear()
        Chart_T6.Series("T6_CHC").Points.Clear()
        Chart_T6.Series("T6_CHT").Points.Clear()
        dt_T6.Clear()
        TextBox_INPUT_T6.Clear()
        TextBox_OUTPUT_T6.Clear()


        CheckBox_CHA_T6.Checked = False
        CheckBox_CHB_T6.Checked = False
        CheckBox_CHC_T6.Checked = False
        CheckBox_CHT_T6.Checked = False

        TextBox_Xmin_T6.Clear()
        TextBox_Ymin_T6.Clear()

        TextBox_Xmax_T6.Clear()
        TextBox_Ymax_T6.Clear()

        CheckBox_X_Mg_T6.Checked = False
        CheckBox_Y_Mg_T6.Checked = False
        CheckBox_Xmg_T6.Checked = False
        CheckBox_Ymg_T6.Checked = False

        CheckBox_WAIVER_T6.Checked = False
        ' Default post-processing settings: waiver 0.5, incremental on with 3 increments, steady
        ' state 0.25.
        TextBox_WAIVER_T6.Text = "0.5"
        CheckBox_INCREMENTAL_T6.Checked = True
        TextBox_INCREMENTS_T6.Text = "3"
        TextBox_STEADY_STATE_T6.Text = "0.25"

        TextBox_COEF_A_T6.Clear()
        TextBox_COEF_C_T6.Clear()
        TextBox_COEF_B_T6.Clear()
        TextBox_COEF_T_T6.Clear()

        TextBox_TEST_N_T6.Clear()
        TextBox_TRIG_PORT_T6.Clear()
        TextBox_TEST_NAME_T6.Clear()
        TextBox_MGR_T6.Clear()
        TextBox_NOTES_T6.Clear()

    End Sub

End Class
