' Holds the form's handlers for the T7 and T8 panels: paired and grouped checkboxes that uncheck
' each other, copying a slice of dt_T7 into the engine tab as time/value text and chart points,
' and loading a T8 text log. Loading runs in order. Button_OPEN_T8_Click resets the class-level
' parser state (input_string, output_string, counter, info_ok). It then feeds each non-comment
' line through TempBuffer to PortDataReceived_T8, which reads line one as coefficients and line
' two as test info, then scales each later line into dt_T8. The remaining handlers toggle chart
' grids, set Y limits and restore defaults.
Imports System.Windows.Forms.DataVisualization.Charting
Imports DSPLib.DSP
Imports DSPLib.DSP.Window
Imports System.Windows.Forms
Imports System.IO
Imports System.IO.Ports
Imports System.Data
Imports System.Threading.Thread
Imports System.Text
Imports System.Numerics.Complex
Imports System.Math

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used, rounded to 2 decimals, as the Y axis minimum whenever TextBox_Ymin_T8 is emptied;
    ''' T8_y_max_abs plays the same role for the maximum.
    ''' </summary>
    Dim T8_y_min_abs As Double
    Dim T8_y_max_abs As Double

    ''' <summary>
    ''' WAIVER and INCREMENTAL for T7 exclude each other. Unchecking the partner fires its handler,
    ''' but that handler only acts on a checked state, so the two never loop.
    ''' </summary>
    Private Sub CheckBox_WAIVER_T7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_WAIVER_T7.CheckedChanged
        If (CheckBox_WAIVER_T7.Checked = True) Then
            CheckBox_INCREMENTAL_T7.Checked = False
        End If
    End Sub

    Private Sub CheckBox_INCREMENTAL_T7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_INCREMENTAL_T7.CheckedChanged
        If (CheckBox_INCREMENTAL_T7.Checked = True) Then
            CheckBox_WAIVER_T7.Checked = False
        End If
    End Sub


    'MODULE TO ACQUIRE ENGINE DATA FROM CHART AND COPY THEM TO A TEXTBOX
    Private Sub Button_ENG_T7_Click(sender As Object, e As EventArgs) Handles Button_ENG_T7.Click
        Dim k As Integer
        Dim m As Integer

        ' The engine code is motor_class followed by favg rounded to a whole number. For example,
        ' favg 12.6 appends "13". Math.Round rounds halves to even, so 12.5 appends "12".
        ResetEng()
        TextBox_ENG_MGR.Text = TextBox_MGR_T7.Text
        TextBox_ENG_CODE.Text = motor_class + Math.Round(favg, 0).ToString

        ' temp_string is cleared once only. If both CHA and CHB are checked, the second block
        ' appends to the same text and the same ENG series.
        temp_string = ""

        If (CheckBox_CHA_T7.Checked = True) Then
            ' Walks rows from just after f_start_position up to f_end_position inclusive, using
            ' column 1 as time and column 2 as channel A. Both are shifted by the start values so
            ' the curve begins near the origin. For example, time 1.25 with f_start_time 1.0 gives
            ' x 0.25.
            For k = f_start_position + 1 To f_end_position
                x = Double.Parse(dt_T7.Rows(k).Item(1)) - f_start_time 'Time
                y = Double.Parse(dt_T7.Rows(k).Item(2)) - f_start_value 'load
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                temp_string = temp_string + x.ToString + " " + y.ToString + vbCrLf
                '---------------------------------------------------------
                'ADD VALUES TO CHART ENG FOR ENG CURVE
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next

            ' When the last sample is not zero, a closing point with y 0 is added to the text
            ' only, not the chart. It is placed one sample interval past the span. For example,
            ' start 2.0, end 3.5 and previous 3.4 give x = 1.5 + 0.1 = 1.6.
            If (Math.Round(Double.Parse(dt_T7.Rows(f_end_position).Item(2)), 3) <> 0) Then
                x = (Math.Round(Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - Double.Parse(dt_T7.Rows(f_start_position).Item(1)), 3)) + (Math.Round(Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - Double.Parse(dt_T7.Rows(f_end_position - 1).Item(1)), 3))
                y = 0
                temp_string = temp_string + x.ToString + " " + y.ToString + vbCrLf
            End If

            '---------------------------------------------------------
            'UPDATE TEXTBOX WITH REQUIRED VALUES
            TextBox_ENG_DATA.Text = temp_string
            ' Brings the engine tab forward so the filled data and chart are visible.
            TabControl1.SelectedTab = TabPage12

        End If


        ' Same extraction as above, but the values come from column 3 instead of column 2.
        If (CheckBox_CHB_T7.Checked = True) Then
            For m = f_start_position + 1 To f_end_position
                x = Double.Parse(dt_T7.Rows(m).Item(1)) - f_start_time 'Time
                y = Double.Parse(dt_T7.Rows(m).Item(3)) - f_start_value 'load
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                temp_string = temp_string + x.ToString + " " + y.ToString + vbCrLf
                '---------------------------------------------------------
                'ADD VALUES TO CHART ENG FOR ENG CURVE
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next

            If (Math.Round(Double.Parse(dt_T7.Rows(f_end_position).Item(3)), 3) <> 0) Then
                x = (Math.Round(Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - Double.Parse(dt_T7.Rows(f_start_position).Item(1)), 3)) + (Math.Round(Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - Double.Parse(dt_T7.Rows(f_end_position - 1).Item(1)), 3))
                y = 0
                temp_string = temp_string + x.ToString + " " + y.ToString + vbCrLf
            End If

            '---------------------------------------------------------
            'UPDATE TEXTBOX WITH REQUIRED VALUES
            TextBox_ENG_DATA.Text = temp_string
            TabControl1.SelectedTab = TabPage12

        End If

    End Sub

    ''' <summary>
    ''' The four T8 channel boxes act like radio buttons: checking one clears the other three, and
    ''' unchecking causes no further changes.
    ''' </summary>
    Private Sub CheckBox_CHA_T8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHA_T8.CheckedChanged
        If (CheckBox_CHA_T8.Checked = True) Then
            CheckBox_CHB_T8.Checked = False
            CheckBox_CHC_T8.Checked = False
            CheckBox_CHT_T8.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHB_T8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHB_T8.CheckedChanged
        If (CheckBox_CHB_T8.Checked = True) Then
            CheckBox_CHA_T8.Checked = False
            CheckBox_CHC_T8.Checked = False
            CheckBox_CHT_T8.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHC_T8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHC_T8.CheckedChanged
        If (CheckBox_CHC_T8.Checked = True) Then
            CheckBox_CHA_T8.Checked = False
            CheckBox_CHB_T8.Checked = False
            CheckBox_CHT_T8.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHT_T8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHT_T8.CheckedChanged
        If (CheckBox_CHT_T8.Checked = True) Then
            CheckBox_CHA_T8.Checked = False
            CheckBox_CHB_T8.Checked = False
            CheckBox_CHC_T8.Checked = False
        End If
    End Sub

    Private Sub Button_PLOT_T8_Click(sender As Object, e As EventArgs) Handles Button_PLOT_T8.Click
        PlotOffLine_T8()
    End Sub

    Private Sub Button_IMG_T8_Click(sender As Object, e As EventArgs) Handles Button_IMG_T8.Click
        ' Grabs the screen area covered by the form's Location and Size, so any window overlapping
        ' it is captured too. The PNG goes to the current directory under a name built from
        ' unpadded date and time parts, and Explorer then opens that folder.
        Dim myBitmap As New Bitmap(Me.Width, Me.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim myGraphics As Graphics = Graphics.FromImage(myBitmap)

        myGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        myBitmap.Save(System.IO.Directory.GetCurrentDirectory() + "/GLCD_THRUST_STAND_T8_" + Date.Now.Year.ToString + "_" + Date.Now.Month.ToString + "_" + Date.Now.Day.ToString + "_" + Date.Now.Hour.ToString + "_" + Date.Now.Minute.ToString + "_" + Date.Now.Second.ToString + ".png", System.Drawing.Imaging.ImageFormat.Png)
        Process.Start("explorer.exe", System.IO.Directory.GetCurrentDirectory())
    End Sub

    Private Sub Button_OPEN_T8_Click(sender As Object, e As EventArgs) Handles Button_OPEN_T8.Click


        ' A load is refused while either box holds text, so the previous data must be reset first.
        ' An exclamation MsgBox only offers OK, so this branch always exits.
        If (TextBox_INPUT_T8.Text <> "" Or TextBox_OUTPUT_T8.Text <> "") Then
            If (MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok) Then
                Exit Sub
            End If
        End If

        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory()
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

        ' counter and info_ok must start at zero so the first two non-comment lines are treated as
        ' the coefficient and info headers.
        input_string = ""
        output_string = ""
        counter = 0
        info_ok = 0

        dt_T8.Clear()

        '---------------------------------------------
        'OPEN AND SHOW DATA IN A TEXT FILE
        Dim OBJREADER As StreamReader
        Me.Cursor = Cursors.WaitCursor

        Try
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                OBJREADER = New StreamReader(OpenFileDialog1.FileName)

                ' The seed starts with an apostrophe, so the first pass only reads a line without
                ' parsing the seed. The loop stops at end of file, because ReadLine returns
                ' Nothing and VB compares Nothing equal to "". A blank line in the middle also
                ' stops it.
                line = "''''"

                Do While (line <> "")

                    ' Keeps the window responsive while a long file is read.
                    Application.DoEvents()

                    If (Microsoft.VisualBasic.Left(line, 1) <> "'") Then

                        ' The line is handed over through the shared TempBuffer, the same byte
                        ' buffer PortDataReceived_T8 decodes. ASCII encoding turns non-ASCII
                        ' characters into '?'.
                        TempBuffer = System.Text.Encoding.ASCII.GetBytes(line)

                        PortDataReceived_T8()

                        line = OBJREADER.ReadLine()

                    Else
                        line = OBJREADER.ReadLine()
                    End If

                Loop

                '' CLOSE FILE
                OBJREADER.Close()

            End If

        Catch ex As Exception
            ' Any parse error raised inside PortDataReceived_T8 also lands here. The text gathered
            ' up to that line is still shown below.
            MsgBox("THE FILE COULD NOT BE OPENED" & vbCrLf & _
                   "Error message:" & vbCrLf & vbCrLf & ex.Message, , "ERROR")
        End Try

        TextBox_INPUT_T8.Text = input_string
        TextBox_OUTPUT_T8.Text = output_string

        Me.Cursor = Cursors.Default

    End Sub

    Public Sub PortDataReceived_T8()

        ' Every line passed in, including headers, is echoed into input_string.
        input_string = input_string + System.Text.Encoding.ASCII.GetString(TempBuffer) + vbCrLf
        line = System.Text.Encoding.ASCII.GetString(TempBuffer)

        If (Microsoft.VisualBasic.Left(line, 1) = "'") Then
        Else
            'REALLY IMPORTANT -> IT REMOVES ENTER CHARACTERS
            CH = line.Split(StringSeparators, StringSplitOptions.None)

            ' Shifts the fields right by one so CH(0) can hold the row counter. The split must
            ' give at least six elements or CH(5) fails. Afterwards, the first five fields sit in
            ' CH(1) to CH(5) and the original sixth is overwritten.
            For i = 5 To 1 Step -1
                CH(i) = CH(i - 1)
            Next


            CH(0) = counter.ToString

            'NORMAL DATA LINE
            If (info_ok = 1) Then

                ' Coefficients are re-read from the text boxes on every data line, so an edit made
                ' before loading applies to all rows.
                coefa = TextBox_COEF_A_T8.Text
                coefb = TextBox_COEF_B_T8.Text
                coefc = TextBox_COEF_C_T8.Text
                coeft = TextBox_COEF_T_T8.Text

                ' Channels A, B and C are raw × coefficient × 0.00980665, rounded to 2 decimals.
                ' For example, raw 1000 with coefficient 1 gives 9.81.
                temp = Double.Parse(CH(2)) * coefa * (0.00980665) ' X BARRA
                CH(2) = Math.Round(temp, 2).ToString

                temp = Double.Parse(CH(3)) * coefb * (0.00980665) ' Y BARRA
                CH(3) = Math.Round(temp, 2).ToString

                temp = Double.Parse(CH(4)) * coefc * (0.00980665) ' PT
                CH(4) = Math.Round(temp, 2).ToString

                ' The T channel is divided by its coefficient rather than multiplied.
                temp = Double.Parse(CH(5)) / coeft
                CH(5) = Math.Round(temp, 2).ToString

                dt_T8.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))

                ' Each stored row is appended to output_string as six fields joined by ";".
                output_string = output_string + dt_T8.Rows(dt_T8.Rows.Count - 1).Item(0).ToString + ";" + dt_T8.Rows(dt_T8.Rows.Count - 1).Item(1).ToString + ";" +
                dt_T8.Rows(dt_T8.Rows.Count - 1).Item(2).ToString + ";" + dt_T8.Rows(dt_T8.Rows.Count - 1).Item(3).ToString + ";" + dt_T8.Rows(dt_T8.Rows.Count - 1).Item(4).ToString + ";" + dt_T8.Rows(dt_T8.Rows.Count - 1).Item(5).ToString + System.Environment.NewLine

            End If


            ' The first non-comment line holds the four coefficients in CH(2) to CH(5). They fill
            ' only empty boxes, so values the user typed are kept.
            If ((counter = 0) And (info_ok = 0)) Then

                coefa = Double.Parse(CH(2))
                coefb = Double.Parse(CH(3))
                coefc = Double.Parse(CH(4))
                coeft = Double.Parse(CH(5))

                If (TextBox_COEF_A_T8.Text = "") Then TextBox_COEF_A_T8.Text = coefa.ToString
                If (TextBox_COEF_B_T8.Text = "") Then TextBox_COEF_B_T8.Text = coefb.ToString
                If (TextBox_COEF_C_T8.Text = "") Then TextBox_COEF_C_T8.Text = coefc.ToString
                If (TextBox_COEF_T_T8.Text = "") Then TextBox_COEF_T_T8.Text = coeft.ToString

            End If

            ' The second line carries the test name, number, MGR and trigger port. counter returns
            ' to 0 and the increment below makes it 1, so the first data row is numbered 1. This
            ' line is not stored, because info_ok was still 0 when the data check ran.
            If ((counter = 1) And (info_ok = 0)) Then


                If (TextBox_TEST_NAME_T8.Text = "") Then TextBox_TEST_NAME_T8.Text = CH(2)
                If (TextBox_TEST_N_T8.Text = "") Then TextBox_TEST_N_T8.Text = CH(3)
                If (TextBox_MGR_T8.Text = "") Then TextBox_MGR_T8.Text = CH(4)
                If (TextBox_TRIG_PORT_T8.Text = "") Then TextBox_TRIG_PORT_T8.Text = CH(5)

                counter = 0
                info_ok = 1

            End If

            counter = counter + 1

        End If

    End Sub


    '--------------------------------------------------------------------------------------------
    'THRUST T8 APPLICATION
    '--------------------------------------------------------------------------------------------
    Public Sub HideLabels_T8()

        ' Hides every result label of the T8 panel until a new plot shows them.
        Label_Fmax_T8.Visible = False
        Label_TFmax_T8.Visible = False
        Label_Favg_T8.Visible = False
        Label_Tburn_T8.Visible = False
        Label_Isp_T8.Visible = False

        Label_Ito_T8.Visible = False
        Label_Mgr_T8.Visible = False
        Label_CLASS_T8.Visible = False
        Label_M_LEVEL_T8.Visible = False

    End Sub

    ''' <summary>
    ''' The "_Mg" boxes switch the major grid and the "mg" boxes switch the minor grid, each for its
    ''' own axis.
    ''' </summary>
    Private Sub CheckBox_X_Mg_T8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_X_Mg_T8.CheckedChanged
        If (CheckBox_X_Mg_T8.Checked = True) Then
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MajorGrid.Enabled = True
        Else
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Xmg_T8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Xmg_T8.CheckedChanged
        If (CheckBox_Xmg_T8.Checked = True) Then
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MinorGrid.Enabled = True
        Else
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MinorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Y_Mg_T8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Y_Mg_T8.CheckedChanged
        If (CheckBox_Y_Mg_T8.Checked = True) Then
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MajorGrid.Enabled = True
        Else
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Ymg_T8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Ymg_T8.CheckedChanged
        If (CheckBox_Ymg_T8.Checked = True) Then
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MinorGrid.Enabled = True
        Else
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MinorGrid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Parse errors are ignored, so partial input such as "-" leaves the axis unchanged. Emptying
    ''' the box restores the stored minimum.
    ''' </summary>
    Private Sub TextBox_Ymin_T8_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymin_T8.TextChanged
        If (TextBox_Ymin_T8.Text <> "") Then
            Try
                Chart_T8.ChartAreas("ChartArea_T8").AxisY.Minimum = Double.Parse(TextBox_Ymin_T8.Text)
            Catch ex As Exception

            End Try
        Else
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.Minimum = Math.Round(T8_y_min_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the minimum handler for the Y axis maximum.
    ''' </summary>
    Private Sub TextBox_Ymax_T8_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymax_T8.TextChanged
        If (TextBox_Ymax_T8.Text <> "") Then
            Try
                Chart_T8.ChartAreas("ChartArea_T8").AxisY.Maximum = Double.Parse(TextBox_Ymax_T8.Text)
            Catch ex As Exception

            End Try
        Else
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.Maximum = Math.Round(T8_y_max_abs, 2)
        End If
    End Sub

    Private Sub Button_RESET_T8_Click(sender As Object, e As EventArgs) Handles Button_RESET_T8.Click

        '------------------------------------------------------
        'RESET LABELS AND CHART AND OTHER OBJECTS IN SUBSTEP 8
        HideLabels_T8()
        ' Clearing a non-empty Y limit box or unchecking a grid box fires its handler, which
        ' resets that limit or grid on Chart_T8. Emptying the input and output boxes allows a new
        ' file to be opened.
        Chart_T8.ChartAreas("ChartArea_T8").Visible = False
        Chart_T8.Series("T8_CHA").Points.Clear()
        Chart_T8.Series("T8_CHB").Points.Clear()
        Chart_T8.Series("T8_CHC").Points.Clear()
        Chart_T8.Series("T8_CHT").Points.Clear()
        dt_T8.Clear()
        TextBox_INPUT_T8.Clear()
        TextBox_OUTPUT_T8.Clear()
        CheckBox_CHA_T8.Checked = False
        CheckBox_CHB_T8.Checked = False
        CheckBox_CHC_T8.Checked = False
        CheckBox_CHT_T8.Checked = False

        TextBox_Xmin_T8.Clear()
        TextBox_Ymin_T8.Clear()
        TextBox_Xmax_T8.Clear()
        TextBox_Ymax_T8.Clear()

        CheckBox_X_Mg_T8.Checked = False
        CheckBox_Y_Mg_T8.Checked = False
        CheckBox_Xmg_T8.Checked = False
        CheckBox_Ymg_T8.Checked = False

        CheckBox_WAIVER_T8.Checked = False
        ' Restores the default analysis settings: waiver unchecked at 0.5, incremental checked
        ' with 3 increments, and steady state 0.25.
        TextBox_WAIVER_T8.Text = "0.5"
        CheckBox_INCREMENTAL_T8.Checked = True
        TextBox_INCREMENTS_T8.Text = "3"
        TextBox_STEADY_STATE_T8.Text = "0.25"

        TextBox_COEF_A_T8.Clear()
        TextBox_COEF_C_T8.Clear()
        TextBox_COEF_B_T8.Clear()
        TextBox_COEF_T_T8.Clear()
        TextBox_TEST_N_T8.Clear()
        TextBox_TRIG_PORT_T8.Clear()
        TextBox_TEST_NAME_T8.Clear()
        TextBox_MGR_T8.Clear()
        TextBox_NOTES_T8.Clear()

    End Sub

End Class
