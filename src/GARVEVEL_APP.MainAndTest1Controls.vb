' Drives the form's chart check boxes and the offline T1 test tab. The chart handlers keep channel
' check boxes mutually exclusive, toggle grids and apply Y-axis limits typed by the user. Opening
' a text file replays each line through PortDataReceived_T1, with counter and info_ok cleared
' first. The first data line supplies the coefficients, the second supplies the test details, and
' every later line becomes a scaled row in dt_T1 and in output_string. The INPUT and OUTPUT boxes
' then show both strings, and Button_RESET_T1 clears them so another file can be opened.
Imports System.IO
Imports System
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging


Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects every replayed line, comment lines included, each ending in CR LF; it is shown in
    ''' TextBox_INPUT_T1 once the file has been read.
    ''' </summary>
    Dim input_string As String
    ''' <summary>
    ''' Collects one semicolon-joined line per scaled sample row added to dt_T1, for
    ''' TextBox_OUTPUT_T1.
    ''' </summary>
    Dim output_string As String
    ''' <summary>
    ''' Y-axis limit used when the matching limit box is emptied; it is rounded to two decimals when
    ''' applied.
    ''' </summary>
    Dim T1_y_min_abs As Double
    Dim T1_y_max_abs As Double

    ''' <summary>
    ''' Reacts only to mouse clicks, so a change of Checked made by code or the keyboard leaves the
    ''' four minor grids as they were.
    ''' </summary>
    Private Sub CheckBox_Y_MinorGrid_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox_Y_MinorGrid.MouseClick
        If CheckBox_Y_MinorGrid.Checked Then
            Chart1.ChartAreas("CHA").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisY.MinorGrid.Enabled = True
        Else
            Chart1.ChartAreas("CHA").AxisY.MinorGrid.Enabled = False
            Chart1.ChartAreas("CHB").AxisY.MinorGrid.Enabled = False
            Chart1.ChartAreas("CHC").AxisY.MinorGrid.Enabled = False
            Chart1.ChartAreas("CHT").AxisY.MinorGrid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The four channel handlers share one pattern: checking one box unchecks the other three, and
    ''' in real-time mode only that chart area stays visible.
    ''' </summary>
    Private Sub CheckBox_CHA_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox_CHA.CheckedChanged
        If CheckBox_CHA.Checked Then
            ' Unchecking a sibling fires that sibling's handler, which hides its own chart area in
            ' any mode.
            CheckBox_CHB.Checked = False
            CheckBox_CHC.Checked = False
            CheckBox_CHT.Checked = False
            ' Re-setting its own Checked to True changes nothing and raises no second event.
            CheckBox_CHA.Checked = True
        End If
        ' Outside real-time mode, checking a box neither shows its area nor hides the others
        ' directly.
        If CheckBox_CHA.Checked And RadioButton_Real_Time.Checked Then
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = False
            Chart1.ChartAreas("CHA").Visible = True
        End If
        ' Unchecking hides the area whatever the mode, so with no box checked, no area shown by
        ' these handlers stays visible.
        If CheckBox_CHA.Checked = False Then
            Chart1.ChartAreas("CHA").Visible = False
        End If
    End Sub

    Private Sub CheckBox_CHB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CHB.CheckedChanged
        If CheckBox_CHB.Checked Then
            CheckBox_CHA.Checked = False
            CheckBox_CHC.Checked = False
            CheckBox_CHT.Checked = False
            CheckBox_CHB.Checked = True
        End If
        If CheckBox_CHB.Checked And RadioButton_Real_Time.Checked Then
            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = False
            Chart1.ChartAreas("CHB").Visible = True
        End If
        If CheckBox_CHB.Checked = False Then
            Chart1.ChartAreas("CHB").Visible = False
        End If
    End Sub

    Private Sub CheckBox_CHC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CHC.CheckedChanged
        If CheckBox_CHC.Checked Then
            CheckBox_CHA.Checked = False
            CheckBox_CHB.Checked = False
            CheckBox_CHT.Checked = False
            CheckBox_CHC.Checked = True
        End If
        If CheckBox_CHC.Checked And RadioButton_Real_Time.Checked Then
            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHT").Visible = False
            Chart1.ChartAreas("CHC").Visible = True
        End If
        If CheckBox_CHC.Checked = False Then
            Chart1.ChartAreas("CHC").Visible = False
        End If
    End Sub

    Private Sub CheckBox_CHT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CHT.CheckedChanged
        If CheckBox_CHT.Checked Then
            CheckBox_CHA.Checked = False
            CheckBox_CHB.Checked = False
            CheckBox_CHC.Checked = False
            CheckBox_CHT.Checked = True
        End If
        If CheckBox_CHT.Checked And RadioButton_Real_Time.Checked Then
            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = True
        End If
        If CheckBox_CHT.Checked = False Then
            Chart1.ChartAreas("CHT").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Waiver and incremental exclude each other, but both may be unchecked at once.
    ''' </summary>
    Private Sub CheckBox_waiver_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_waiver.CheckedChanged
        If CheckBox_waiver.Checked Then
            CheckBox_incremental.Checked = False
        End If
    End Sub

    Private Sub CheckBox_incremental_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_incremental.CheckedChanged
        If CheckBox_incremental.Checked Then
            CheckBox_waiver.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Leaving real-time mode resets the weight label and the counter/info_ok pair, so the next
    ''' stream is again parsed from its coefficient line.
    ''' </summary>
    Private Sub RadioButton_Real_Time_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_Real_Time.CheckedChanged
        If RadioButton_Real_Time.Checked = False Then
            Label_weight.Text = "000.0000"
            Label_weight.Visible = False
            counter = 0
            info_ok = 0
            ' Any exception from Close is swallowed, including the one raised when sw was never
            ' assigned.
            Try
                sw.Close()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The three MEM boxes allow at most one checked; none checked is also possible.
    ''' </summary>
    Private Sub CheckBox_DL_MEM1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DL_MEM1.CheckedChanged
        If CheckBox_DL_MEM1.Checked = True Then
            CheckBox_DL_MEM2.Checked = False
            CheckBox_DL_MEM3.Checked = False
        End If
    End Sub

    Private Sub CheckBox_DL_MEM2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DL_MEM2.CheckedChanged
        If CheckBox_DL_MEM2.Checked = True Then
            CheckBox_DL_MEM1.Checked = False
            CheckBox_DL_MEM3.Checked = False
        End If
    End Sub

    Private Sub CheckBox_DL_MEM3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DL_MEM3.CheckedChanged
        If CheckBox_DL_MEM3.Checked = True Then
            CheckBox_DL_MEM1.Checked = False
            CheckBox_DL_MEM2.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' The MEM choices are shown only while DL_Data is selected; hiding them keeps their checked
    ''' state.
    ''' </summary>
    Private Sub RadioButton_DL_Data_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_DL_Data.CheckedChanged
        If RadioButton_DL_Data.Checked = True Then
            CheckBox_DL_MEM1.Visible = True
            CheckBox_DL_MEM2.Visible = True
            CheckBox_DL_MEM3.Visible = True
        Else
            CheckBox_DL_MEM1.Visible = False
            CheckBox_DL_MEM2.Visible = False
            CheckBox_DL_MEM3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The T1 channel boxes allow at most one checked and change nothing on the chart here.
    ''' </summary>
    Private Sub CheckBox_CHA_T1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CHA_T1.CheckedChanged
        If CheckBox_CHA_T1.Checked Then
            CheckBox_CHB_T1.Checked = False
            CheckBox_CHC_T1.Checked = False
            CheckBox_CHT_T1.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHB_T1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CHB_T1.CheckedChanged
        If CheckBox_CHB_T1.Checked Then
            CheckBox_CHA_T1.Checked = False
            CheckBox_CHC_T1.Checked = False
            CheckBox_CHT_T1.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHC_T1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CHC_T1.CheckedChanged
        If CheckBox_CHC_T1.Checked Then
            CheckBox_CHA_T1.Checked = False
            CheckBox_CHB_T1.Checked = False
            CheckBox_CHT_T1.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHT_T1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_CHT_T1.CheckedChanged
        If CheckBox_CHT_T1.Checked Then
            CheckBox_CHA_T1.Checked = False
            CheckBox_CHB_T1.Checked = False
            CheckBox_CHC_T1.Checked = False
        End If
    End Sub

    Private Sub Button_PLOT_T1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PLOT_T1.Click
        PlotOffLine_T1()
    End Sub

    Private Sub Button_IMG_T1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_IMG_T1.Click
        ' Create Bitmap using Graphics object
        With Me
            ' The bitmap has the form's outer size, so the capture includes the border and title
            ' bar.
            Dim memoryImage As New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppArgb)
            Dim myGraphics As Graphics = Graphics.FromImage(memoryImage)
            ' Copies whatever is on screen at the form's position, so any window covering the form
            ' is captured too.
            myGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
            ' Date and time parts are not zero-padded, so file names do not sort in time order,
            ' and two saves within one second overwrite each other.
            memoryImage.Save(Directory.GetCurrentDirectory() & "/GLCD_THRUST_STAND_T1_" & DateTime.Now.Year & "_" & DateTime.Now.Month & "_" & DateTime.Now.Day & "_" & DateTime.Now.Hour & "_" & DateTime.Now.Minute & "_" & DateTime.Now.Second & ".png", Imaging.ImageFormat.Png)
            Process.Start("explorer.exe", Directory.GetCurrentDirectory())
        End With
    End Sub

    Private Sub Button_OPEN_T1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OPEN_T1.Click
        ' MsgBox with only an OK button always returns Ok, so any text in either box blocks
        ' opening until the boxes are cleared.
        If TextBox_INPUT_T1.Text <> "" Or TextBox_OUTPUT_T1.Text <> "" Then
            If MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory()
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

        Dim input_line As StreamReader

        input_string = ""
        output_string = ""

        ' counter = 0 and info_ok = 0 make PortDataReceived_T1 read the next two data lines as
        ' coefficients and then test details.
        counter = 0
        info_ok = 0

        ' Rows from a previous file are dropped so sample rows do not accumulate across files.
        dt_T1.Clear()
        Me.Cursor = Cursors.WaitCursor
        Try
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                input_line = New StreamReader(OpenFileDialog1.FileName)
                ' The sentinel starts with a quote, so the first pass only reads the file's first
                ' line without parsing anything.
                line = "''''"
                ' The loop ends at the first empty line. At end of file ReadLine returns Nothing,
                ' which VB compares equal to "", so lines after a blank line are never read.
                Do While line <> ""
                    ' Lets the form repaint and respond between lines of a large file.
                    Application.DoEvents()
                    ' Lines starting with a quote are skipped here and never reach input_string.
                    If Microsoft.VisualBasic.Left(line, 1) <> "'" Then
                        TempBuffer = System.Text.Encoding.ASCII.GetBytes(line)
                        PortDataReceived_T1()
                        line = input_line.ReadLine()
                    Else
                        line = input_line.ReadLine()
                    End If

                Loop
                input_line.Close()
            End If

        Catch ex As Exception
            ' A malformed line stops the replay; the rows and strings built so far remain and are
            ' still shown below.
            MsgBox("THE FILE COULD NOT BE OPENED" & Chr(13) & Chr(10) & "Error message:" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ex.Message, MsgBoxStyle.OkOnly, "ERROR")
        End Try
        ' Runs on success, error or a cancelled dialog; a cancelled dialog leaves both boxes
        ' empty.
        TextBox_INPUT_T1.Text = input_string
        TextBox_OUTPUT_T1.Text = output_string
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Parses the line in TempBuffer using counter and info_ok. While info_ok is 0, counter 0
    ''' selects the coefficient line and counter 1 selects the test-detail line; after that, every
    ''' line is a sample.
    ''' </summary>
    Sub PortDataReceived_T1()
        ' ASCII decoding turns any non-ASCII byte into '?', so both the echo and the parse see
        ' that character.
        input_string += System.Text.Encoding.ASCII.GetString(TempBuffer) + Chr(13) + Chr(10)

        line = System.Text.Encoding.ASCII.GetString(TempBuffer)

        ' A line starting with a quote is echoed into input_string but not parsed.
        If Microsoft.VisualBasic.Left(line, 1) = "'" Then Exit Sub

        ' The line needs at least six fields; fewer raises an index error, which the open handler
        ' reports as an unreadable file.
        CH = line.Split(StringSeparators, StringSplitOptions.None) 'SEPARA LOS CAMPOS DEL STRING line EN VARIABLES INDEXADAS EN EL ARREGLO CH

        ' Shifts fields right by one, so CH(1..5) become the first five fields and the sixth is
        ' overwritten. For example, "t;a;b;c;x;y" gives CH(1)=t, CH(2)=a and CH(5)=x.
        For i = 5 To 1 Step -1
            CH(i) = CH(i - 1)
        Next

        ' Slot 0 holds the sample index. Because the header lines reset counter, the first sample
        ' gets 1.
        CH(0) = counter.ToString()

        If info_ok = 1 Then
            ' Coefficients come from the text boxes on every sample, so user edits take effect
            ' mid-file; CDbl follows the current culture's decimal separator.
            coefa = CDbl(TextBox_COEF_A_T1.Text)
            coefb = CDbl(TextBox_COEF_B_T1.Text)
            coefc = CDbl(TextBox_COEF_C_T1.Text)
            coeft = CDbl(TextBox_COEF_T_T1.Text)

            ' Channels A to C are multiplied by their coefficient and by 0.00980665, then rounded
            ' to two places. For example, a raw value of 1000 with coefa = 1 gives 9.80665, shown
            ' as 9.81.
            temp = Double.Parse(CH(2)) * coefa * 0.00980665
            CH(2) = Math.Round(temp, 2).ToString
            temp = Double.Parse(CH(3)) * coefb * 0.00980665
            CH(3) = Math.Round(temp, 2).ToString
            temp = Double.Parse(CH(4)) * coefc * 0.00980665
            CH(4) = Math.Round(temp, 2).ToString
            ' Channel T is divided by coeft. With coeft = 0 this is floating-point division, so it
            ' yields an infinite or NaN value rather than an exception.
            temp = Double.Parse(CH(5)) / coeft
            CH(5) = Math.Round(temp, 2).ToString

            ' The row reuses the string values; output_string is then built from the row just
            ' added.
            dt_T1.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))
            output_string += dt_T1.Rows(dt_T1.Rows.Count - 1).Item(0).ToString & ";" & dt_T1.Rows(dt_T1.Rows.Count - 1).Item(1).ToString & ";" & dt_T1.Rows(dt_T1.Rows.Count - 1).Item(2).ToString & ";" & dt_T1.Rows(dt_T1.Rows.Count - 1).Item(3).ToString & ";" & dt_T1.Rows(dt_T1.Rows.Count - 1).Item(4).ToString & ";" & dt_T1.Rows(dt_T1.Rows.Count - 1).Item(5).ToString & Environment.NewLine
        End If

        ' The first data line gives the four coefficients.
        If counter = 0 And info_ok = 0 Then
            coefa = Double.Parse(CH(2))
            coefb = Double.Parse(CH(3))
            coefc = Double.Parse(CH(4))
            coeft = Double.Parse(CH(5))
            ' A box is filled only when empty, so values typed before opening the file override
            ' those in the file.
            If TextBox_COEF_A_T1.Text = "" Then TextBox_COEF_A_T1.Text = coefa.ToString
            If TextBox_COEF_B_T1.Text = "" Then TextBox_COEF_B_T1.Text = coefb.ToString
            If TextBox_COEF_C_T1.Text = "" Then TextBox_COEF_C_T1.Text = coefc.ToString
            If TextBox_COEF_T_T1.Text = "" Then TextBox_COEF_T_T1.Text = coeft.ToString
        End If

        ' The second data line gives test name, number, MGR and trigger port. Because info_ok is
        ' set only after the scaling block above, this line is never added as a sample.
        If counter = 1 And info_ok = 0 Then
            If TextBox_TEST_NAME_T1.Text = "" Then TextBox_TEST_NAME_T1.Text = CH(2)
            If TextBox_TEST_N_T1.Text = "" Then TextBox_TEST_N_T1.Text = CH(3)
            If TextBox_MGR_T1.Text = "" Then TextBox_MGR_T1.Text = CH(4)
            If TextBox_TRIG_PORT_T1.Text = "" Then TextBox_TRIG_PORT_T1.Text = CH(5)

            ' counter is set to 0 and then raised to 1 at the end, so the first sample row gets
            ' index 1.
            counter = 0
            info_ok = 1
        End If

        counter = counter + 1
    End Sub

    ''' <summary>
    ''' Hides the nine result labels; only Button_RESET_T1 calls it in this code.
    ''' </summary>
    Sub HideLabels_T1()
        Label_Fmax_T1.Visible = False
        Label_TFmax_T1.Visible = False
        Label_Favg_T1.Visible = False
        Label_Tburn_T1.Visible = False
        Label_Isp_T1.Visible = False
        Label_Ito_T1.Visible = False
        Label_Mgr_T1.Visible = False
        Label_CLASS_T1.Visible = False
        Label_M_LEVEL_T1.Visible = False
    End Sub

    Private Sub CheckBox_X_Mg_T1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_X_Mg_T1.CheckedChanged
        'MAJOR GRID MODE
        If CheckBox_X_Mg_T1.Checked = True Then
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MajorGrid.Enabled = True
        Else
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Xmg_T1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Xmg_T1.CheckedChanged
        'MINOR GRID MODE
        If CheckBox_Xmg_T1.Checked = True Then
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MinorGrid.Enabled = True

        Else
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MinorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Y_Mg_T1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Y_Mg_T1.CheckedChanged
        'MAJOR GRID MODE
        If CheckBox_Y_Mg_T1.Checked = True Then
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MajorGrid.Enabled = True
        Else
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Ymg_T1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Ymg_T1.CheckedChanged
        'MINOR GRID MODE
        If CheckBox_Ymg_T1.Checked = True Then
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MinorGrid.Enabled = True
        Else
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MinorGrid.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' An empty box restores the stored minimum. Text that does not parse, such as a lone "-" while
    ''' typing, is ignored and the previous minimum stays.
    ''' </summary>
    Private Sub TextBox_Ymin_T1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Ymin_T1.TextChanged
        If TextBox_Ymin_T1.Text <> "" Then
            Try
                Chart_T1.ChartAreas("ChartArea_T1").AxisY.Minimum = Double.Parse(TextBox_Ymin_T1.Text)
            Catch ex As Exception
            End Try
        Else
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.Minimum = Math.Round(T1_y_min_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Works like the minimum handler, using T1_y_max_abs when the box is empty.
    ''' </summary>
    Private Sub TextBox_Ymax_T1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Ymax_T1.TextChanged
        If TextBox_Ymax_T1.Text <> "" Then
            Try
                Chart_T1.ChartAreas("ChartArea_T1").AxisY.Maximum = Double.Parse(TextBox_Ymax_T1.Text)
            Catch ex As Exception
            End Try
        Else
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.Maximum = Math.Round(T1_y_max_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Returns the T1 tab to its defaults so Button_OPEN_T1 accepts a new file.
    ''' </summary>
    Private Sub Button_RESET_T1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RESET_T1.Click
        HideLabels_T1()
        ' The chart area is hidden and all four series are emptied; showing them again is left to
        ' the plotting code.
        Chart_T1.ChartAreas("ChartArea_T1").Visible = False
        Chart_T1.Series("T1_CHA").Points.Clear()
        Chart_T1.Series("T1_CHB").Points.Clear()
        Chart_T1.Series("T1_CHC").Points.Clear()
        Chart_T1.Series("T1_CHT").Points.Clear()
        dt_T1.Clear()
        TextBox_INPUT_T1.Clear()
        ' Clearing both boxes clears the condition that blocks the open handler.
        TextBox_OUTPUT_T1.Clear()
        CheckBox_CHA_T1.Checked = False
        CheckBox_CHB_T1.Checked = False
        CheckBox_CHC_T1.Checked = False
        CheckBox_CHT_T1.Checked = False
        ' Clearing a non-empty limit box raises TextChanged, so the axis falls back to the stored
        ' T1_y limits.
        TextBox_Xmin_T1.Clear()
        TextBox_Ymin_T1.Clear()
        TextBox_Xmax_T1.Clear()
        TextBox_Ymax_T1.Clear()
        ' Unchecking these boxes fires their handlers, which switch off every T1 major and minor
        ' grid.
        CheckBox_X_Mg_T1.Checked = False
        CheckBox_Y_Mg_T1.Checked = False
        CheckBox_Xmg_T1.Checked = False
        CheckBox_Ymg_T1.Checked = False
        CheckBox_WAIVER_T1.Checked = False
        TextBox_WAIVER_T1.Text = "0.5"
        ' Incremental mode is the default, with 3 increments, a waiver of 0.5 and a steady state
        ' of 0.25.
        CheckBox_INCREMENTAL_T1.Checked = True
        TextBox_INCREMENTS_T1.Text = "3"
        TextBox_STEADY_STATE_T1.Text = "0.25"

        ' Emptied coefficient and detail boxes let the next file's header lines fill them again.
        TextBox_COEF_A_T1.Clear()
        TextBox_COEF_C_T1.Clear()
        TextBox_COEF_B_T1.Clear()
        TextBox_COEF_T_T1.Clear()

        TextBox_TEST_N_T1.Clear()
        TextBox_TRIG_PORT_T1.Clear()
        TextBox_TEST_NAME_T1.Clear()
        TextBox_MGR_T1.Clear()
        TextBox_NOTES_T1.Clear()
    End Sub

End Class
