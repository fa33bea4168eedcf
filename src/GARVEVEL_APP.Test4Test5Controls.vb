' Drives the controls of two test tabs on the form. The T4 side exports the chosen thrust channel
' segment, from the row after f_start_position through f_end_position, to the engineering tab as
' text and chart points. The T5 side reads a saved text file line by line and passes each line
' through PortDataReceived_T5, which fills dt_T5 and the input and output text. That parser relies
' on form-level state that Button_OPEN_T5_Click resets first: TempBuffer, line, CH, counter,
' info_ok, the coef values and both strings. In each file the first data line holds coefficients,
' the second holds test details, and every later line is a reading.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Color
Imports System.Resources
Imports System.Threading.Thread
Imports Microsoft.VisualBasic
Imports System.Linq
Imports System.Xml.Linq
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Math
Imports System.Data.OleDb

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Y-axis limits that the Ymin and Ymax handlers fall back to when their text box is emptied;
    ''' this code only reads them.
    ''' </summary>
    Dim T5_y_min_abs As Double
    Dim T5_y_max_abs As Double

    ''' <summary>
    ''' Keeps the waiver and incremental modes exclusive. Unchecking does nothing, so both may be
    ''' off, and unchecking the other box does not call back into this handler in a loop.
    ''' </summary>
    Private Sub CheckBox_WAIVER_T4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_WAIVER_T4.CheckedChanged

        If CheckBox_WAIVER_T4.Checked = True Then
            CheckBox_INCREMENTAL_T4.Checked = False
        End If

    End Sub
    Private Sub CheckBox_INCREMENTAL_T4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_INCREMENTAL_T4.CheckedChanged

        If CheckBox_INCREMENTAL_T4.Checked = True Then
            CheckBox_WAIVER_T4.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the engineering tab from the T4 table. If both channel boxes are checked,
    ''' temp_string is not cleared between them, so channel B's rows follow channel A's in the same
    ''' text and chart series.
    ''' </summary>
    Private Sub Button_ENG_T4_Click(sender As System.Object, e As System.EventArgs) Handles Button_ENG_T4.Click

        Dim i As Integer


        'Reset Eng
        ResetEng()

        'Set MGR
        TextBox_ENG_MGR.Text = TextBox_MGR_T4.Text

        'Set Code
        TextBox_ENG_CODE.Text = motor_class & System.Math.Round(favg, 0).ToString

        'Print Results
        temp_string = ""

        If CheckBox_CHA_T4.Checked = True Then

            ' Column 1 is time and column 2 is channel A. Each point is shifted so the start
            ' sample is the origin, e.g. time 1.5004 with f_start_time 1.0 gives x 0.5. The start
            ' row itself is excluded.
            For i = (f_start_position + 1) To f_end_position

                x = Double.Parse(CStr(dt_T4.Rows(i)(1))) - f_start_time
                y = Double.Parse(CStr(dt_T4.Rows(i)(2))) - f_start_value
                x = System.Math.Round(x, 3)
                y = System.Math.Round(y, 3)

                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine

                'Plot Eng
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                ' The tooltip is a series-wide format string, so setting it on every pass has the
                ' same effect as setting it once.
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"

            Next

            ' If the last raw sample, not offset by f_start_value, is nonzero, a closing zero
            ' point is added one sample interval past the end. For example, start 1.0, end 3.0 and
            ' previous 2.98 give x = 2.0 + 0.02 = 2.02. This point goes only to the text, not to
            ' the chart.
            If Math.Round(Double.Parse(CStr(dt_T4.Rows(f_end_position)(2))), 3) <> 0 Then

                x = Math.Round(Double.Parse(CStr(dt_T4.Rows(f_end_position)(1))) - Double.Parse(CStr(dt_T4.Rows(f_start_position)(1))), 3) + Math.Round(Double.Parse(CStr(dt_T4.Rows(f_end_position)(1))) - Double.Parse(CStr(dt_T4.Rows(f_end_position - 1)(1))), 3)
                y = 0

                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine

            End If

            TextBox_ENG_DATA.Text = temp_string
            ' Brings the engineering tab forward so the exported data is visible.
            TabControl1.SelectedTab = TabPage12

        End If

        ' Same export as channel A but reads column 3, still offset by f_start_value.
        If CheckBox_CHB_T4.Checked = True Then

            For i = (f_start_position + 1) To f_end_position

                x = Double.Parse(CStr(dt_T4.Rows(i)(1))) - f_start_time
                y = Double.Parse(CStr(dt_T4.Rows(i)(3))) - f_start_value
                x = System.Math.Round(x, 3)
                y = System.Math.Round(y, 3)

                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine

                'Plot Eng
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"

            Next

            If Math.Round(Double.Parse(CStr(dt_T4.Rows(f_end_position)(3))), 3) <> 0 Then

                x = Math.Round(Double.Parse(CStr(dt_T4.Rows(f_end_position)(1))) - Double.Parse(CStr(dt_T4.Rows(f_start_position)(1))), 3) + Math.Round(Double.Parse(CStr(dt_T4.Rows(f_end_position)(1))) - Double.Parse(CStr(dt_T4.Rows(f_end_position - 1)(1))), 3)
                y = 0

                temp_string = temp_string & x.ToString & " " & y.ToString & vbNewLine

            End If

            TextBox_ENG_DATA.Text = temp_string
            TabControl1.SelectedTab = TabPage12

        End If

    End Sub

    ''' <summary>
    ''' The four T5 channel boxes act like radio buttons: checking one clears the other three, and
    ''' unchecking leaves the rest as they are.
    ''' </summary>
    Private Sub CheckBox_CHA_T5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_CHA_T5.CheckedChanged
        If CheckBox_CHA_T5.Checked = True Then
            CheckBox_CHB_T5.Checked = False
            CheckBox_CHC_T5.Checked = False
            CheckBox_CHT_T5.Checked = False
        End If
    End Sub
    Private Sub CheckBox_CHB_T5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_CHB_T5.CheckedChanged
        If CheckBox_CHB_T5.Checked = True Then
            CheckBox_CHA_T5.Checked = False
            CheckBox_CHC_T5.Checked = False
            CheckBox_CHT_T5.Checked = False
        End If
    End Sub
    Private Sub CheckBox_CHC_T5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_CHC_T5.CheckedChanged
        If CheckBox_CHC_T5.Checked = True Then
            CheckBox_CHA_T5.Checked = False
            CheckBox_CHB_T5.Checked = False
            CheckBox_CHT_T5.Checked = False
        End If
    End Sub
    Private Sub CheckBox_CHT_T5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_CHT_T5.CheckedChanged
        If CheckBox_CHT_T5.Checked = True Then
            CheckBox_CHA_T5.Checked = False
            CheckBox_CHB_T5.Checked = False
            CheckBox_CHC_T5.Checked = False
        End If
    End Sub

    Private Sub Button_PLOT_T5_Click(sender As System.Object, e As System.EventArgs) Handles Button_PLOT_T5.Click

        PlotOffLine_T5()

    End Sub
    ''' <summary>
    ''' Captures the screen area under the form, using its location and size, into a PNG in the
    ''' current directory, then opens that folder in Explorer. The date and time parts in the name
    ''' are not zero-padded, so a month of 3 appears as "3".
    ''' </summary>
    Private Sub Button_IMG_T5_Click(sender As System.Object, e As System.EventArgs) Handles Button_IMG_T5.Click

        'Salva Screenshot
        Dim Tela As New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim ge As Graphics = Graphics.FromImage(Tela)
        ge.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        Tela.Save(Directory.GetCurrentDirectory & "/GLCD_THRUST_STAND_T5_" & DateTime.Now.Year() & "_" & DateTime.Now.Month() & "_" & DateTime.Now.Day() & "_" & DateTime.Now.Hour() & "_" & DateTime.Now.Minute() & "_" & DateTime.Now.Second() & ".png", System.Drawing.Imaging.ImageFormat.Png)
        System.Diagnostics.Process.Start("explorer.exe", Directory.GetCurrentDirectory)

    End Sub
    ''' <summary>
    ''' Loads a recorded T5 text file into dt_T5 and the input and output boxes. The Exclamation
    ''' message box has only an OK button, so whenever either box already has text the method always
    ''' returns here and loads nothing. Reset must clear them first.
    ''' </summary>
    Private Sub Button_OPEN_T5_Click(sender As System.Object, e As System.EventArgs) Handles Button_OPEN_T5.Click

        'Verifica INPUT
        If TextBox_INPUT_T5.Text <> "" Or TextBox_OUTPUT_T5.Text <> "" Then
            If MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then Exit Sub
        End If

        'Initialize
        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"
        input_string = ""
        output_string = ""

        ' Resetting the header state makes the parser treat the file's first data line as
        ' coefficients again.
        counter = 0
        info_ok = 0

        'Clear T5 Data Table
        dt_T5.Clear()

        'Change Cursor
        Me.Cursor = Cursors.WaitCursor

        Try

            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                Dim sr As New StreamReader(OpenFileDialog1.FileName)

                ' Seeding line with a leading apostrophe lets the loop start and take the skip
                ' branch, which reads the first real line without parsing anything. The loop stops
                ' at the first blank line or at end of file, because VB treats Nothing as equal to
                ' "".
                line = "''''"

                While line <> ""

                    ' Keeps the form responsive while long files are read.
                    Application.DoEvents()

                    ' Lines beginning with an apostrophe are read past without being parsed or
                    ' echoed to the input text.
                    If Microsoft.VisualBasic.Left(line, 1) <> "'" Then

                        ' TempBuffer is the form-level buffer PortDataReceived_T5 decodes, so it
                        ' must be set before the call.
                        TempBuffer = Encoding.ASCII.GetBytes(line)

                        'Call EndByte Received
                        PortDataReceived_T5()

                        'Reads next Line
                        line = sr.ReadLine()

                    Else

                        line = sr.ReadLine()

                    End If

                End While

                sr.Close()

            End If

        Catch Ex As Exception

            ' After an error the method still fills the text boxes with whatever was parsed before
            ' the failure.
            MsgBox("THE FILE COULD NOT BE OPENED" & vbNewLine & "Error message:" & vbNewLine & vbNewLine & Ex.Message, , "ERROR")

        End Try

        'Populate Input/Output TextBoxes
        TextBox_INPUT_T5.Text = input_string
        TextBox_OUTPUT_T5.Text = output_string

        'Normal Cursor
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Parses the line held in TempBuffer. Every line, comments included, is echoed to
    ''' input_string. Non-comment lines pass through a two-line header stage controlled by counter
    ''' and info_ok before any reading is stored.
    ''' </summary>
    Public Sub PortDataReceived_T5()

        'Compose Input String
        input_string = input_string & Encoding.ASCII.GetString(TempBuffer) & vbNewLine

        'Compose Output String
        line = Encoding.ASCII.GetString(TempBuffer)

        ' Comment lines only reach the input echo; they neither advance counter nor add rows.
        If Microsoft.VisualBasic.Left(line, 1) = "'" Then
            '...comment line...
        Else

            'Get Channels
            CH = line.Split(StringSeparators, StringSplitOptions.None)

            'Increments Channels
            For i = 5 To 1 Step -1
                ' Shifts the split fields right so CH(0) can hold the sequence number. For example
                ' "a;b;c;d;e;f" becomes {counter,a,b,c,d,e}, and the sixth field is overwritten.
                ' The split must yield at least six elements or indexing CH(5) fails.
                CH(i) = CH(i - 1)
            Next i

            'Increments Seq Number
            CH(0) = counter.ToString

            ' Readings are stored only after both header lines are consumed. Coefficients are
            ' re-read from the text boxes for every row, so edits there affect later rows, and
            ' CDbl parses them with the current culture.
            If info_ok = 1 Then

                'Get Coefs
                coefa = CDbl(TextBox_COEF_A_T5.Text)
                coefb = CDbl(TextBox_COEF_B_T5.Text)
                coefc = CDbl(TextBox_COEF_C_T5.Text)
                coeft = CDbl(TextBox_COEF_T_T5.Text)

                'Convert Codes to Volts-to-Kg-to-Utils
                temp = Double.Parse(CH(2)) * coefa * 0.00980665
                CH(2) = Math.Round(temp, 2).ToString
                temp = Double.Parse(CH(3)) * coefb * 0.00980665
                CH(3) = Math.Round(temp, 2).ToString
                temp = Double.Parse(CH(4)) * coefc * 0.00980665
                CH(4) = Math.Round(temp, 2).ToString
                temp = Double.Parse(CH(5)) / coeft
                CH(5) = Math.Round(temp, 2).ToString

                'Plot Data
                dt_T5.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))

                'Compose Output String
                output_string = output_string & dt_T5.Rows(dt_T5.Rows.Count - 1).Item(0).ToString & ";" & dt_T5.Rows(dt_T5.Rows.Count - 1).Item(1).ToString & ";" & dt_T5.Rows(dt_T5.Rows.Count - 1).Item(2).ToString & ";" & dt_T5.Rows(dt_T5.Rows.Count - 1).Item(3).ToString & ";" & dt_T5.Rows(dt_T5.Rows.Count - 1).Item(4).ToString & ";" & dt_T5.Rows(dt_T5.Rows.Count - 1).Item(5).ToString & Environment.NewLine

            End If

            'Load Coefs and Other Info
            If counter = 0 And info_ok = 0 Then
                ' First data line: fields 2 to 5 become the coefficients. Boxes are filled only
                ' when empty, so values typed by the user take precedence over the file.
                coefa = Double.Parse(CH(2))
                coefb = Double.Parse(CH(3))
                coefc = Double.Parse(CH(4))
                coeft = Double.Parse(CH(5))
                If TextBox_COEF_A_T5.Text = "" Then TextBox_COEF_A_T5.Text = coefa.ToString
                If TextBox_COEF_B_T5.Text = "" Then TextBox_COEF_B_T5.Text = coefb.ToString
                If TextBox_COEF_C_T5.Text = "" Then TextBox_COEF_C_T5.Text = coefc.ToString
                If TextBox_COEF_T_T5.Text = "" Then TextBox_COEF_T_T5.Text = coeft.ToString
            End If

            'Load Tunning Info
            If counter = 1 And info_ok = 0 Then
                ' Second data line supplies test name, number, MGR and trigger port, again only
                ' into empty boxes. Setting counter to 0 and then incrementing it below makes the
                ' first reading's sequence number 1.
                If TextBox_TEST_NAME_T5.Text = "" Then TextBox_TEST_NAME_T5.Text = CH(2)
                If TextBox_TEST_N_T5.Text = "" Then TextBox_TEST_N_T5.Text = CH(3)
                If TextBox_MGR_T5.Text = "" Then TextBox_MGR_T5.Text = CH(4)
                If TextBox_TRIG_PORT_T5.Text = "" Then TextBox_TRIG_PORT_T5.Text = CH(5)
                counter = 0
                info_ok = 1
            End If

            ' Runs for every non-comment line, so header lines advance the state and readings get
            ' consecutive numbers 1, 2, 3 and so on.
            counter += 1

        End If


    End Sub
    ''' <summary>
    ''' Hides every computed result label on the T5 tab; Reset uses it.
    ''' </summary>
    Public Sub HideLabels_T5()

        Label_Fmax_T5.Visible = False
        Label_TFmax_T5.Visible = False
        Label_Favg_T5.Visible = False
        Label_Tburn_T5.Visible = False
        Label_Isp_T5.Visible = False
        Label_Ito_T5.Visible = False
        Label_Mgr_T5.Visible = False
        Label_CLASS_T5.Visible = False
        Label_M_LEVEL_T5.Visible = False

    End Sub

    ''' <summary>
    ''' Each grid checkbox turns its axis grid on or off to match its checked state.
    ''' </summary>
    Private Sub CheckBox_X_Mg_T5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_X_Mg_T5.CheckedChanged
        If CheckBox_X_Mg_T5.Checked = True Then
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MajorGrid.Enabled = True
        Else
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MajorGrid.Enabled = False
        End If
    End Sub
    Private Sub CheckBox_Xmg_T5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_Xmg_T5.CheckedChanged
        If CheckBox_Xmg_T5.Checked = True Then
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MinorGrid.Enabled = True
        Else
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MinorGrid.Enabled = False
        End If
    End Sub
    Private Sub CheckBox_Y_Mg_T5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_Y_Mg_T5.CheckedChanged
        If CheckBox_Y_Mg_T5.Checked = True Then
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MajorGrid.Enabled = True
        Else
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MajorGrid.Enabled = False
        End If
    End Sub
    Private Sub CheckBox_Ymg_T5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_Ymg_T5.CheckedChanged
        If CheckBox_Ymg_T5.Checked = True Then
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MinorGrid.Enabled = True
        Else
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MinorGrid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unparsable text, such as a lone "-" while typing, is ignored and the previous minimum stays.
    ''' Emptying the box restores T5_y_min_abs rounded to 2 decimals.
    ''' </summary>
    Private Sub TextBox_Ymin_T5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Ymin_T5.TextChanged
        If TextBox_Ymin_T5.Text <> "" Then
            Try
                Chart_T5.ChartAreas("ChartArea_T5").AxisY.Minimum = Double.Parse(TextBox_Ymin_T5.Text)
            Catch ex As Exception
            End Try
        Else
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.Minimum = Math.Round(T5_y_min_abs, 2)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the Ymin handler for the Y-axis maximum, falling back to T5_y_max_abs.
    ''' </summary>
    Private Sub TextBox_Ymax_T5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Ymax_T5.TextChanged
        If TextBox_Ymax_T5.Text <> "" Then
            Try
                Chart_T5.ChartAreas("ChartArea_T5").AxisY.Maximum = Double.Parse(TextBox_Ymax_T5.Text)
            Catch ex As Exception
            End Try
        Else
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.Maximum = Math.Round(T5_y_max_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Returns the T5 tab to its starting state. Clearing the input and output boxes is what allows
    ''' Button_OPEN_T5_Click to load again. Clearing a nonempty Ymin or Ymax box fires its handler
    ''' and resets the axis limit to the stored extreme.
    ''' </summary>
    Private Sub Button_RESET_T5_Click(sender As System.Object, e As System.EventArgs) Handles Button_RESET_T5.Click

        'Hide Tuning Labels
        HideLabels_T5()

        'Hide Chart
        Chart_T5.ChartAreas("ChartArea_T5").Visible = False

        'Clear Chart
        Chart_T5.Series("T5_CHA").Points.Clear()
        Chart_T5.Series("T5_CHB").Points.Clear()
        Chart_T5.Series("T5_CHC").Points.Clear()
        Chart_T5.Series("T5_CHT").Points.Clear()
        dt_T5.Clear()

        'CLEAR CONTROLS
        TextBox_INPUT_T5.Clear()
        TextBox_OUTPUT_T5.Clear()

        CheckBox_CHA_T5.Checked = False
        CheckBox_CHB_T5.Checked = False
        CheckBox_CHC_T5.Checked = False
        CheckBox_CHT_T5.Checked = False
        TextBox_Xmin_T5.Clear()
        TextBox_Ymin_T5.Clear()
        TextBox_Xmax_T5.Clear()
        TextBox_Ymax_T5.Clear()
        CheckBox_X_Mg_T5.Checked = False
        CheckBox_Y_Mg_T5.Checked = False
        CheckBox_Xmg_T5.Checked = False
        CheckBox_Ymg_T5.Checked = False

        CheckBox_WAIVER_T5.Checked = False
        ' Default analysis settings restored on reset: waiver off at 0.5, incremental mode on with
        ' 3 increments, and steady state 0.25.
        TextBox_WAIVER_T5.Text = "0.5"
        CheckBox_INCREMENTAL_T5.Checked = True
        TextBox_INCREMENTS_T5.Text = "3"
        TextBox_STEADY_STATE_T5.Text = "0.25"

        TextBox_COEF_A_T5.Clear()
        TextBox_COEF_C_T5.Clear()
        TextBox_COEF_B_T5.Clear()
        TextBox_COEF_T_T5.Clear()

        TextBox_TEST_N_T5.Clear()
        TextBox_TRIG_PORT_T5.Clear()
        TextBox_TEST_NAME_T5.Clear()
        TextBox_MGR_T5.Clear()

        TextBox_NOTES_T5.Clear()

    End Sub

    ''' <summary>
    ''' T5 controls declared WithEvents so the Handles clauses in this file can attach their event
    ''' handlers.
    ''' </summary>
    Friend WithEvents TextBox_COEF_C_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_B_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_COEF_A_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_MGR_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TRIG_PORT_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TEST_N_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_TEST_NAME_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Xmax_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Xmin_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_INPUT_T5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_OUTPUT_T5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_X_Mg_T5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Xmg_T5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_TFmax_T5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Y_Mg_T5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Ymg_T5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Mgr_T5 As System.Windows.Forms.Label
    Friend WithEvents Label_Isp_T5 As System.Windows.Forms.Label
    Friend WithEvents Label_Ito_T5 As System.Windows.Forms.Label
    Friend WithEvents Label_M_LEVEL_T5 As System.Windows.Forms.Label
    Friend WithEvents Label_Tburn_T5 As System.Windows.Forms.Label
    Friend WithEvents Label_Favg_T5 As System.Windows.Forms.Label
    Friend WithEvents Label_Fmax_T5 As System.Windows.Forms.Label
    Friend WithEvents Label_CLASS_T5 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_CHC_T5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CHB_T5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CHA_T5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CHT_T5 As System.Windows.Forms.CheckBox

End Class
