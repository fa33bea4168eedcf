' Turns the rows of dt_T4 into window statistics, label texts and chart series for Chart_T4, all
' through the single method PlotOffLine_T4. Column 1 holds time, and columns 2 to 5 hold four
' channels, each handled by its own block when its check box is ticked. Every block finds a start
' row and an end row and stops if the end is not after the start. It then computes a maximum and
' an average, plus an integral and derived figures for columns 2 and 3, and plots the window with
' up to 15 rows of context on each side. Positions, times and axis limits are not declared in the
' method, so they carry from block to block and from call to call. The blocks for columns 2 and 3
' write their rows back into TextBox_Xmin_T4 and TextBox_Xmax_T4, and later blocks and later calls
' read those boxes as overrides.
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

#Region "GARVEVEL_APP"

#Region "MAIN FUNCTIONS"

    ''' <summary>
    ''' The blocks run in fixed order: A (column 2), B (column 3), C (column 4), then T (column 5).
    ''' In A and B the start row comes from three sources in sequence: the incremental search, then
    ''' the waiver search, then the Xmin box. Each later source overwrites the earlier one, so a
    ''' filled box always wins. A block that fails the start/end check leaves the whole method, so
    ''' the later blocks do not run on that call.
    ''' </summary>
    Public Sub PlotOffLine_T4()
        ' The chart area is hidden first and shown again only when a block reaches its plotting
        ' stage. If the first checked block exits through the error message, the area stays
        ' hidden.
        Chart_T4.ChartAreas("ChartArea_T4").Visible = False
        HideLabels_T4()
        ' All four channel series and the summary series are emptied up front. A channel whose box
        ' is unchecked therefore shows no points left from an earlier run.
        Chart_T4.Series("T4_CHA").Points.Clear()
        Chart_T4.Series("T4_CHB").Points.Clear()
        Chart_T4.Series("T4_CHC").Points.Clear()
        Chart_T4.Series("T4_CHT").Points.Clear()
        Chart_SUMMARY.Series("T4_SUMMARY").Points.Clear()

        ' Only these six summary labels are hidden here. A and B re-show all six. C and T re-show
        ' three of them (Fmax, Ito and Tburn) with other meanings, so Favg, Isp and Mgr stay
        ' hidden when only C or T runs.
        Label_Fmax_T4_SUMMARY.Visible = False
        Label_Favg_T4_SUMMARY.Visible = False
        Label_Ito_T4_SUMMARY.Visible = False
        Label_Isp_T4_SUMMARY.Visible = False
        Label_Tburn_T4_SUMMARY.Visible = False
        Label_Mgr_T4_SUMMARY.Visible = False

        ' START and END are cleared once per call, not per block. Each block that plots adds two
        ' points to each series, so with two channels checked each series ends with four points.
        Chart_T4.Series("START").Points.Clear()
        Chart_T4.Series("END").Points.Clear()

        If CheckBox_CHA_T4.Checked Then
            ' x_max is the last row index, and the loops below begin at x_min - 1, which is row 0.
            ' If the table has fewer rows than a search window, the search loops run zero times
            ' and f_start_position keeps its value from before.
            x_min = 1
            x_max = dt_T4.Rows.Count - 1

            ' Incremental start search: the start is the first row that begins N strictly rising
            ' readings in column 2, where N is the number typed in TextBox_INCREMENTS_T4.
            If CheckBox_INCREMENTAL_T4.Checked Then

                ' The text is converted to a number for this comparison, so exactly one of the
                ' nine branches can match. A count outside 2 to 10 matches none of them and leaves
                ' the start position unchanged.
                If TextBox_INCREMENTS_T4.Text = 2 Then

                    ' The window reads rows i to i + 1, and the upper bound x_max - 2 keeps the
                    ' last row read at x_max - 1. The same bound pattern, x_max - N, holds for
                    ' every N below.
                    For i As Integer = x_min - 1 To x_max - 2
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        ' Worked case: readings 5, 5, 6 at rows 0 to 2. Row 0 fails (5 < 5 is
                        ' false), and row 1 passes (5 < 6). The start becomes row 1, and
                        ' f_start_value becomes the reading of row 0, which is 5.
                        If y1 < y2 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            ' The baseline is the reading one row before the start, so the start
                            ' row itself plots slightly above zero. At row 0 there is no earlier
                            ' row, so the start row's own reading is used instead.
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                ' With the start at row 0 the baseline equals the start reading,
                                ' so the first plotted value is exactly 0.
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 3 Then

                    ' Worked case for N = 3: readings 4, 4, 5, 6 at rows 0 to 3. Row 0 fails
                    ' because 4 < 4 is false. Row 1 passes because 4 < 5 and 5 < 6, so the start
                    ' is row 1 with baseline 4.
                    For i As Integer = x_min - 1 To x_max - 3
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(2))
                        ' And here is VB's non-short-circuit operator, so every comparison is
                        ' evaluated. That costs nothing here, because all the y values are already
                        ' read.
                        If y1 < y2 And y2 < y3 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 4 Then
                    For i As Integer = x_min - 1 To x_max - 4
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(2))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(2))
                        ' Each longer window adds one more variable and one more comparison. A
                        ' single non-rising step anywhere in the window rejects that row as a
                        ' start.
                        If y1 < y2 And y2 < y3 And y3 < y4 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 5 Then
                    For i As Integer = x_min - 1 To x_max - 5
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(2))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(2))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(2))
                        ' y1 to y10 are not declared in this method. They are reused by every
                        ' window size and every channel block, so they only hold readings for the
                        ' current test.
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 6 Then
                    For i As Integer = x_min - 1 To x_max - 6
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(2))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(2))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(2))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(2))
                        ' Larger N makes the search ignore short upward blips of noise. It also
                        ' places the start later than the first rising row when the rise begins
                        ' with a flat step.
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 7 Then
                    For i As Integer = x_min - 1 To x_max - 7
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(2))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(2))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(2))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(2))
                        y7 = CDbl(dt_T4.Rows(i + 6).Item(2))
                        ' Exit For takes the first matching row. Later rising runs, such as a
                        ' second peak, never move the start.
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 8 Then
                    For i As Integer = x_min - 1 To x_max - 8
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(2))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(2))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(2))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(2))
                        y7 = CDbl(dt_T4.Rows(i + 6).Item(2))
                        y8 = CDbl(dt_T4.Rows(i + 7).Item(2))
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 9 Then
                    For i As Integer = x_min - 1 To x_max - 9
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(2))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(2))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(2))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(2))
                        y7 = CDbl(dt_T4.Rows(i + 6).Item(2))
                        y8 = CDbl(dt_T4.Rows(i + 7).Item(2))
                        y9 = CDbl(dt_T4.Rows(i + 8).Item(2))
                        ' With N = 9 the last candidate row is x_max - 9, and the window reaches
                        ' row x_max - 1. The table needs at least 10 rows for the loop to run at
                        ' all.
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 10 Then
                    ' N = 10 is the largest window handled. Typing a larger count skips every
                    ' branch, and the previous f_start_position stays in force.
                    For i As Integer = x_min - 1 To x_max - 10
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(2))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(2))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(2))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(2))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(2))
                        y7 = CDbl(dt_T4.Rows(i + 6).Item(2))
                        y8 = CDbl(dt_T4.Rows(i + 7).Item(2))
                        y9 = CDbl(dt_T4.Rows(i + 8).Item(2))
                        y10 = CDbl(dt_T4.Rows(i + 9).Item(2))
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Waiver start search runs after the incremental search, so when both boxes are ticked
            ' its result replaces the incremental start. The threshold is compared against the
            ' very first row of the table.
            If CheckBox_WAIVER_T4.Checked Then

                waiver = Double.Parse(TextBox_WAIVER_T4.Text)
                ' Unlike the incremental search, this loop reaches x_max, the last row. If no
                ' reading rises far enough, the start keeps its earlier value.
                For i As Integer = x_min - 1 To x_max
                    y1 = CDbl(dt_T4.Rows(i + 0).Item(2))
                    ' Worked case: waiver 0.5 and column 2 readings 2.0, 2.1, 2.7. Row 2 is the
                    ' first where the reading minus row 0 (2.7 - 2.0 = 0.7) reaches 0.5. The start
                    ' is row 2, with baseline 2.1 from row 1.
                    If y1 - dt_T4.Rows(0).Item(2) >= waiver Then
                        f_start_position = i
                        f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                        If f_start_position >= 1 Then
                            f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(2))
                        Else
                            f_start_value = Double.Parse(dt_T4.Rows(i).Item(2))
                        End If
                        Exit For
                    End If
                Next
            End If

            ' A filled Xmin box overrides both searches. The text is parsed as a Double and
            ' converted with CInt, which rounds half to even, so "12.5" selects row 12. After a
            ' successful run this box holds the detected start, so repeat calls reuse it until it
            ' is cleared.
            If Not TextBox_Xmin_T4.Text = "" Then
                f_start_position = CInt(Double.Parse(TextBox_Xmin_T4.Text))
                ' The start time is the absolute time of the start row. Every x coordinate plotted
                ' later is measured from it, so the start row sits at x = 0.
                f_start_time = Double.Parse(dt_T4.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T4.Rows(f_start_position - 1).Item(2))
                Else
                    f_start_value = Double.Parse(dt_T4.Rows(f_start_position).Item(2))
                End If
            End If

            ' The end starts equal to the start. If neither end search matches and no Xmax is
            ' typed, the position check below sees end = start and stops.
            f_end_position = f_start_position
            If CheckBox_INCREMENTAL_T4.Checked Then
                ' The steady-state value is the minimum elapsed time before an end can be
                ' accepted. It keeps the end search from firing on the first rows after the start.
                steady_state = Double.Parse(TextBox_STEADY_STATE_T4.Text)
                ' Incremental end search: the end is the first row, from the start onward, whose
                ' raw reading has fallen back to the baseline or below after more than
                ' steady_state time. Worked case: start time 1.0, baseline 5, steady_state 0.5. A
                ' row at time 1.6 reading 4.9 ends the window, with f_end_time 0.6.
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T4.Rows(i).Item(2))
                    ' f_end_time is assigned on every pass, so after a search that finds nothing
                    ' it holds the elapsed time of row x_max - 1. That case still leaves end =
                    ' start, and the check below stops the method.
                    f_end_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                    If y1 <= f_start_value And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' Waiver end search runs after the incremental one, so with both ticked it decides the
            ' end. Its test uses the baseline-relative reading rather than row 0.
            If CheckBox_WAIVER_T4.Checked Then
                waiver = Double.Parse(TextBox_WAIVER_T4.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T4.Text)
                For i As Integer = f_start_position To x_max - 1
                    ' Worked case: baseline 2.1, waiver 0.5, steady_state 1.0. A row 1.2 s after
                    ' the start reading 2.5 gives 0.4 ≤ 0.5 with 1.2 > 1.0, so it ends the window.
                    y1 = Double.Parse(dt_T4.Rows(i).Item(2)) - f_start_value
                    f_end_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            If Not TextBox_Xmax_T4.Text = "" Then
                ' A filled Xmax box overrides both end searches. The burn time is then the time of
                ' that row minus the start time, whatever the readings there are.
                f_end_position = CInt(Double.Parse(TextBox_Xmax_T4.Text))
                f_end_time = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Every later step needs end greater than start: the average divides by their
            ' difference, and the padding reads row start + 1. If no end was found, f_end_position
            ' stays at the start, and this test catches it. A message box with only an OK button
            ' returns Ok, so this always leaves the method.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                ' A message box with an OK-only style returns Ok, so this line always leaves the
                ' method. Blocks later in the sequence are not processed on this call.
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then Exit Sub
            End If

            ' The very low starting value lets the first row of the window always replace it, even
            ' when every offset reading is negative.
            fmax_value = -1000000000

            For i As Integer = f_start_position To f_end_position
                ' The strict comparison keeps the earliest row on ties. So with readings 8, 9, 9,
                ' the peak time is that of the first 9.
                If Double.Parse(dt_T4.Rows(i).Item(2)) - f_start_value > fmax_value Then
                    fmax_value = Double.Parse(dt_T4.Rows(i).Item(2)) - f_start_value
                    fmax_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                End If
            Next

            ' Sums the offset readings of every row from start to end inclusive.
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T4.Rows(i).Item(2)) - f_start_value)
            Next
            ' The divisor is end - start, one less than the count of rows summed. For example,
            ' rows 10 to 14 give five terms divided by 4. The position check above guarantees this
            ' divisor is at least 1.
            favg = favg / (f_end_position - f_start_position)

            ito = 0
            ' Trapezoidal integral of the offset readings over time, one trapezoid per pair of
            ' neighbouring rows. Worked case: offsets 0 and 10 at times 0.0 and 0.1 add (0 + 10) /
            ' 2 × 0.1 = 0.5. Uneven time steps are handled because each trapezoid uses its own
            ' width.
            For i As Integer = f_start_position To f_end_position - 1
                ito = ito + (Double.Parse(dt_T4.Rows(i).Item(2)) - f_start_value + Double.Parse(dt_T4.Rows(i + 1).Item(2)) - f_start_value) / 2 * (Double.Parse(dt_T4.Rows(i + 1).Item(1)) - Double.Parse(dt_T4.Rows(i).Item(1)))
            Next

            ' A typed value in TextBox_MGR_T4 is used as is. Otherwise mgr comes from how far the
            ' raw reading has dropped between just before the start and shortly after the end.
            If Not TextBox_MGR_T4.Text = "" Then
                mgr = CDbl(TextBox_MGR_T4.Text)
            Else
                If f_start_position >= 1 Then
                    ' This is the same row the baseline came from, so here mgr_start equals
                    ' f_start_value.
                    mgr_start = Double.Parse(dt_T4.Rows(f_start_position - 1).Item(2))
                Else
                    mgr_start = Double.Parse(dt_T4.Rows(f_start_position).Item(2))
                End If
                ' The If lines run in order, and each one that fits the table overwrites mgr_end.
                ' The result is the farthest of the offsets 0, 1, 2, 3, 4, 5 and 10 that exists.
                ' With 100 rows and the end at 92, offset 10 (row 102) is too far, so row 97 is
                ' used.
                If f_end_position + 0 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 0).Item(2))
                If f_end_position + 1 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 1).Item(2))
                If f_end_position + 2 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 2).Item(2))
                If f_end_position + 3 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 3).Item(2))
                If f_end_position + 4 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 4).Item(2))
                If f_end_position + 5 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 5).Item(2))
                If f_end_position + 10 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 10).Item(2))

                ' Worked case: mgr_start 1.0 and mgr_end 0.5 give 0.5 / 0.00980665 ≈ 50.99, shown
                ' as 51 after rounding. A reading that rises instead of dropping gives a negative
                ' mgr.
                mgr = (mgr_start - mgr_end) / (0.00980665)
            End If


            ' When mgr was derived above, mgr times this constant is almost exactly mgr_start -
            ' mgr_end, so isp is about ito divided by the reading drop. With ito 10 and a drop of
            ' 0.5, isp ≈ 20. An mgr of 0 makes this a floating-point division by zero, which gives
            ' infinity or NaN rather than an error.
            isp = (ito) / (mgr * (0.00980665002864))

            ' Each band doubles the one before it, with an exclusive lower limit and an inclusive
            ' upper limit. Classification uses the unrounded impulse. An impulse of zero or less,
            ' or above 40960, matches no band, and motor_class and motor_level stay empty.
            motor_class = ""
            motor_level = ""
            ' Worked case: ito 3.7 satisfies 2.5 < 3.7 ≤ 5.0 only, so class "B" and level "Low
            ' Power" are set. An ito of 2.5004 also lands in B, while its label later shows 2.5.
            If 0 < ito And ito <= 0.3125 Then
                motor_class = "1/8A"
                motor_level = "Micro"
            End If

            If 0.3125 < ito And ito <= 0.625 Then
                motor_class = "1/4A"
                motor_level = "Low Power"
            End If

            If 0.625 < ito And ito <= 1.25 Then
                motor_class = "1/2A"
                motor_level = "Low Power"
            End If

            If 1.25 < ito And ito <= 2.5 Then
                motor_class = "A"
                motor_level = "Low Power"
            End If

            ' The tests are independent If blocks, not ElseIf, but the bands do not overlap, so at
            ' most one of them assigns.
            If 2.5 < ito And ito <= 5.0 Then
                motor_class = "B"
                motor_level = "Low Power"
            End If

            If 5.0 < ito And ito <= 10.0 Then
                motor_class = "C"
                motor_level = "Low Power"
            End If

            If 10.0 < ito And ito <= 20.0 Then
                motor_class = "D"
                motor_level = "Low Power"
            End If

            If 20.0 < ito And ito <= 40.0 Then
                motor_class = "E"
                motor_level = "Mid Power"
            End If

            If 40.0 < ito And ito <= 80.0 Then
                motor_class = "F"
                motor_level = "Mid Power"
            End If

            If 80.0 < ito And ito <= 160.0 Then
                motor_class = "G"
                motor_level = "Mid Power"
            End If

            If 160.0 < ito And ito <= 320.0 Then
                motor_class = "H"
                motor_level = "Level 1"
            End If

            If 320.0 < ito And ito <= 640.0 Then
                motor_class = "I"
                motor_level = "Level 1"
            End If

            If 640.0 < ito And ito <= 1280.0 Then
                motor_class = "J"
                motor_level = "Level 2"
            End If

            If 1280.0 < ito And ito <= 2560.0 Then
                motor_class = "K"
                motor_level = "Level 2"
            End If

            If 2560.0 < ito And ito <= 5120.0 Then
                motor_class = "L"
                motor_level = "Level 2"
            End If

            If 5120.0 < ito And ito <= 10240.0 Then
                motor_class = "M"
                motor_level = "Level 3"
            End If

            If 10240.0 < ito And ito <= 20480.0 Then
                motor_class = "N"
                motor_level = "Level 3"
            End If

            If 20480.0 < ito And ito <= 40960.0 Then
                motor_class = "O"
                motor_level = "Level 3"
            End If

            ' Writes the rows actually used back into the boxes. Block B, and blocks C and T, then
            ' see these as overrides on this same call, and the next call starts from them unless
            ' the user clears the boxes.
            TextBox_Xmin_T4.Text = f_start_position.ToString()
            TextBox_Xmax_T4.Text = f_end_position.ToString()

            ' Rounding happens only after every derived value is computed, so isp and the class
            ' use full precision. The labels show 2 decimals, and mgr shows none.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)

            favg = Math.Round(favg, 2)

            ' The burn time is the elapsed time from the start row to the end row, taken from
            ' f_end_time as set by the end search or the Xmax override.
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' The labels use each number's default ToString, so the decimal separator follows the
            ' current culture.
            Label_Fmax_T4.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T4.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T4.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T4.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T4.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T4.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T4.Text = "Mgr=" + mgr.ToString + " gr"
            Label_CLASS_T4.Text = "CLASS " + motor_class
            Label_M_LEVEL_T4.Text = motor_level

            Label_Fmax_T4.Visible = True
            Label_TFmax_T4.Visible = True
            Label_Favg_T4.Visible = True
            Label_Tburn_T4.Visible = True
            Label_Isp_T4.Visible = True
            Label_Ito_T4.Visible = True
            Label_Mgr_T4.Visible = True
            Label_CLASS_T4.Visible = True
            Label_M_LEVEL_T4.Visible = True

            ' The summary labels repeat six of the values and leave out peak time, class and
            ' level.
            Label_Fmax_T4_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T4_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T4_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T4_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T4_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T4_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            Label_Fmax_T4_SUMMARY.Visible = True
            Label_Favg_T4_SUMMARY.Visible = True
            Label_Ito_T4_SUMMARY.Visible = True
            Label_Isp_T4_SUMMARY.Visible = True
            Label_Tburn_T4_SUMMARY.Visible = True
            Label_Mgr_T4_SUMMARY.Visible = True

            ' An empty minimum box puts the Y axis floor at 0, which fits baseline-relative
            ' readings that begin near zero.
            If Not TextBox_Ymin_T4.Text = "" Then
                T4_y_min_abs = CDbl(TextBox_Ymin_T4.Text)
            Else : T4_y_min_abs = 0.0
            End If

            ' With no typed maximum, the ceiling is the rounded peak plus 1, then plus 5 %. A peak
            ' of 20 gives 21 × 1.05 = 22.05.
            If Not TextBox_Ymax_T4.Text = "" Then
                T4_y_max_abs = CDbl(TextBox_Ymax_T4.Text)
            Else
                T4_y_max_abs = fmax_value + 1.0
                T4_y_max_abs = T4_y_max_abs + T4_y_max_abs * (5.0 / 100.0)
            End If

            ' Swapping keeps Minimum below Maximum when the typed limits are entered the wrong way
            ' round. Equal values are left as they are.
            If T4_y_min_abs > T4_y_max_abs Then
                temp = T4_y_max_abs
                T4_y_max_abs = T4_y_min_abs
                T4_y_min_abs = temp
            End If

            ' Cleared again just before refilling, so this series holds only the points added
            ' below.
            Chart_T4.Series("T4_CHA").Points.Clear()

            ' Axis limits are set before the points are added, so the view does not autoscale to
            ' the data. Readings outside the limits fall off the plot.
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.Minimum = Math.Round(T4_y_min_abs, 2)
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.Maximum = Math.Round(T4_y_max_abs, 2)

            Chart_T4.ChartAreas("ChartArea_T4").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MajorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MinorGrid.Enabled = True

            Chart_T4.ChartAreas("ChartArea_T4").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MajorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MinorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.LabelStyle.Enabled = True

            Chart_T4.ChartAreas("ChartArea_T4").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            ' Enables the X cursor and range selection so the user can drag-select part of the
            ' time axis. The scroll bar buttons are for moving a zoomed view.
            Chart_T4.ChartAreas("ChartArea_T4").CursorX.IsUserEnabled = True
            Chart_T4.ChartAreas("ChartArea_T4").CursorX.IsUserSelectionEnabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T4.ChartAreas("ChartArea_T4").Visible = True
            ' The summary table is emptied and refilled with exactly the points plotted for this
            ' channel. When several channels are checked, the last one processed is what it holds
            ' at the end.
            dt_T4_SUMMARY.Clear()

            ' Adds up to 15 rows before the start, oldest first, so the series runs left to right.
            ' A row at start - 1 plots at y = 0 because it is the baseline row.
            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T4.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T4.Rows(f_start_position - i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHA").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHA").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                Else
                    ' Before row 0 there is no data, so x is extrapolated backwards at the spacing
                    ' between the start row and the next, with y = 0. With the start at row 3 and
                    ' a spacing of 0.01, i = 15 gives x = -0.15, and i = 3 to 1 use real rows 0 to
                    ' 2.
                    x = -i * (Double.Parse(dt_T4.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T4.Rows(f_start_position + 0).Item(1)))
                    y = 0.0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHA").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHA").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ''START
            x = Double.Parse(dt_T4.Rows(f_start_position).Item(1)) - f_start_time
            ' The START series gets two points with the same x, which is 0 because the start time
            ' is the start row's time. The points span the Y axis limits and mark the start of the
            ' window.
            y = T4_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T4.Rows(f_start_position).Item(1)) - f_start_time
            y = T4_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("START").Points.AddXY(x, y)

            ''SPOTS
            For i As Integer = f_start_position To f_end_position
                ' Every row of the window is plotted with baseline-relative y, so the curve here
                ' matches the values used for the peak, the average and the integral.
                x = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T4.Rows(i).Item(2)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T4.Series("T4_CHA").Points.AddXY(x, y)
                Chart_T4.Series("T4_CHA").ToolTip = "#VALX : #VALY"
                dt_T4_SUMMARY.Rows.Add(x, y)
            Next

            ''END
            x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            ' The END pair sits at x equal to the unrounded burn time and spans the same Y range
            ' as START.
            y = T4_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            y = T4_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("END").Points.AddXY(x, y)

            ' Adds up to 15 rows after the end when the table has them.
            For i = 1 To 15
                If f_end_position + i <= dt_T4.Rows.Count - 1 Then
                    x = Double.Parse(dt_T4.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T4.Rows(f_end_position + i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHA").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHA").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                Else
                    ' Past the last row, x keeps stepping by the spacing measured at the start
                    ' rows, not at the end, and y is 0. With end time 2.0, a spacing of 0.01 and i
                    ' = 4, x = 2.04.
                    x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T4.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T4.Rows(f_start_position + 0).Item(1)))
                    y = 0.0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHA").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHA").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' Setting Checked to False and back to True raises CheckedChanged even when the box
            ' was already ticked. Whatever reacts to that event sees the freshly filled
            ' dt_T4_SUMMARY.
            CheckBox_T4_SUMMARY.Checked = False : CheckBox_T4_SUMMARY.Checked = True
        End If

        '2 ############################################################################################

        If CheckBox_CHB_T4.Checked Then
            ' Block B repeats block A on column 3 of dt_T4. The shared start, end, baseline and
            ' result variables are overwritten from here on.
            x_min = 1
            x_max = dt_T4.Rows.Count - 1

            If CheckBox_INCREMENTAL_T4.Checked Then

                If TextBox_INCREMENTS_T4.Text = 2 Then

                    For i As Integer = x_min - 1 To x_max - 2
                        ' The same incremental window search as block A, reading column 3 for both
                        ' the rising test and the baseline.
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        If y1 < y2 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' As in A, one branch at most matches the typed count, and each longer window
                ' needs one more strictly rising step.
                If TextBox_INCREMENTS_T4.Text = 3 Then

                    For i As Integer = x_min - 1 To x_max - 3
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(3))
                        If y1 < y2 And y2 < y3 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 4 Then
                    For i As Integer = x_min - 1 To x_max - 4
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(3))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(3))
                        If y1 < y2 And y2 < y3 And y3 < y4 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 5 Then
                    For i As Integer = x_min - 1 To x_max - 5
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(3))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(3))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(3))
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 6 Then
                    For i As Integer = x_min - 1 To x_max - 6
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(3))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(3))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(3))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(3))
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' The variables y1 to y7 are the same ones block A used. Their values from A are
                ' simply replaced here.
                If TextBox_INCREMENTS_T4.Text = 7 Then
                    For i As Integer = x_min - 1 To x_max - 7
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(3))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(3))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(3))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(3))
                        y7 = CDbl(dt_T4.Rows(i + 6).Item(3))
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 8 Then
                    For i As Integer = x_min - 1 To x_max - 8
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(3))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(3))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(3))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(3))
                        y7 = CDbl(dt_T4.Rows(i + 6).Item(3))
                        y8 = CDbl(dt_T4.Rows(i + 7).Item(3))
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 9 Then
                    For i As Integer = x_min - 1 To x_max - 9
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(3))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(3))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(3))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(3))
                        y7 = CDbl(dt_T4.Rows(i + 6).Item(3))
                        y8 = CDbl(dt_T4.Rows(i + 7).Item(3))
                        y9 = CDbl(dt_T4.Rows(i + 8).Item(3))
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T4.Text = 10 Then
                    ' With N = 10 the table needs at least 11 rows for this loop to run. Otherwise
                    ' the start is whatever was there before.
                    For i As Integer = x_min - 1 To x_max - 10
                        y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                        y2 = CDbl(dt_T4.Rows(i + 1).Item(3))
                        y3 = CDbl(dt_T4.Rows(i + 2).Item(3))
                        y4 = CDbl(dt_T4.Rows(i + 3).Item(3))
                        y5 = CDbl(dt_T4.Rows(i + 4).Item(3))
                        y6 = CDbl(dt_T4.Rows(i + 5).Item(3))
                        y7 = CDbl(dt_T4.Rows(i + 6).Item(3))
                        y8 = CDbl(dt_T4.Rows(i + 7).Item(3))
                        y9 = CDbl(dt_T4.Rows(i + 8).Item(3))
                        y10 = CDbl(dt_T4.Rows(i + 9).Item(3))
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If


            ' The waiver start test compares each column 3 reading with row 0 of column 3. With
            ' both boxes ticked it replaces the incremental result, as in A.
            If CheckBox_WAIVER_T4.Checked Then
                waiver = Double.Parse(TextBox_WAIVER_T4.Text)
                For i As Integer = x_min - 1 To x_max
                    y1 = CDbl(dt_T4.Rows(i + 0).Item(3))
                    If y1 - dt_T4.Rows(0).Item(3) >= waiver Then
                        f_start_position = i
                        f_start_time = Double.Parse(dt_T4.Rows(i).Item(1))
                        If f_start_position >= 1 Then
                            f_start_value = Double.Parse(dt_T4.Rows(i - 1).Item(3))
                        Else
                            f_start_value = Double.Parse(dt_T4.Rows(i).Item(3))
                        End If
                        Exit For
                    End If
                Next
            End If

            ' If block A ran on this call, this box already holds A's detected start. B then uses
            ' A's start row, with a baseline taken from column 3 of the row before it.
            If Not TextBox_Xmin_T4.Text = "" Then
                f_start_position = CInt(Double.Parse(TextBox_Xmin_T4.Text))
                f_start_time = Double.Parse(dt_T4.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T4.Rows(f_start_position - 1).Item(3))
                Else
                    f_start_value = Double.Parse(dt_T4.Rows(f_start_position).Item(3))
                End If
            End If

            ' The end falls back to the start, so the check below fires if no end is found.
            f_end_position = f_start_position
            If CheckBox_INCREMENTAL_T4.Checked Then
                steady_state = Double.Parse(TextBox_STEADY_STATE_T4.Text)
                ' The same end rule as A, applied to column 3: the raw reading back at or under
                ' the baseline after more than steady_state time.
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T4.Rows(i).Item(3))
                    f_end_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                    If y1 <= f_start_value And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            If CheckBox_WAIVER_T4.Checked Then
                waiver = Double.Parse(TextBox_WAIVER_T4.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T4.Text)
                ' The waiver end, as in A, uses the baseline-relative reading and wins over the
                ' incremental end when both are ticked.
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T4.Rows(i).Item(3)) - f_start_value
                    f_end_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' As with the start, a box filled by block A makes B end at A's end row.
            If Not TextBox_Xmax_T4.Text = "" Then
                f_end_position = CInt(Double.Parse(TextBox_Xmax_T4.Text))
                f_end_time = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            End If

            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                ' Leaving here also skips blocks C and T on this call.
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then Exit Sub
            End If

            fmax_value = -1000000000

            For i As Integer = f_start_position To f_end_position
                ' The peak is baseline-relative, and the strict comparison keeps its first
                ' occurrence.
                If Double.Parse(dt_T4.Rows(i).Item(3)) - f_start_value > fmax_value Then
                    fmax_value = Double.Parse(dt_T4.Rows(i).Item(3)) - f_start_value
                    fmax_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                End If
            Next

            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T4.Rows(i).Item(3)) - f_start_value)
            Next
            ' As in A, end - start + 1 terms are divided by end - start.
            favg = favg / (f_end_position - f_start_position)

            ito = 0
            For i As Integer = f_start_position To f_end_position - 1
                ' The same trapezoid sum as A on column 3. Offsets 2 and 4 over a 0.05 step add
                ' 0.15.
                ito = ito + (Double.Parse(dt_T4.Rows(i).Item(3)) - f_start_value + Double.Parse(dt_T4.Rows(i + 1).Item(3)) - f_start_value) / 2 * (Double.Parse(dt_T4.Rows(i + 1).Item(1)) - Double.Parse(dt_T4.Rows(i).Item(1)))
            Next

            If Not TextBox_MGR_T4.Text = "" Then
                mgr = CDbl(TextBox_MGR_T4.Text)
            Else
                If f_start_position >= 1 Then
                    mgr_start = Double.Parse(dt_T4.Rows(f_start_position - 1).Item(3))
                Else
                    mgr_start = Double.Parse(dt_T4.Rows(f_start_position).Item(3))
                End If
                If f_end_position + 0 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 0).Item(3))
                If f_end_position + 1 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 1).Item(3))
                If f_end_position + 2 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 2).Item(3))
                If f_end_position + 3 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 3).Item(3))
                If f_end_position + 4 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 4).Item(3))
                If f_end_position + 5 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 5).Item(3))
                ' The farthest existing row among end + 0 to + 5 and + 10 gives mgr_end, because
                ' each later line overwrites the earlier ones.
                If f_end_position + 10 <= dt_T4.Rows.Count - 1 Then mgr_end = Double.Parse(dt_T4.Rows(f_end_position + 10).Item(3))

                mgr = (mgr_start - mgr_end) / (0.00980665)
            End If


            ' ito and mgr here are column 3 values, so the isp shown after this block describes
            ' channel B.
            isp = (ito) / (mgr * (0.00980665002864))

            ' The class bands match block A. An ito of 0 or less, or above 40960, leaves both
            ' texts empty, and the label reads "CLASS " alone.
            motor_class = ""
            motor_level = ""
            If 0 < ito And ito <= 0.3125 Then
                motor_class = "1/8A"
                motor_level = "Micro"
            End If

            If 0.3125 < ito And ito <= 0.625 Then
                motor_class = "1/4A"
                motor_level = "Low Power"
            End If

            If 0.625 < ito And ito <= 1.25 Then
                motor_class = "1/2A"
                motor_level = "Low Power"
            End If

            If 1.25 < ito And ito <= 2.5 Then
                motor_class = "A"
                motor_level = "Low Power"
            End If

            If 2.5 < ito And ito <= 5.0 Then
                motor_class = "B"
                motor_level = "Low Power"
            End If

            If 5.0 < ito And ito <= 10.0 Then
                motor_class = "C"
                motor_level = "Low Power"
            End If

            If 10.0 < ito And ito <= 20.0 Then
                motor_class = "D"
                motor_level = "Low Power"
            End If

            If 20.0 < ito And ito <= 40.0 Then
                motor_class = "E"
                motor_level = "Mid Power"
            End If

            If 40.0 < ito And ito <= 80.0 Then
                motor_class = "F"
                motor_level = "Mid Power"
            End If

            If 80.0 < ito And ito <= 160.0 Then
                motor_class = "G"
                motor_level = "Mid Power"
            End If

            If 160.0 < ito And ito <= 320.0 Then
                motor_class = "H"
                motor_level = "Level 1"
            End If

            If 320.0 < ito And ito <= 640.0 Then
                motor_class = "I"
                motor_level = "Level 1"
            End If

            If 640.0 < ito And ito <= 1280.0 Then
                motor_class = "J"
                motor_level = "Level 2"
            End If

            If 1280.0 < ito And ito <= 2560.0 Then
                motor_class = "K"
                motor_level = "Level 2"
            End If

            If 2560.0 < ito And ito <= 5120.0 Then
                motor_class = "L"
                motor_level = "Level 2"
            End If

            If 5120.0 < ito And ito <= 10240.0 Then
                motor_class = "M"
                motor_level = "Level 3"
            End If

            If 10240.0 < ito And ito <= 20480.0 Then
                motor_class = "N"
                motor_level = "Level 3"
            End If

            If 20480.0 < ito And ito <= 40960.0 Then
                motor_class = "O"
                motor_level = "Level 3"
            End If

            ' Overwrites the boxes with B's rows, which C and T read next.
            TextBox_Xmin_T4.Text = f_start_position.ToString()
            TextBox_Xmax_T4.Text = f_end_position.ToString()

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' These labels replace the texts block A wrote, so with both channels ticked only B's
            ' figures remain visible.
            Label_Fmax_T4.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T4.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T4.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T4.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T4.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T4.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T4.Text = "Mgr=" + mgr.ToString + " gr"
            Label_CLASS_T4.Text = "CLASS " + motor_class
            Label_M_LEVEL_T4.Text = motor_level

            Label_Fmax_T4.Visible = True
            Label_TFmax_T4.Visible = True
            Label_Favg_T4.Visible = True
            Label_Tburn_T4.Visible = True
            Label_Isp_T4.Visible = True
            Label_Ito_T4.Visible = True
            Label_Mgr_T4.Visible = True
            Label_CLASS_T4.Visible = True
            Label_M_LEVEL_T4.Visible = True

            Label_Fmax_T4_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T4_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T4_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T4_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T4_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T4_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            Label_Fmax_T4_SUMMARY.Visible = True
            Label_Favg_T4_SUMMARY.Visible = True
            Label_Ito_T4_SUMMARY.Visible = True
            Label_Isp_T4_SUMMARY.Visible = True
            Label_Tburn_T4_SUMMARY.Visible = True
            Label_Mgr_T4_SUMMARY.Visible = True

            ' The Y limits are recomputed from B's peak. Because the chart area is shared, they
            ' replace the limits A set.
            If Not TextBox_Ymin_T4.Text = "" Then
                T4_y_min_abs = CDbl(TextBox_Ymin_T4.Text)
            Else : T4_y_min_abs = 0.0
            End If

            If Not TextBox_Ymax_T4.Text = "" Then
                T4_y_max_abs = CDbl(TextBox_Ymax_T4.Text)
            Else
                T4_y_max_abs = fmax_value + 1.0
                T4_y_max_abs = T4_y_max_abs + T4_y_max_abs * (5.0 / 100.0)
            End If

            If T4_y_min_abs > T4_y_max_abs Then
                temp = T4_y_max_abs
                T4_y_max_abs = T4_y_min_abs
                T4_y_min_abs = temp
            End If

            ' Only B's series is cleared here. A's points, plotted earlier on this call, stay on
            ' the chart.
            Chart_T4.Series("T4_CHB").Points.Clear()
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.Minimum = Math.Round(T4_y_min_abs, 2)
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.Maximum = Math.Round(T4_y_max_abs, 2)

            Chart_T4.ChartAreas("ChartArea_T4").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MajorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MinorGrid.Enabled = True

            Chart_T4.ChartAreas("ChartArea_T4").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MajorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MinorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.LabelStyle.Enabled = True

            Chart_T4.ChartAreas("ChartArea_T4").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").CursorX.IsUserEnabled = True
            Chart_T4.ChartAreas("ChartArea_T4").CursorX.IsUserSelectionEnabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T4.ChartAreas("ChartArea_T4").Visible = True
            dt_T4_SUMMARY.Clear()

            ' The same 15-row lead-in as A, with the synthetic rows at y = 0 before row 0.
            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T4.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T4.Rows(f_start_position - i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHB").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHB").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                Else
                    x = -i * (Double.Parse(dt_T4.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T4.Rows(f_start_position + 0).Item(1)))
                    y = 0.0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHB").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHB").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ''START
            x = Double.Parse(dt_T4.Rows(f_start_position).Item(1)) - f_start_time
            y = T4_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            ' A second pair is added to START. It coincides with A's pair in x whenever both
            ' blocks used the same start row.
            Chart_T4.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T4.Rows(f_start_position).Item(1)) - f_start_time
            y = T4_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("START").Points.AddXY(x, y)

            ''SPOTS
            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T4.Rows(i).Item(3)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T4.Series("T4_CHB").Points.AddXY(x, y)
                Chart_T4.Series("T4_CHB").ToolTip = "#VALX : #VALY"
                ' This refill replaces the summary rows written by block A.
                dt_T4_SUMMARY.Rows.Add(x, y)
            Next

            ''END
            x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            y = T4_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            y = T4_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("END").Points.AddXY(x, y)

            For i = 1 To 15
                If f_end_position + i <= dt_T4.Rows.Count - 1 Then
                    x = Double.Parse(dt_T4.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T4.Rows(f_end_position + i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHB").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHB").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                Else
                    ' As in A, the step for points past the last row is taken from the two rows at
                    ' the start of the window.
                    x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T4.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T4.Rows(f_start_position + 0).Item(1)))
                    y = 0.0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHB").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHB").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' Raises CheckedChanged again so the B data in dt_T4_SUMMARY is picked up.
            CheckBox_T4_SUMMARY.Checked = False : CheckBox_T4_SUMMARY.Checked = True
        End If

        '3 ############################################################################################

        If CheckBox_CHC_T4.Checked Then

            ' Block C has no search of its own. Its window comes from the Xmin and Xmax boxes, or
            ' else from the positions left by an earlier block or an earlier call.
            x_min = 1
            x_max = dt_T4.Rows.Count - 1

            ' When A or B ran on this call, the box holds their start row, so C covers the same
            ' time window.
            If Not TextBox_Xmin_T4.Text = "" Then
                f_start_position = CInt(Double.Parse(TextBox_Xmin_T4.Text))
                f_start_time = Double.Parse(dt_T4.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T4.Rows(f_start_position - 1).Item(4))
                Else
                    f_start_value = Double.Parse(dt_T4.Rows(f_start_position).Item(4))
                End If
            End If

            If Not TextBox_Xmax_T4.Text = "" Then
                ' f_end_time is measured from the start time set just above, or from the one an
                ' earlier block left when the Xmin box is empty.
                f_end_position = CInt(Double.Parse(TextBox_Xmax_T4.Text))
                f_end_time = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' With both boxes empty and no earlier block on this call, the positions come from a
            ' previous call. On a first use they may be equal, which stops here.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then Exit Sub
            End If

            fmax_value = -1000000000

            For i As Integer = f_start_position To f_end_position
                ' Column 4 is used raw, with no baseline subtracted, so the maximum is an absolute
                ' reading.
                If Double.Parse(dt_T4.Rows(i).Item(4)) > fmax_value Then
                    fmax_value = Double.Parse(dt_T4.Rows(i).Item(4))
                    fmax_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                End If
            Next

            favg = 0
            For i As Integer = f_start_position To f_end_position
                ' The raw readings are summed over every row of the window.
                favg = favg + Double.Parse(dt_T4.Rows(i).Item(4))
            Next
            ' Raw readings: the divisor is the number of rows summed.
            favg = favg / (f_end_position - f_start_position + 1)

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' The labels switch to CHC names and carry no unit. The class, Isp and Mgr labels are
            ' not touched by this block.
            Label_Fmax_T4.Text = "CHCmax=" + fmax_value.ToString
            Label_TFmax_T4.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Favg_T4.Text = "CHCavg=" + favg.ToString

            Label_Fmax_T4.Visible = True
            Label_TFmax_T4.Visible = True
            Label_Favg_T4.Visible = True

            ' The summary shows the peak time in the Ito label and the average in the Tburn label.
            ' Only these three summary labels are re-shown.
            Label_Fmax_T4_SUMMARY.Text = "CHCmax=" + fmax_value.ToString
            Label_Ito_T4_SUMMARY.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T4_SUMMARY.Text = "CHCavg=" + favg.ToString

            Label_Fmax_T4_SUMMARY.Visible = True
            Label_Ito_T4_SUMMARY.Visible = True
            Label_Tburn_T4_SUMMARY.Visible = True

            ' These read TextBox_Ymin_T4 and TextBox_Ymax_T4. With no typed minimum,
            ' T4_y_min_abs keeps the value from an earlier block or from the end of a previous
            ' run.
            If Not TextBox_Ymin_T4.Text = "" Then
                T4_y_min_abs = CDbl(TextBox_Ymin_T4.Text)
            Else : End If

            If Not TextBox_Ymax_T4.Text = "" Then
                T4_y_max_abs = CDbl(TextBox_Ymax_T4.Text)
            Else
                T4_y_max_abs = fmax_value + 1.0
                T4_y_max_abs = T4_y_max_abs + T4_y_max_abs * (5.0 / 100.0)
            End If

            If T4_y_min_abs > T4_y_max_abs Then
                temp = T4_y_max_abs
                T4_y_max_abs = T4_y_min_abs
                T4_y_min_abs = temp
            End If

            Chart_T4.Series("T4_CHC").Points.Clear()
            ' Only the axis maximum is set here. The minimum stays whatever the chart area already
            ' held, from an earlier block or call.
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.Maximum = Math.Round(T4_y_max_abs, 2)

            Chart_T4.ChartAreas("ChartArea_T4").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MajorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MinorGrid.Enabled = True

            Chart_T4.ChartAreas("ChartArea_T4").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MajorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MinorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.LabelStyle.Enabled = True

            Chart_T4.ChartAreas("ChartArea_T4").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").CursorX.IsUserEnabled = True
            Chart_T4.ChartAreas("ChartArea_T4").CursorX.IsUserSelectionEnabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T4.ChartAreas("ChartArea_T4").Visible = True
            ' Refilled with raw column 4 points, replacing any summary rows from A or B.
            dt_T4_SUMMARY.Clear()

            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T4.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T4.Rows(f_start_position - i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHC").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHC").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                Else
                    ' Before row 0, the synthetic points hold the start row's own reading rather
                    ' than 0, which keeps the raw curve flat instead of dropping to zero.
                    x = -i * (Double.Parse(dt_T4.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T4.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T4.Rows(f_start_position - 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHC").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHC").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ''START
            x = Double.Parse(dt_T4.Rows(f_start_position).Item(1)) - f_start_time
            ' The START marker spans from T4_y_min_abs, which may differ from the axis minimum
            ' when this block left the minimum untouched.
            y = T4_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T4.Rows(f_start_position).Item(1)) - f_start_time
            y = T4_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("START").Points.AddXY(x, y)

            ''SPOTS
            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                ' The plotted y values are raw readings, matching the peak and average computed
                ' above.
                y = Double.Parse(dt_T4.Rows(i).Item(4))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T4.Series("T4_CHC").Points.AddXY(x, y)
                Chart_T4.Series("T4_CHC").ToolTip = "#VALX : #VALY"
                dt_T4_SUMMARY.Rows.Add(x, y)
            Next

            ''END
            x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            y = T4_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            y = T4_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("END").Points.AddXY(x, y)

            For i = 1 To 15
                If f_end_position + i <= dt_T4.Rows.Count - 1 Then
                    x = Double.Parse(dt_T4.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T4.Rows(f_end_position + i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHC").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHC").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T4.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T4.Rows(f_start_position + 0).Item(1)))
                    ' Past the last row, the curve holds the end row's reading at each
                    ' extrapolated time step.
                    y = Double.Parse(dt_T4.Rows(f_end_position + 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHC").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHC").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' Raises CheckedChanged so the column 4 points now in dt_T4_SUMMARY are used.
            CheckBox_T4_SUMMARY.Checked = False : CheckBox_T4_SUMMARY.Checked = True
            ' Reads the axis minimum back into T4_y_min_abs. A following block with an empty
            ' minimum box starts from it, and the next call starts from it if A and B are not
            ' ticked.
            T4_y_min_abs = Chart_T4.ChartAreas("ChartArea_T4").AxisY.Minimum
        End If

        '4 ############################################################################################

        If CheckBox_CHT_T4.Checked Then

            ' Block T mirrors block C on column 5. It also has no search, so its window comes from
            ' the boxes or from positions left earlier.
            x_min = 1
            x_max = dt_T4.Rows.Count - 1

            ' A row typed here, or written back by A or B, fixes the start. The baseline read from
            ' column 5 does not affect the raw values plotted below.
            If Not TextBox_Xmin_T4.Text = "" Then
                f_start_position = CInt(Double.Parse(TextBox_Xmin_T4.Text))
                f_start_time = Double.Parse(dt_T4.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T4.Rows(f_start_position - 1).Item(5))
                Else
                    f_start_value = Double.Parse(dt_T4.Rows(f_start_position).Item(5))
                End If
            End If

            If Not TextBox_Xmax_T4.Text = "" Then
                f_end_position = CInt(Double.Parse(TextBox_Xmax_T4.Text))
                f_end_time = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' As in C, equal or reversed positions show the error and end the method.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then Exit Sub
            End If

            fmax_value = -1000000000

            For i As Integer = f_start_position To f_end_position
                ' This is the raw maximum of column 5. The first row reaching it gives its time.
                If Double.Parse(dt_T4.Rows(i).Item(5)) > fmax_value Then
                    fmax_value = Double.Parse(dt_T4.Rows(i).Item(5))
                    fmax_time = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                End If
            Next

            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T4.Rows(i).Item(5))
            Next
            ' Divides by the number of rows summed. Rows 10 to 14 give five readings divided by 5.
            favg = favg / (f_end_position - f_start_position + 1)

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' Values are labelled in " C". The labels replace whatever an earlier block wrote this
            ' call.
            Label_Fmax_T4.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_TFmax_T4.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Favg_T4.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T4.Visible = True
            Label_TFmax_T4.Visible = True
            Label_Favg_T4.Visible = True

            ' The summary reuses the Ito and Tburn labels for peak time and average, as block C
            ' does.
            Label_Fmax_T4_SUMMARY.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_Ito_T4_SUMMARY.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T4_SUMMARY.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T4_SUMMARY.Visible = True
            Label_Ito_T4_SUMMARY.Visible = True
            Label_Tburn_T4_SUMMARY.Visible = True

            ' As for channel C, these are the _T4 boxes, and an empty minimum
            ' keeps the earlier value.
            If Not TextBox_Ymin_T4.Text = "" Then
                T4_y_min_abs = CDbl(TextBox_Ymin_T4.Text)
            Else : End If

            If Not TextBox_Ymax_T4.Text = "" Then
                T4_y_max_abs = CDbl(TextBox_Ymax_T4.Text)
            Else
                T4_y_max_abs = fmax_value + 1.0
                T4_y_max_abs = T4_y_max_abs + T4_y_max_abs * (5.0 / 100.0)
            End If

            If T4_y_min_abs > T4_y_max_abs Then
                temp = T4_y_max_abs
                T4_y_max_abs = T4_y_min_abs
                T4_y_min_abs = temp
            End If

            Chart_T4.Series("T4_CHT").Points.Clear()
            ' As in C, only the maximum is applied to the axis, and it is derived from this
            ' block's raw peak when no maximum is typed.
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.Maximum = Math.Round(T4_y_max_abs, 2)

            Chart_T4.ChartAreas("ChartArea_T4").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MajorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.MinorGrid.Enabled = True

            Chart_T4.ChartAreas("ChartArea_T4").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MajorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.MinorGrid.Enabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.LabelStyle.Enabled = True

            Chart_T4.ChartAreas("ChartArea_T4").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T4.ChartAreas("ChartArea_T4").CursorX.IsUserEnabled = True
            Chart_T4.ChartAreas("ChartArea_T4").CursorX.IsUserSelectionEnabled = True
            Chart_T4.ChartAreas("ChartArea_T4").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T4.ChartAreas("ChartArea_T4").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T4.ChartAreas("ChartArea_T4").Visible = True
            dt_T4_SUMMARY.Clear()

            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T4.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T4.Rows(f_start_position - i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHT").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHT").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                Else
                    x = -i * (Double.Parse(dt_T4.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T4.Rows(f_start_position + 0).Item(1)))
                    ' The synthetic lead-in points repeat the start row's column 5 reading.
                    y = Double.Parse(dt_T4.Rows(f_start_position - 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHT").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHT").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ''START
            x = Double.Parse(dt_T4.Rows(f_start_position).Item(1)) - f_start_time
            y = T4_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            ' Adds a further START pair. With all four channels ticked, START holds eight points.
            Chart_T4.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T4.Rows(f_start_position).Item(1)) - f_start_time
            y = T4_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("START").Points.AddXY(x, y)

            ''SPOTS
            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T4.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T4.Rows(i).Item(5))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T4.Series("T4_CHT").Points.AddXY(x, y)
                Chart_T4.Series("T4_CHT").ToolTip = "#VALX : #VALY"
                ' This refill leaves dt_T4_SUMMARY with the column 5 points as the last data
                ' written in the call.
                dt_T4_SUMMARY.Rows.Add(x, y)
            Next

            ''END
            x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            y = T4_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time
            y = T4_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T4.Series("END").Points.AddXY(x, y)

            For i = 1 To 15
                If f_end_position + i <= dt_T4.Rows.Count - 1 Then
                    x = Double.Parse(dt_T4.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T4.Rows(f_end_position + i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHT").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHT").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T4.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T4.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T4.Rows(f_start_position + 0).Item(1)))
                    ' Past the last row, the end row's column 5 reading is held flat.
                    y = Double.Parse(dt_T4.Rows(f_end_position + 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T4.Series("T4_CHT").Points.AddXY(x, y)
                    Chart_T4.Series("T4_CHT").ToolTip = "#VALX : #VALY"
                    dt_T4_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' Raises CheckedChanged so the column 5 data in dt_T4_SUMMARY is picked up.
            CheckBox_T4_SUMMARY.Checked = False : CheckBox_T4_SUMMARY.Checked = True
            ' Stores the axis minimum for the next call, as block C does.
            T4_y_min_abs = Chart_T4.ChartAreas("ChartArea_T4").AxisY.Minimum
        End If

    End Sub

#End Region

#End Region

End Class
