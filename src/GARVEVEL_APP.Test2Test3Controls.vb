' Event handlers for the second and third tabs of the form, working on shared fields of the
' partial class. On tab 2, a button turns the selected span of dt_T2 rows into time/value text and
' chart points for the ENG tab, shifted so the span starts at zero. On tab 3, opening a text file
' sends each non-comment line through PortDataReceived_T3. That routine reads the first two data
' lines as coefficients and test details, then scales every later line into a dt_T3 row and a
' semicolon-separated output line. The other handlers keep the channel checkboxes exclusive, drive
' the chart grids and Y limits, save a screen image and reset the tab, and a file can only be
' opened once reset has emptied the input and output boxes.
#Region "   IMPORTS"

Imports System.IO
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Text
Imports System.Drawing.Printing

Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

Imports DSPLib

#End Region

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

#Region "   GLOBALS"

    'THRUST COMMANDS GLOBALS

    'TAB 2

    'TAB 3

    Dim T3_y_min_abs As Double
    ''' <summary>
    ''' With T3_y_min_abs, the Y axis limits that the chart goes back to, rounded to two decimals,
    ''' when the Ymin or Ymax box is emptied.
    ''' </summary>
    Dim T3_y_max_abs As Double

#End Region

#Region "   CONTROLS"

#End Region

#Region "   SEZIONE LOAD-GRAPH DA FILE_T2 FUNCTIONS"

    ''' <summary>
    ''' Checking waiver unchecks incremental, but unchecking it leaves the other alone, so both may
    ''' be clear. Setting Checked to False re-fires the other handler, which acts only on True, so
    ''' there is no loop.
    ''' </summary>
    Private Sub CheckBox_WAIVER_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_WAIVER_T2.CheckedChanged
        If CheckBox_WAIVER_T2.Checked = True Then
            CheckBox_INCREMENTAL_T2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the waiver handler: checking incremental clears waiver.
    ''' </summary>
    Private Sub CheckBox_INCREMENTAL_T2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_INCREMENTAL_T2.CheckedChanged
        If CheckBox_INCREMENTAL_T2.Checked = True Then
            CheckBox_WAIVER_T2.Checked = False
        End If
    End Sub

#End Region

#Region "   GUI TAB_2 BUTTON"

    ''' <summary>
    ''' Builds ENG data from the dt_T2 rows between f_start_position and f_end_position. Column 1 is
    ''' time and column 2 or 3 is the channel A or B value, offset by f_start_time and f_start_value
    ''' and rounded to three decimals.
    ''' </summary>
    Private Sub Button_ENG_T2_Click(sender As Object, e As EventArgs) Handles Button_ENG_T2.Click
        Dim j As Integer
        ResetEng()
        TextBox_ENG_MGR.Text = TextBox_MGR_T2.Text
        ' The code is motor_class followed by favg rounded to a whole number, e.g. 12.6 gives 13.
        TextBox_ENG_CODE.Text = motor_class & Round(favg, 0).ToString
        ' temp_string is cleared once, not per channel, so with both channel boxes checked the
        ' channel B lines follow channel A in the same text and chart series.
        temp_string = ""
        If CheckBox_CHA_T2.Checked = True Then
            ' The start row itself is skipped, and the loop runs through the end row inclusive.
            For j = f_start_position + 1 To f_end_position 'metti qui nella matrice elementi necessari ad esportare directly ENG FILE
                x = Double.Parse(dt_T2.Rows(j).Item(1)) - f_start_time
                y = Double.Parse(dt_T2.Rows(j).Item(2)) - f_start_value
                x = Round(x, 3)
                y = Round(y, 3)
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next
            ' If the last value does not round to zero, a closing zero point is added one sample
            ' step after the end. For example, start 1.000, end 3.500 and previous row 3.450 give
            ' x = 2.5 + 0.05 = 2.55 with y 0. This point goes into the text only, not the chart.
            If Round(Double.Parse(dt_T2.Rows(f_end_position).Item(2)), 3) <> 0 Then
                x = Round(Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position).Item(1)), 3) + Round(Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - Double.Parse(dt_T2.Rows(f_end_position - 1).Item(1)), 3)
                y = 0
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
            End If

            TextBox_ENG_DATA.Text = temp_string
            ' Switches to the ENG page so the result is shown.
            TabControl1.SelectedTab = TabPage12
        End If
        If CheckBox_CHB_T2.Checked = True Then
            For j = f_start_position + 1 To f_end_position 'metti qui nella matrice elementi necessari ad esportare directly ENG FILE
                x = Double.Parse(dt_T2.Rows(j).Item(1)) - f_start_time
                y = Double.Parse(dt_T2.Rows(j).Item(3)) - f_start_value
                x = Round(x, 3)
                y = Round(y, 3)
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next
            ' Same closing point as for channel A, judged on column 3.
            If Round(Double.Parse(dt_T2.Rows(f_end_position).Item(3)), 3) <> 0 Then
                x = Round(Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position).Item(1)), 3) + Round(Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - Double.Parse(dt_T2.Rows(f_end_position - 1).Item(1)), 3)
                y = 0
                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine
            End If

            TextBox_ENG_DATA.Text = temp_string
            TabControl1.SelectedTab = TabPage12
        End If
    End Sub

#End Region

#Region "   GUI TAB_3 CHECKBOXES"

    ''' <summary>
    ''' The four channel boxes act like radio buttons that may all be off: checking any one clears
    ''' the other three, whose handlers then do nothing because they act only on True.
    ''' </summary>
    Private Sub CheckBox_CHA_T3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHA_T3.CheckedChanged
        If CheckBox_CHA_T3.Checked = True Then
            CheckBox_CHB_T3.Checked = False
            CheckBox_CHC_T3.Checked = False
            CheckBox_CHT_T3.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHB_T3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHB_T3.CheckedChanged
        If CheckBox_CHB_T3.Checked = True Then
            CheckBox_CHA_T3.Checked = False
            CheckBox_CHC_T3.Checked = False
            CheckBox_CHT_T3.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHC_T3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHC_T3.CheckedChanged
        If CheckBox_CHC_T3.Checked = True Then
            CheckBox_CHA_T3.Checked = False
            CheckBox_CHB_T3.Checked = False
            CheckBox_CHT_T3.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHT_T3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_CHT_T3.CheckedChanged
        If CheckBox_CHT_T3.Checked = True Then
            CheckBox_CHA_T3.Checked = False
            CheckBox_CHB_T3.Checked = False
            CheckBox_CHC_T3.Checked = False
        End If
    End Sub

#End Region

#Region "   GUI_TAB_3 BUTTONS PLOT_IMG_OPEN"

    Private Sub Button_PLOT_T3_Click(sender As Object, e As EventArgs) Handles Button_PLOT_T3.Click
        PlotOffLine_T3()
    End Sub

    Private Sub Button_IMG_T3_Click(sender As Object, e As EventArgs) Handles Button_IMG_T3.Click
        ' Copies the screen area under the form at its current position and size, so any window
        ' overlapping the form is captured as well.
        Dim imgTest = New Bitmap(Me.Width, Me.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim thisGraphic As Graphics = Graphics.FromImage(imgTest)
        thisGraphic.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        ' The name is built from date and time parts without zero padding; Explorer is then opened
        ' on the working folder.
        imgTest.Save(Directory.GetCurrentDirectory & "/" & "GLCD_THRUST_STAND_T3_" & Date.Now.Year & "_" & Date.Now.Month & "_" & Date.Now.Day & "_" & Date.Now.Hour & "_" & Date.Now.Minute & "_" & Date.Now.Second & ".png", System.Drawing.Imaging.ImageFormat.Png)
        System.Diagnostics.Process.Start("explorer.exe", Directory.GetCurrentDirectory)

    End Sub

    Private Sub Button_OPEN_T3_Click(sender As Object, e As EventArgs) Handles Button_OPEN_T3.Click
        Dim strmReader As IO.StreamReader
        ' An Exclamation MsgBox has only an OK button, so this always exits. A file can be loaded
        ' only when both boxes are empty, for example after Reset.
        If TextBox_INPUT_T3.Text <> "" Or TextBox_OUTPUT_T3.Text <> "" Then
            If MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If
        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

        ' Resets the parser state so PortDataReceived_T3 treats the first data lines of the new
        ' file as header lines again.
        input_string = ""                                                                                       'pulizia delle variabili globali
        output_string = ""
        counter = 0
        info_ok = 0

        dt_T3.Clear()                                                                                           'pulizia della datatable

        Me.Cursor = Cursors.WaitCursor                                                                          'cursore a "wait"

        Try
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                strmReader = New System.IO.StreamReader(OpenFileDialog1.FileName)
                ' Seeds line with a comment-style value so the loop is entered and the first pass
                ' only reads the first line. The loop stops at the first empty line or at end of
                ' file, where ReadLine returns Nothing, which VB compares equal to an empty
                ' string.
                line = "''''"
                Do Until line = ""
                    ' Keeps the window responsive while long files are read.
                    Application.DoEvents()
                    If Strings.Left(line, 1) <> "'" Then
                        ' The line is handed over as ASCII bytes in TempBuffer, the buffer
                        ' PortDataReceived_T3 decodes, so file lines go through the same parser.
                        TempBuffer = Encoding.ASCII.GetBytes(line)
                        PortDataReceived_T3()
                        line = strmReader.ReadLine
                    Else
                        line = strmReader.ReadLine

                    End If
                Loop
                strmReader.Close()
            End If
        Catch ex As Exception
            ' Any read or parse error ends the load here. Rows parsed so far stay in dt_T3, and
            ' the text boxes below still receive what was gathered.
            MsgBox("THE FILE COULD NOT BE OPENED" & vbNewLine & "Error message:" & vbNewLine & vbNewLine & ex.Message, , "ERROR")
        End Try

        TextBox_INPUT_T3.Text = input_string
        TextBox_OUTPUT_T3.Text = output_string

        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Parses the line in TempBuffer, which must split into at least six fields. counter and
    ''' info_ok sequence the lines: the first data line holds coefficients, the second holds test
    ''' details, and every later line is data.
    ''' </summary>
    Public Sub PortDataReceived_T3()
        input_string = input_string & Encoding.ASCII.GetString(TempBuffer) & vbNewLine
        line = Encoding.ASCII.GetString(TempBuffer)

        ' Lines starting with an apostrophe are comments and are only echoed into input_string.
        If Strings.Left(line, 1) = "'" Then
        Else
            CH = line.Split(StringSeparators, StringSplitOptions.None)

            ' Shifting from the top down moves each value before it is overwritten. The first five
            ' fields end up in CH(1) to CH(5), the original sixth field is dropped, and CH(0)
            ' takes counter as a row index.
            For i = 5 To 1 Step -1
                CH(i) = CH(i - 1)
            Next
            CH(0) = counter.ToString

            'TAB 3
            If info_ok = 1 Then
                ' Coefficients are reread from the text boxes on every data row, so values typed
                ' by the user take precedence over those found in the file header.
                coefa = TextBox_COEF_A_T3.Text
                coefb = TextBox_COEF_B_T3.Text
                coefc = TextBox_COEF_C_T3.Text
                coeft = TextBox_COEF_T_T3.Text

                ' Channels A to C are multiplied by their coefficient and 0.00980665, and channel
                ' T is divided by its coefficient, all rounded to two decimals. For example, raw
                ' 1000 with coefficient 2 gives 19.61, and raw 500 with coefficient 10 gives 50.
                temp = Double.Parse(CH(2)) * coefa * 0.00980665
                CH(2) = Round(temp, 2).ToString
                temp = Double.Parse(CH(3)) * coefb * 0.00980665
                CH(3) = Round(temp, 2).ToString
                temp = Double.Parse(CH(4)) * coefc * 0.00980665
                CH(4) = Round(temp, 2).ToString
                temp = Double.Parse(CH(5)) / coeft
                CH(5) = Round(temp, 2).ToString

                dt_T3.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))

                ' Writes the row just added, read back from dt_T3, as six semicolon-separated
                ' fields.
                output_string = output_string & dt_T3.Rows(dt_T3.Rows.Count - 1).Item(0).ToString & ";" & dt_T3.Rows(dt_T3.Rows.Count - 1).Item(1).ToString & ";" & dt_T3.Rows(dt_T3.Rows.Count - 1).Item(2).ToString & ";" & dt_T3.Rows(dt_T3.Rows.Count - 1).Item(3).ToString & ";" & dt_T3.Rows(dt_T3.Rows.Count - 1).Item(4).ToString & ";" & dt_T3.Rows(dt_T3.Rows.Count - 1).Item(5).ToString & Environment.NewLine

            End If

            ' First data line of a file: its fields are the four coefficients, and each box is
            ' filled only if still empty. The data block above runs only when info_ok is 1, so
            ' header lines are never stored as rows.
            If counter = 0 And info_ok = 0 Then
                coefa = Double.Parse(CH(2))
                coefb = Double.Parse(CH(3))
                coefc = Double.Parse(CH(4))
                coeft = Double.Parse(CH(5))

                If TextBox_COEF_A_T3.Text = "" Then TextBox_COEF_A_T3.Text = coefa.ToString
                If TextBox_COEF_B_T3.Text = "" Then TextBox_COEF_B_T3.Text = coefb.ToString
                If TextBox_COEF_C_T3.Text = "" Then TextBox_COEF_C_T3.Text = coefc.ToString
                If TextBox_COEF_T_T3.Text = "" Then TextBox_COEF_T_T3.Text = coeft.ToString

            End If

            ' Second line: test name, number, MGR and trigger port. counter is reset here and
            ' incremented below, so the first data row gets index 1, and info_ok switches to data
            ' mode.
            If counter = 1 And info_ok = 0 Then
                If TextBox_TEST_NAME_T3.Text = "" Then TextBox_TEST_NAME_T3.Text = CH(2)
                If TextBox_TEST_N_T3.Text = "" Then TextBox_TEST_N_T3.Text = CH(3)
                If TextBox_MGR_T3.Text = "" Then TextBox_MGR_T3.Text = CH(4)
                If TextBox_TRIG_PORT_T3.Text = "" Then TextBox_TRIG_PORT_T3.Text = CH(5)
                counter = 0
                info_ok = 1
            End If

            counter = counter + 1

        End If
    End Sub

#End Region

#Region "   GUI_TAB_3 ADDITIONAL_STUFF"

    ''' <summary>
    ''' Hides the nine result labels of tab 3.
    ''' </summary>
    Public Sub HideLabels_T3()
        Label_Fmax_T3.Visible = False
        Label_TFmax_T3.Visible = False
        Label_Favg_T3.Visible = False
        Label_Tburn_T3.Visible = False
        Label_Isp_T3.Visible = False
        Label_Ito_T3.Visible = False
        Label_Mgr_T3.Visible = False
        Label_CLASS_T3.Visible = False
        Label_M_LEVEL_T3.Visible = False
    End Sub

    ''' <summary>
    ''' Each grid box switches one grid of ChartArea_T3: X_Mg and Y_Mg the major grids, Xmg and Ymg
    ''' the minor ones.
    ''' </summary>
    Private Sub CheckBox_X_Mg_T3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_X_Mg_T3.CheckedChanged
        If CheckBox_X_Mg_T3.Checked = True Then
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MajorGrid.Enabled = True
        Else
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Xmg_T3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Xmg_T3.CheckedChanged
        If CheckBox_Xmg_T3.Checked = True Then
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MinorGrid.Enabled = True

        Else
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MinorGrid.Enabled = False

        End If
    End Sub

    Private Sub CheckBox_Y_Mg_T3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Y_Mg_T3.CheckedChanged
        If CheckBox_Y_Mg_T3.Checked = True Then
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MajorGrid.Enabled = True
        Else
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Ymg_T3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_Ymg_T3.CheckedChanged
        If CheckBox_Ymg_T3.Checked = True Then
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MinorGrid.Enabled = True
        Else
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MinorGrid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A number sets the Y minimum, while text that does not parse, such as a lone minus sign, is
    ''' ignored and leaves the axis as it was. Emptying the box restores T3_y_min_abs rounded to two
    ''' decimals.
    ''' </summary>
    Private Sub TextBox_Ymin_T3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymin_T3.TextChanged
        If TextBox_Ymin_T3.Text <> "" Then
            Try
                Chart_T3.ChartAreas("ChartArea_T3").AxisY.Minimum = Double.Parse(TextBox_Ymin_T3.Text)
            Catch ex As Exception
            End Try
        Else
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.Minimum = Round(T3_y_min_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Same as the Ymin handler, for the maximum and T3_y_max_abs.
    ''' </summary>
    Private Sub TextBox_Ymax_T3_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Ymax_T3.TextChanged
        If TextBox_Ymax_T3.Text <> "" Then
            Try
                Chart_T3.ChartAreas("ChartArea_T3").AxisY.Maximum = Double.Parse(TextBox_Ymax_T3.Text)
            Catch ex As Exception
            End Try
        Else
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.Maximum = Round(T3_y_max_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Returns tab 3 to its start state. Emptying the input and output boxes lets Button_OPEN_T3
    ''' load a new file, and clearing Ymin and Ymax fires their handlers, which put the axis back to
    ''' the stored limits.
    ''' </summary>
    Private Sub Button_RESET_T3_Click(sender As Object, e As EventArgs) Handles Button_RESET_T3.Click
        HideLabels_T3()
        Chart_T3.ChartAreas("ChartArea_T3").Visible = False
        Chart_T3.Series("T3_CHA").Points.Clear()
        Chart_T3.Series("T3_CHB").Points.Clear()
        Chart_T3.Series("T3_CHC").Points.Clear()
        Chart_T3.Series("T3_CHT").Points.Clear()

        dt_T3.Clear()

        TextBox_INPUT_T3.Clear()
        TextBox_OUTPUT_T3.Clear()
        CheckBox_CHA_T3.Checked = False
        CheckBox_CHB_T3.Checked = False
        CheckBox_CHC_T3.Checked = False
        CheckBox_CHT_T3.Checked = False

        TextBox_Xmin_T3.Clear()
        TextBox_Ymin_T3.Clear()
        TextBox_Xmax_T3.Clear()
        TextBox_Ymax_T3.Clear()

        CheckBox_X_Mg_T3.Checked = False
        CheckBox_Y_Mg_T3.Checked = False
        CheckBox_Xmg_T3.Checked = False
        CheckBox_Ymg_T3.Checked = False

        ' Default detection settings: waiver off with 0.5, incremental on with 3 increments,
        ' steady state 0.25.
        CheckBox_WAIVER_T3.Checked = False
        TextBox_WAIVER_T3.Text = "0.5"
        CheckBox_INCREMENTAL_T3.Checked = True
        TextBox_INCREMENTS_T3.Text = "3"
        TextBox_STEADY_STATE_T3.Text = "0.25"

        ' Emptying the coefficient and test boxes lets the next file's header lines fill them
        ' again.
        TextBox_COEF_A_T3.Clear()
        TextBox_COEF_C_T3.Clear()
        TextBox_COEF_B_T3.Clear()
        TextBox_COEF_T_T3.Clear()
        TextBox_TEST_N_T3.Clear()
        TextBox_TRIG_PORT_T3.Clear()
        TextBox_TEST_NAME_T3.Clear()
        TextBox_MGR_T3.Clear()
        TextBox_NOTES_T3.Clear()
    End Sub

#End Region

End Class
