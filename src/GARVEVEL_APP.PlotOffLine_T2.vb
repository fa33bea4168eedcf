' Analyzes a recorded table, dt_T2, and plots one or more of its channels on Chart_T2, using
' column 1 as time and columns 2 to 5 for the CHA, CHB, CHC and CHT blocks. For columns 2 and 3
' the code finds a start row (from a rising run, a threshold or a typed row) and then an end row,
' subtracts a baseline, and derives the peak, mean, trapezoidal impulse, a mass figure, a
' specific-impulse figure and an impulse class for the labels. Columns 4 and 5 skip detection and
' reuse the window held in the Xmin and Xmax boxes or left in shared fields. Every block plots its
' window with up to 15 rows of context on each side and vertical START and END markers, and copies
' the same points into dt_T2_SUMMARY. Positions, times and axis limits live outside the method,
' and CHA and CHB write their window back into the Xmin and Xmax boxes, so later blocks in the
' same call, and later calls, use that window until the boxes are cleared.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.Ports

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the CHA, CHB, CHC and CHT blocks in that fixed order, each only when its checkbox is
    ''' ticked. A block that cannot form a window exits the whole method, so the blocks after it do
    ''' not run. Results go to label text, chart series, the summary table and the Xmin/Xmax boxes;
    ''' nothing is returned.
    ''' </summary>
    Sub PlotOffLine_T2()
        ' The chart area is hidden and the channel series are emptied before any block runs. If no
        ' box is ticked, or the first ticked block exits at the error message, the chart stays
        ' hidden and empty rather than showing an earlier run.
        Chart_T2.ChartAreas("ChartArea_T2").Visible = False
        HideLabels_T2()
        Chart_T2.Series("T2_CHA").Points.Clear()
        Chart_T2.Series("T2_CHB").Points.Clear()
        Chart_T2.Series("T2_CHC").Points.Clear()
        Chart_T2.Series("T2_CHT").Points.Clear()
        ' The summary series is emptied and the six summary labels are hidden until a block fills
        ' them again. CHC and CHT re-show only the Fmax, Ito and Tburn summary labels, so when
        ' only those blocks run, the Favg, Isp and Mgr summary labels stay hidden.
        Chart_SUMMARY.Series("T2_SUMMARY").Points.Clear()
        Label_Fmax_T2_SUMMARY.Visible = False
        Label_Favg_T2_SUMMARY.Visible = False
        Label_Ito_T2_SUMMARY.Visible = False
        Label_Isp_T2_SUMMARY.Visible = False
        Label_Tburn_T2_SUMMARY.Visible = False
        Label_Mgr_T2_SUMMARY.Visible = False
        ' START and END are cleared only here, not between blocks. Each ticked block adds two
        ' points to each of them, so with CHA and CHB both ticked, START holds four points.
        Chart_T2.Series("START").Points.Clear()
        Chart_T2.Series("END").Points.Clear()

        ' Only the loop counters are declared locally. x_min, x_max, y1 to y10, the start and end
        ' fields, fmax_value, favg, ito, mgr and the axis limits are not declared in this method,
        ' so they keep their values between blocks and between calls.
        Dim cha_inc2, cha_inc3, cha_inc4, cha_inc5, cha_inc6, cha_inc7, cha_inc8, cha_inc9, cha_inc10 As Integer
        Dim cha_waiver_start, cha_steady_end, cha_waiver_end, cha_max, cha_avg, cha_ito, cha_plot As Integer
        Dim chb_inc2, chb_inc3, chb_inc4, chb_inc5, chb_inc6, chb_inc7, chb_inc8, chb_inc9, chb_inc10 As Integer
        Dim chb_waiver_start, chb_steady_end, chb_waiver_end, chb_max, chb_avg, chb_ito, chb_plot As Integer
        Dim chc_max, chc_avg, chc_plot, cht_max, cht_avg, cht_plot As Integer

        ' CHA reads its values from column 2 and its times from column 1.
        If (CheckBox_CHA_T2.Checked = True) Then
            ' With x_min at 1, the searches below start at row 0 (x_min - 1). x_max is the index
            ' of the last row, so a 100-row table gives x_max = 99.
            x_min = 1 : x_max = dt_T2.Rows.Count - 1


            ' The rising-run search looks for the first N consecutive rows with strictly
            ' increasing values, where N is the number typed in INCREMENTS. Only the values 2
            ' through 10 start a search. Any other number leaves f_start_position at whatever it
            ' held before.
            If (CheckBox_INCREMENTAL_T2.Checked = True) Then
                ' The pair (i, i+1) runs from row 0 up to rows x_max-2 and x_max-1, so the last
                ' row is never tested. For example, with values 5, 5, 6, 7 the first rise is at i
                ' = 1, which becomes the start, and row 0 (value 5) becomes the baseline.
                If (TextBox_INCREMENTS_T2.Text = 2) Then
                    For cha_inc2 = x_min - 1 To x_max - 2
                        y1 = dt_T2.Rows(cha_inc2 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc2 + 1).Item(2)
                        If (y1 < y2) Then
                            f_start_position = cha_inc2
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc2).Item(1))
                            ' The baseline is the row before the start, or the start row itself
                            ' when the start is row 0. Every later value, the impulse, the mass
                            ' reading and the plot are measured against this baseline.
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc2 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc2).Item(2))
                            Exit For
                        End If
                    Next
                End If


                ' A flat step breaks the run. With values 1, 2, 2, 3, 4 the test fails at i = 0 (2
                ' < 2 is false) and at i = 1, and succeeds at i = 2 (2 < 3 < 4), which gives start
                ' 2 and the baseline from row 1, value 2.
                If (TextBox_INCREMENTS_T2.Text = 3) Then
                    For cha_inc3 = x_min - 1 To x_max - 3
                        y1 = dt_T2.Rows(cha_inc3 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc3 + 1).Item(2)
                        y3 = dt_T2.Rows(cha_inc3 + 2).Item(2)
                        If (y1 < y2 And y2 < y3) Then
                            f_start_position = cha_inc3
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc3).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc3 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc3).Item(2))
                            Exit For
                        End If
                    Next
                End If


                ' Each window reads rows i to i+N-1, and i stops at x_max - N, so every run has to
                ' end by the next-to-last row. With 100 rows and N = 4, i runs 0 to 95, and the
                ' last window reads rows 95 to 98.
                If (TextBox_INCREMENTS_T2.Text = 4) Then
                    For cha_inc4 = x_min - 1 To x_max - 4
                        y1 = dt_T2.Rows(cha_inc4 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc4 + 1).Item(2)
                        y3 = dt_T2.Rows(cha_inc4 + 2).Item(2)
                        y4 = dt_T2.Rows(cha_inc4 + 3).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4) Then
                            f_start_position = cha_inc4
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc4).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc4 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc4).Item(2))
                            Exit For
                        End If
                    Next
                End If

                ' A run of N rising rows also contains a run of N-1 rising rows at the same place,
                ' so a larger N never places the start earlier than a smaller N.
                If (TextBox_INCREMENTS_T2.Text = 5) Then
                    For cha_inc5 = x_min - 1 To x_max - 5
                        y1 = dt_T2.Rows(cha_inc5 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc5 + 1).Item(2)
                        y3 = dt_T2.Rows(cha_inc5 + 2).Item(2)
                        y4 = dt_T2.Rows(cha_inc5 + 3).Item(2)
                        y5 = dt_T2.Rows(cha_inc5 + 4).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5) Then
                            f_start_position = cha_inc5
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc5).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc5 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc5).Item(2))
                            Exit For
                        End If
                    Next
                End If

                ' Six rows, five strict rises. If no window qualifies, the loop ends without
                ' setting anything, and the start position, time and baseline keep their earlier
                ' values.
                If (TextBox_INCREMENTS_T2.Text = 6) Then
                    For cha_inc6 = x_min - 1 To x_max - 6
                        y1 = dt_T2.Rows(cha_inc6 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc6 + 1).Item(2)
                        y3 = dt_T2.Rows(cha_inc6 + 2).Item(2)
                        y4 = dt_T2.Rows(cha_inc6 + 3).Item(2)
                        y5 = dt_T2.Rows(cha_inc6 + 4).Item(2)
                        y6 = dt_T2.Rows(cha_inc6 + 5).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6) Then
                            f_start_position = cha_inc6
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc6).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc6 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc6).Item(2))
                            Exit For
                        End If
                    Next
                End If


                ' Seven rows, six strict rises. In VB, And evaluates every comparison, but none of
                ' them has side effects, so the result is the same as a chained test.
                If (TextBox_INCREMENTS_T2.Text = 7) Then
                    For cha_inc7 = x_min - 1 To x_max - 7
                        y1 = dt_T2.Rows(cha_inc7 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc7 + 1).Item(2)
                        y3 = dt_T2.Rows(cha_inc7 + 2).Item(2)
                        y4 = dt_T2.Rows(cha_inc7 + 3).Item(2)
                        y5 = dt_T2.Rows(cha_inc7 + 4).Item(2)
                        y6 = dt_T2.Rows(cha_inc7 + 5).Item(2)
                        y7 = dt_T2.Rows(cha_inc7 + 6).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7) Then
                            f_start_position = cha_inc7
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc7).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc7 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc7).Item(2))
                            Exit For
                        End If
                    Next
                End If


                ' Eight rows, seven strict rises. The same y1 to y8 fields are reused by every
                ' window size and are overwritten on each pass.
                If (TextBox_INCREMENTS_T2.Text = 8) Then
                    For cha_inc8 = x_min - 1 To x_max - 8
                        y1 = dt_T2.Rows(cha_inc8 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc8 + 1).Item(2)
                        y3 = dt_T2.Rows(cha_inc8 + 2).Item(2)
                        y4 = dt_T2.Rows(cha_inc8 + 3).Item(2)
                        y5 = dt_T2.Rows(cha_inc8 + 4).Item(2)
                        y6 = dt_T2.Rows(cha_inc8 + 5).Item(2)
                        y7 = dt_T2.Rows(cha_inc8 + 6).Item(2)
                        y8 = dt_T2.Rows(cha_inc8 + 7).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8) Then
                            f_start_position = cha_inc8
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc8).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc8 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc8).Item(2))
                            Exit For
                        End If
                    Next
                End If


                ' Nine rows, eight strict rises, starting again from row 0 through x_max - 9.
                If (TextBox_INCREMENTS_T2.Text = 9) Then
                    For cha_inc9 = x_min - 1 To x_max - 9
                        y1 = dt_T2.Rows(cha_inc9 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc9 + 1).Item(2)
                        y3 = dt_T2.Rows(cha_inc9 + 2).Item(2)
                        y4 = dt_T2.Rows(cha_inc9 + 3).Item(2)
                        y5 = dt_T2.Rows(cha_inc9 + 4).Item(2)
                        y6 = dt_T2.Rows(cha_inc9 + 5).Item(2)
                        y7 = dt_T2.Rows(cha_inc9 + 6).Item(2)
                        y8 = dt_T2.Rows(cha_inc9 + 7).Item(2)
                        y9 = dt_T2.Rows(cha_inc9 + 8).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9) Then
                            f_start_position = cha_inc9
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc9).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc9 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc9).Item(2))
                            Exit For
                        End If
                    Next
                End If


                ' Ten rows, nine strict rises. A table with fewer than 11 rows gives an empty
                ' range; for example, 10 rows gives x_max = 9 and a loop of 0 To -1, so no start
                ' is set.
                If (TextBox_INCREMENTS_T2.Text = 10) Then
                    For cha_inc10 = x_min - 1 To x_max - 10
                        y1 = dt_T2.Rows(cha_inc10 + 0).Item(2)
                        y2 = dt_T2.Rows(cha_inc10 + 1).Item(2)
                        y3 = dt_T2.Rows(cha_inc10 + 2).Item(2)
                        y4 = dt_T2.Rows(cha_inc10 + 3).Item(2)
                        y5 = dt_T2.Rows(cha_inc10 + 4).Item(2)
                        y6 = dt_T2.Rows(cha_inc10 + 5).Item(2)
                        y7 = dt_T2.Rows(cha_inc10 + 6).Item(2)
                        y8 = dt_T2.Rows(cha_inc10 + 7).Item(2)
                        y9 = dt_T2.Rows(cha_inc10 + 8).Item(2)
                        y10 = dt_T2.Rows(cha_inc10 + 9).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10) Then
                            f_start_position = cha_inc10
                            f_start_time = Double.Parse(dt_T2.Rows(cha_inc10).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_inc10 - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_inc10).Item(2))
                            Exit For
                        End If
                    Next
                End If
            End If


            '// *********************WAIVER***********************

            If (CheckBox_WAIVER_T2.Checked = True) Then
                ' The threshold search runs after the rising-run search. When both boxes are
                ' ticked, a row that meets the threshold replaces the rising-run start.
                ' Double.Parse throws on empty or non-numeric text and follows the current
                ' culture's decimal separator.
                waiver = Double.Parse(TextBox_WAIVER_T2.Text)
                ' This loop runs up to x_max, so the last row is included. The rise is measured
                ' from row 0, not from the row before. With row 0 at 3 and a threshold of 2, the
                ' first row at 5 or more becomes the start, and the row before it becomes the
                ' baseline.
                For cha_waiver_start = x_min - 1 To x_max
                    y1 = dt_T2.Rows(cha_waiver_start + 0).Item(2)

                    If ((y1 - dt_T2.Rows(0).Item(2)) >= waiver) Then
                        f_start_position = cha_waiver_start
                        f_start_time = Double.Parse(dt_T2.Rows(cha_waiver_start).Item(1))
                        If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(cha_waiver_start - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(cha_waiver_start).Item(2))
                        Exit For
                    End If

                Next
            End If

            ' A typed start row replaces any detected start. Math.Round uses round-half-to-even,
            ' so 4.5 becomes row 4 and 5.5 becomes row 6. A row index past the table throws from
            ' Rows(...).
            If (TextBox_Xmin_T2.Text <> "") Then
                f_start_position = System.Math.Round(Double.Parse(TextBox_Xmin_T2.Text))
                f_start_time = Double.Parse(dt_T2.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(f_start_position - 1).Item(2)) Else f_start_value = Double.Parse(dt_T2.Rows(f_start_position).Item(2))

            End If

            '// *********************STEADY STATE***********************

            f_end_position = f_start_position
            ' The end position is set equal to the start before the end searches, so if no end is
            ' found the two stay equal and trigger the error message below. The steady-state value
            ' is also reused by the threshold end search.
            If (CheckBox_INCREMENTAL_T2.Checked = True) Then
                steady_state = Double.Parse(TextBox_STEADY_STATE_T2.Text)

                ' The end is the first row from the start that falls back to or below the baseline
                ' after more than steady_state seconds. Any earlier dip is ignored: with
                ' steady_state 0.5, a row at 0.3 s below the baseline does not end the burn. If no
                ' row qualifies, f_end_position stays at the start. This search runs under
                ' the INCREMENTAL box.
                For cha_steady_end = f_start_position To x_max - 1

                    y1 = Double.Parse(dt_T2.Rows(cha_steady_end).Item(2))
                    ' Elapsed time is measured from the start row's time, so the steady-state
                    ' value is compared in the same units as column 1.
                    f_end_time = Double.Parse(dt_T2.Rows(cha_steady_end).Item(1)) - f_start_time

                    ' With a baseline of 2, a steady value of 0.5 and a start time of 1.0: a row
                    ' at t = 1.3 with value 1.8 is rejected because only 0.3 has elapsed, while a
                    ' row at t = 1.6 with value 2.0 ends the window, giving f_end_time = 0.6.
                    If (y1 <= f_start_value And f_end_time > steady_state) Then
                        f_end_position = cha_steady_end
                        f_end_time = Double.Parse(dt_T2.Rows(cha_steady_end).Item(1)) - f_start_time

                        Exit For
                    End If
                Next
            End If

            '// *********************WAIVER***********************

            If (CheckBox_WAIVER_T2.Checked = True) Then
                ' The threshold end search starts again from the start row, not from a
                ' steady-state end, and runs after the steady-state search. When both boxes are
                ' ticked, a qualifying row here replaces the steady-state end. If nothing
                ' qualifies, the earlier end stays.
                waiver = Double.Parse(TextBox_WAIVER_T2.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T2.Text)
                For cha_waiver_end = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T2.Rows(cha_waiver_end).Item(2)) - f_start_value
                    f_end_time = Double.Parse(dt_T2.Rows(cha_waiver_end).Item(1)) - f_start_time

                    ' At the start the test is a rise of at least the threshold; at the end it is
                    ' a level at or below the threshold above the baseline. With a baseline of 2
                    ' and a threshold of 1, a value of 2.9 (0.9 above) ends the window once more
                    ' than steady_state has elapsed.
                    If (y1 <= waiver And f_end_time > steady_state) Then
                        f_end_position = cha_waiver_end
                        f_end_time = Double.Parse(dt_T2.Rows(cha_waiver_end).Item(1)) - f_start_time

                        Exit For
                    End If
                Next
            End If


            ' A typed end row replaces any detected end and is rounded in the same way as the
            ' start. Its elapsed time is measured from whatever start time is in effect.
            If (TextBox_Xmax_T2.Text <> "") Then
                f_end_position = System.Math.Round(Double.Parse(TextBox_Xmax_T2.Text))
                f_end_time = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' The test reduces to start >= end. The message box shows only an OK button, so the
            ' method exits here and the blocks after this one do not run either.
            If ((f_start_position = f_end_position) Or (f_start_position >= f_end_position)) Then
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If

            End If

            ''// ********************** CALCULATIONS *************************
            fmax_value = -1000000000 '// Reset thrust max
            ' The running maximum begins at -1,000,000,000, so any first row above that replaces
            ' it. The strict > keeps the earliest of equal peaks, and the peak time is measured
            ' from the start row.
            For cha_max = f_start_position To f_end_position
                If ((Double.Parse(dt_T2.Rows(cha_max).Item(2)) - f_start_value) > fmax_value) Then
                    fmax_value = Double.Parse(dt_T2.Rows(cha_max).Item(2)) - f_start_value
                    fmax_time = Double.Parse(dt_T2.Rows(cha_max).Item(1)) - f_start_time

                End If
            Next

            '// Find thrust Average
            favg = 0 '/ Reset Ftot

            ' The sum includes both the start row and the end row, each with the baseline
            ' subtracted.
            For cha_avg = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T2.Rows(cha_avg).Item(2)) - f_start_value
            Next

            ' The earlier check guarantees end > start, so this divisor is at least 1.
            favg = favg / (f_end_position - f_start_position)


            '// Find impulse total (Trapezoidal)
            ito = 0 '// Reset Ito
            ' Trapezoidal rule over each pair of neighbouring rows in the window. Values 0, 10, 10
            ' at times 0, 0.1, 0.2 give (0+10)/2·0.1 + (10+10)/2·0.1 = 0.5 + 1.0 = 1.5. The time
            ' steps come from column 1, so uneven sampling is handled.
            For cha_ito = f_start_position To f_end_position - 1
                ito = ito + ((Double.Parse(dt_T2.Rows(cha_ito).Item(2)) - f_start_value + Double.Parse(dt_T2.Rows(cha_ito + 1).Item(2)) - f_start_value) / 2) * (Double.Parse(dt_T2.Rows(cha_ito + 1).Item(1)) - Double.Parse(dt_T2.Rows(cha_ito).Item(1)))

            Next

            ' A value typed in the MGR box is used as it is. Otherwise the figure comes from the
            ' difference between a column 2 reading before the start and one after the end.
            If (TextBox_MGR_T2.Text <> "") Then
                mgr = CDbl(TextBox_MGR_T2.Text)
            Else
                ' The starting reading comes from the same row as the baseline.
                If (f_start_position >= 1) Then
                    mgr_start = Double.Parse(dt_T2.Rows(f_start_position - 1).Item(2))
                Else
                    mgr_start = Double.Parse(dt_T2.Rows(f_start_position).Item(2))
                End If


                ' These Ifs are not exclusive, and each one that passes overwrites the previous
                ' reading. The result is the farthest of rows end+0 to end+5, or end+10 when it
                ' exists. With 200 rows and end 195, row 199 (end+4) is used. With end 150, row
                ' 160 is used. Rows end+6 to end+9 are never chosen.
                If ((f_end_position + 0) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 0).Item(2))
                End If

                If ((f_end_position + 1) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 1).Item(2))
                End If
                If ((f_end_position + 2) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 2).Item(2))
                End If
                If ((f_end_position + 3) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 3).Item(2))
                End If
                If ((f_end_position + 4) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 4).Item(2))
                End If
                If ((f_end_position + 5) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 5).Item(2))
                End If

                If ((f_end_position + 10) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 10).Item(2))
                End If

                ' The difference is divided by 0.00980665, and isp then divides the impulse by the
                ' mass times 0.00980665002864. A difference of 0.980665 gives mgr = 100, and with
                ' ito = 10, isp ≈ 10.2. Double division by a zero mass gives Infinity or NaN
                ' rather than an exception.
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If

            '// Find specific impulse
            isp = ito / (mgr * 0.00980665002864)


            ' Class bounds double at each step from 0.3125 N·s. Each range excludes its lower
            ' bound and includes its upper one, so exactly 2.5 N·s is class A. An impulse at or
            ' below 0, or above 40960, matches no range, and motor_class and motor_level stay
            ' empty. The test uses the unrounded impulse, because rounding
            ' happens only at 454.
            motor_class = ""
            motor_level = ""
            ' The ranges do not overlap, so separate Ifs without ElseIf set the class and level at
            ' most once. For example, ito = 7.2 matches only the 5 to 10 range and gives C, Low
            ' Power.
            If (0 < ito And ito <= 0.3125) Then
                motor_class = "1/8A"
                motor_level = "Micro"
            End If


            If (0.3125 < ito And ito <= 0.625) Then
                motor_class = "1/4A"
                motor_level = "Low Power"
            End If


            If (0.625 < ito And ito <= 1.25) Then
                motor_class = "1/2A"
                motor_level = "Low Power"
            End If


            If (1.25 < ito And ito <= 2.5) Then
                motor_class = "A"
                motor_level = "Low Power"
            End If


            If (2.5 < ito And ito <= 5) Then
                motor_class = "B"
                motor_level = "Low Power"
            End If


            If (5 < ito And ito <= 10) Then
                motor_class = "C"
                motor_level = "Low Power"
            End If


            If (10 < ito And ito <= 20) Then
                motor_class = "D"
                motor_level = "Low Power"
            End If


            If (20 < ito And ito <= 40) Then
                motor_class = "E"
                motor_level = "Mid Power"
            End If


            If (40 < ito And ito <= 80) Then
                motor_class = "F"
                motor_level = "Mid Power"
            End If


            If (80 < ito And ito <= 160) Then
                motor_class = "G"
                motor_level = "Mid Power"
            End If


            ' At a boundary the lower class wins: ito = 160 exactly is G, Mid Power, and 160.01 is
            ' H, Level 1.
            If (160 < ito And ito <= 320) Then
                motor_class = "H"
                motor_level = "Level 1"
            End If


            If (320 < ito And ito <= 640) Then
                motor_class = "I"
                motor_level = "Level 1"
            End If

            If (640 < ito And ito <= 1280) Then
                motor_class = "J"
                motor_level = "Level 2"
            End If


            If (1280 < ito And ito <= 2560) Then
                motor_class = "K"
                motor_level = "Level 2"
            End If


            If (2560 < ito And ito <= 5120) Then
                motor_class = "L"
                motor_level = "Level 2"
            End If


            ' The Level 3 rows cover 5120 to 40960. An impulse of 6000, for instance, gives M,
            ' Level 3.
            If (5120 < ito And ito <= 10240) Then
                motor_class = "M"
                motor_level = "Level 3"
            End If


            If (10240 < ito And ito <= 20480) Then
                motor_class = "N"
                motor_level = "Level 3"
            End If


            If (20480 < ito And ito <= 40960) Then
                motor_class = "O"
                motor_level = "Level 3"
            End If

            ' The window is written back as row indexes. CHB, CHC and CHT later in this call read
            ' these boxes as typed overrides, and so does the next call, so they reuse this window
            ' until the boxes are cleared.
            TextBox_Xmin_T2.Text = f_start_position.ToString
            TextBox_Xmax_T2.Text = f_end_position.ToString


            ' Rounding happens only after the class test, so the class comes from the
            ' full-precision impulse. Math.Round defaults to round-half-to-even, so a mass of 12.5
            ' displays as 12 and 13.5 as 14.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            ' Burn time is the elapsed time from the start row to the end row, as fixed by the
            ' last search or override that set it.
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' ToString follows the current culture, so the decimal separator in these labels can
            ' differ between machines.
            Label_Fmax_T2.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T2.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T2.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T2.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T2.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T2.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T2.Text = "Mgr=" + mgr.ToString + " gr"
            Label_CLASS_T2.Text = "CLASS " + motor_class
            Label_M_LEVEL_T2.Text = motor_level


            Label_Fmax_T2.Visible = True
            Label_TFmax_T2.Visible = True
            Label_Favg_T2.Visible = True
            Label_Tburn_T2.Visible = True
            Label_Isp_T2.Visible = True
            Label_Ito_T2.Visible = True
            Label_Mgr_T2.Visible = True
            Label_CLASS_T2.Visible = True
            Label_M_LEVEL_T2.Visible = True

            ' The summary panel repeats six of the values; the peak time, class and level appear
            ' only on the main labels.
            Label_Fmax_T2_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T2_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T2_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T2_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T2_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T2_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            Label_Fmax_T2_SUMMARY.Visible = True
            Label_Favg_T2_SUMMARY.Visible = True
            Label_Ito_T2_SUMMARY.Visible = True
            Label_Isp_T2_SUMMARY.Visible = True
            Label_Tburn_T2_SUMMARY.Visible = True
            Label_Mgr_T2_SUMMARY.Visible = True


            ' An empty Ymin gives an axis floor of 0, which suits baseline-subtracted values that
            ' start near zero.
            If (TextBox_Ymin_T2.Text <> "") Then
                T2_y_min_abs = CDbl(TextBox_Ymin_T2.Text)
            Else
                T2_y_min_abs = 0
            End If


            ' An empty Ymax gives (peak + 1) plus 5 %. A peak of 20 gives 21 × 1.05 = 22.05.
            If (TextBox_Ymax_T2.Text <> "") Then
                T2_y_max_abs = CDbl(TextBox_Ymax_T2.Text)
            Else
                T2_y_max_abs = fmax_value + 1
                T2_y_max_abs = T2_y_max_abs + (T2_y_max_abs * 0.05)
            End If


            ' If a typed Ymin is above the computed maximum, the two are swapped. For example,
            ' Ymin 50 with an automatic maximum of 22.05 gives an axis from 22.05 to 50.
            If (T2_y_min_abs > T2_y_max_abs) Then
                temp = T2_y_max_abs
                T2_y_max_abs = T2_y_min_abs
                T2_y_min_abs = temp
            End If


            Chart_T2.Series("T2_CHA").Points.Clear()

            ' The axis limits are rounded to two decimals. The x cursor and selection are enabled
            ' so a range can be picked on the chart.
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.Minimum = Math.Round(T2_y_min_abs, 2)
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.Maximum = Math.Round(T2_y_max_abs, 2)
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MajorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MinorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MajorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MinorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.LabelStyle.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").CursorX.IsUserEnabled = True
            Chart_T2.ChartAreas("ChartArea_T2").CursorX.IsUserSelectionEnabled = True

            Chart_T2.ChartAreas("ChartArea_T2").AxisY.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            ' The area becomes visible only now, after a window was found. The summary table is
            ' emptied, so it holds only the points of the last block that runs.
            Chart_T2.ChartAreas("ChartArea_T2").Visible = True
            dt_T2_SUMMARY.Clear()


            ' Up to 15 rows before the start are plotted, oldest first, so the x values increase.
            ' Real rows give negative elapsed times.
            For i = 15 To 1 Step -1
                If (f_start_position - i >= 0) Then
                    x = Double.Parse(dt_T2.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T2.Rows(f_start_position - i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHA").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHA").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                Else
                    ' Where the table runs out before the start, points are synthesized at y = 0,
                    ' spaced by the interval between the start row and the next one. With start 3
                    ' and a spacing of 0.01, i = 15 to 4 give x = -0.15 to -0.04, and i = 3 to 1
                    ' use real rows. Row start+1 exists because end > start.
                    x = -i * (Double.Parse(dt_T2.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHA").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHA").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                End If

            Next


            ' The start time minus itself gives x = 0. The two points from the axis floor to the
            ' axis ceiling draw a vertical START line.
            x = Double.Parse(dt_T2.Rows(f_start_position).Item(1)) - f_start_time
            y = T2_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T2.Rows(f_start_position).Item(1)) - f_start_time
            y = T2_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("START").Points.AddXY(x, y)

            ' Each row in the window is plotted with elapsed time and the baseline-subtracted
            ' value, both rounded to three decimals. The same pair goes into dt_T2_SUMMARY, so the
            ' table matches the chart.
            For cha_plot = f_start_position To f_end_position
                x = Double.Parse(dt_T2.Rows(cha_plot).Item(1)) - f_start_time
                y = Double.Parse(dt_T2.Rows(cha_plot).Item(2)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T2.Series("T2_CHA").Points.AddXY(x, y)
                Chart_T2.Series("T2_CHA").ToolTip = "#VALX : #VALY"

                dt_T2_SUMMARY.Rows.Add(x, y)
            Next

            ' The END line stands at the end row's elapsed time, from the axis floor to the axis
            ' ceiling.
            x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            y = T2_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            y = T2_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("END").Points.AddXY(x, y)

            ' Up to 15 rows after the end. Past the last row, points are synthesized at y = 0,
            ' spaced by the interval at the start rows rather than at the end: with an end at 2.0
            ' s and a spacing of 0.01, i = 3 gives x = 2.03.
            For i = 1 To 15

                If (f_end_position + i <= dt_T2.Rows.Count - 1) Then
                    x = Double.Parse(dt_T2.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T2.Rows(f_end_position + i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHA").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHA").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T2.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHA").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHA").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                End If

            Next

            ' Setting Checked to False and then True raises CheckedChanged even if the box was
            ' already ticked, so its handler runs again with the new summary data.
            CheckBox_T2_SUMMARY.Checked = False
            CheckBox_T2_SUMMARY.Checked = True
        End If


        ' CHB repeats the CHA analysis on column 3. If CHA ran in this call, the Xmin and Xmax
        ' boxes now hold CHA's window, and the override branches below take it instead of CHB's
        ' own detection.
        If (CheckBox_CHB_T2.Checked = True) Then
            x_min = 1 : x_max = dt_T2.Rows.Count - 1

            ' The same rising-run start search, applied to column 3. Only the values 2 to 10 in
            ' INCREMENTS run a search.
            If (CheckBox_INCREMENTAL_T2.Checked = True) Then
                If (TextBox_INCREMENTS_T2.Text = 2) Then
                    ' Pairs of rows from row 0 to the next-to-last row. The first strict rise
                    ' gives the start, and the row before it gives the baseline.
                    For chb_inc2 = x_min - 1 To x_max - 2
                        y1 = dt_T2.Rows(chb_inc2 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc2 + 1).Item(3)
                        If (y1 < y2) Then
                            f_start_position = chb_inc2
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc2).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc2 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc2).Item(3))
                            Exit For
                        End If
                    Next
                End If


                ' Three rows with two strict rises; a flat step between them resets the test to
                ' the next i.
                If (TextBox_INCREMENTS_T2.Text = 3) Then
                    For chb_inc3 = x_min - 1 To x_max - 3
                        y1 = dt_T2.Rows(chb_inc3 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc3 + 1).Item(3)
                        y3 = dt_T2.Rows(chb_inc3 + 2).Item(3)
                        If (y1 < y2 And y2 < y3) Then
                            f_start_position = chb_inc3
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc3).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc3 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc3).Item(3))


                            Exit For
                        End If
                    Next
                End If

                ' Four rows, three strict rises. The window must end by the next-to-last row.
                If (TextBox_INCREMENTS_T2.Text = 4) Then
                    For chb_inc4 = x_min - 1 To x_max - 4
                        y1 = dt_T2.Rows(chb_inc4 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc4 + 1).Item(3)
                        y3 = dt_T2.Rows(chb_inc4 + 2).Item(3)
                        y4 = dt_T2.Rows(chb_inc4 + 3).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4) Then
                            f_start_position = chb_inc4
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc4).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc4 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc4).Item(3))
                            Exit For
                        End If
                    Next
                End If


                If (TextBox_INCREMENTS_T2.Text = 5) Then
                    For chb_inc5 = x_min - 1 To x_max - 5
                        y1 = dt_T2.Rows(chb_inc5 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc5 + 1).Item(3)
                        y3 = dt_T2.Rows(chb_inc5 + 2).Item(3)
                        y4 = dt_T2.Rows(chb_inc5 + 3).Item(3)
                        y5 = dt_T2.Rows(chb_inc5 + 4).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5) Then
                            f_start_position = chb_inc5
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc5).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc5 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc5).Item(3))
                            Exit For
                        End If
                    Next
                End If


                If (TextBox_INCREMENTS_T2.Text = 6) Then
                    For chb_inc6 = x_min - 1 To x_max - 6
                        y1 = dt_T2.Rows(chb_inc6 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc6 + 1).Item(3)
                        y3 = dt_T2.Rows(chb_inc6 + 2).Item(3)
                        y4 = dt_T2.Rows(chb_inc6 + 3).Item(3)
                        y5 = dt_T2.Rows(chb_inc6 + 4).Item(3)
                        y6 = dt_T2.Rows(chb_inc6 + 5).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6) Then
                            f_start_position = chb_inc6
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc6).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc6 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc6).Item(3))
                            Exit For
                        End If
                    Next
                End If


                If (TextBox_INCREMENTS_T2.Text = 7) Then
                    For chb_inc7 = x_min - 1 To x_max - 7
                        y1 = dt_T2.Rows(chb_inc7 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc7 + 1).Item(3)
                        y3 = dt_T2.Rows(chb_inc7 + 2).Item(3)
                        y4 = dt_T2.Rows(chb_inc7 + 3).Item(3)
                        y5 = dt_T2.Rows(chb_inc7 + 4).Item(3)
                        y6 = dt_T2.Rows(chb_inc7 + 5).Item(3)
                        y7 = dt_T2.Rows(chb_inc7 + 6).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7) Then
                            f_start_position = chb_inc7
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc7).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc7 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc7).Item(3))
                            Exit For
                        End If
                    Next
                End If


                If (TextBox_INCREMENTS_T2.Text = 8) Then
                    For chb_inc8 = x_min - 1 To x_max - 8
                        y1 = dt_T2.Rows(chb_inc8 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc8 + 1).Item(3)
                        y3 = dt_T2.Rows(chb_inc8 + 2).Item(3)
                        y4 = dt_T2.Rows(chb_inc8 + 3).Item(3)
                        y5 = dt_T2.Rows(chb_inc8 + 4).Item(3)
                        y6 = dt_T2.Rows(chb_inc8 + 5).Item(3)
                        y7 = dt_T2.Rows(chb_inc8 + 6).Item(3)
                        y8 = dt_T2.Rows(chb_inc8 + 7).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8) Then
                            f_start_position = chb_inc8
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc8).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc8 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc8).Item(3))
                            Exit For
                        End If
                    Next
                End If


                If (TextBox_INCREMENTS_T2.Text = 9) Then
                    For chb_inc9 = x_min - 1 To x_max - 9
                        y1 = dt_T2.Rows(chb_inc9 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc9 + 1).Item(3)
                        y3 = dt_T2.Rows(chb_inc9 + 2).Item(3)
                        y4 = dt_T2.Rows(chb_inc9 + 3).Item(3)
                        y5 = dt_T2.Rows(chb_inc9 + 4).Item(3)
                        y6 = dt_T2.Rows(chb_inc9 + 5).Item(3)
                        y7 = dt_T2.Rows(chb_inc9 + 6).Item(3)
                        y8 = dt_T2.Rows(chb_inc9 + 7).Item(3)
                        y9 = dt_T2.Rows(chb_inc9 + 8).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9) Then
                            f_start_position = chb_inc9
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc9).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc9 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc9).Item(3))
                            Exit For
                        End If
                    Next
                End If


                ' Ten rows, nine strict rises. A table under 11 rows gives an empty loop and
                ' leaves the start unchanged.
                If (TextBox_INCREMENTS_T2.Text = 10) Then
                    For chb_inc10 = x_min - 1 To x_max - 10
                        y1 = dt_T2.Rows(chb_inc10 + 0).Item(3)
                        y2 = dt_T2.Rows(chb_inc10 + 1).Item(3)
                        y3 = dt_T2.Rows(chb_inc10 + 2).Item(3)
                        y4 = dt_T2.Rows(chb_inc10 + 3).Item(3)
                        y5 = dt_T2.Rows(chb_inc10 + 4).Item(3)
                        y6 = dt_T2.Rows(chb_inc10 + 5).Item(3)
                        y7 = dt_T2.Rows(chb_inc10 + 6).Item(3)
                        y8 = dt_T2.Rows(chb_inc10 + 7).Item(3)
                        y9 = dt_T2.Rows(chb_inc10 + 8).Item(3)
                        y10 = dt_T2.Rows(chb_inc10 + 9).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10) Then
                            f_start_position = chb_inc10
                            f_start_time = Double.Parse(dt_T2.Rows(chb_inc10).Item(1))
                            If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_inc10 - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_inc10).Item(3))
                            Exit For
                        End If
                    Next
                End If
            End If

            '// *********************WAIVER***********************

            If (CheckBox_WAIVER_T2.Checked = True) Then
                waiver = Double.Parse(TextBox_WAIVER_T2.Text)
                ' The threshold start for column 3, measured from row 0 and including the last
                ' row. It replaces the rising-run start when a row qualifies.
                For chb_waiver_start = x_min - 1 To x_max
                    y1 = dt_T2.Rows(chb_waiver_start + 0).Item(3)

                    If ((y1 - dt_T2.Rows(0).Item(3)) >= waiver) Then
                        f_start_position = chb_waiver_start
                        f_start_time = Double.Parse(dt_T2.Rows(chb_waiver_start).Item(1))
                        If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(chb_waiver_start - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(chb_waiver_start).Item(3))
                        Exit For
                    End If

                Next
            End If

            ' A typed or previously written start row overrides both searches for column 3. The
            ' baseline is taken from column 3 of the row before it.
            If (TextBox_Xmin_T2.Text <> "") Then
                f_start_position = System.Math.Round(Double.Parse(TextBox_Xmin_T2.Text))
                f_start_time = Double.Parse(dt_T2.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(f_start_position - 1).Item(3)) Else f_start_value = Double.Parse(dt_T2.Rows(f_start_position).Item(3))

            End If

            '// *********************STEADY STATE***********************

            f_end_position = f_start_position
            ' The end is reset to the start before searching, so a failed search leads to the
            ' error message below.
            If (CheckBox_INCREMENTAL_T2.Checked = True) Then
                steady_state = Double.Parse(TextBox_STEADY_STATE_T2.Text)

                For chb_steady_end = f_start_position To x_max - 1

                    y1 = Double.Parse(dt_T2.Rows(chb_steady_end).Item(3))
                    f_end_time = Double.Parse(dt_T2.Rows(chb_steady_end).Item(1)) - f_start_time

                    ' The end is the first row at or below the column 3 baseline after more than
                    ' steady_state of elapsed time.
                    If (y1 <= f_start_value And f_end_time > steady_state) Then
                        f_end_position = chb_steady_end
                        f_end_time = Double.Parse(dt_T2.Rows(chb_steady_end).Item(1)) - f_start_time

                        Exit For
                    End If
                Next
            End If

            '// *********************WAIVER***********************

            If (CheckBox_WAIVER_T2.Checked = True) Then
                waiver = Double.Parse(TextBox_WAIVER_T2.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T2.Text)
                ' The threshold end for column 3 also starts from the start row. When it finds a
                ' row, it replaces the steady-state end.
                For chb_waiver_end = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T2.Rows(chb_waiver_end).Item(3)) - f_start_value
                    f_end_time = Double.Parse(dt_T2.Rows(chb_waiver_end).Item(1)) - f_start_time

                    If (y1 <= waiver And f_end_time > steady_state) Then
                        f_end_position = chb_waiver_end
                        f_end_time = Double.Parse(dt_T2.Rows(chb_waiver_end).Item(1)) - f_start_time

                        Exit For
                    End If
                Next
            End If


            ' A typed or previously written end row overrides both end searches.
            If (TextBox_Xmax_T2.Text <> "") Then
                f_end_position = System.Math.Round(Double.Parse(TextBox_Xmax_T2.Text))
                f_end_time = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Start >= end shows the OK-only message and exits, which skips CHC and CHT.
            If ((f_start_position = f_end_position) Or (f_start_position >= f_end_position)) Then
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If

            End If

            ''// ********************** CALCULATIONS *************************
            fmax_value = -1000000000 '// Reset thrust max
            ' Peak of the baseline-subtracted column 3 values; ties keep the earliest row.
            For chb_max = f_start_position To f_end_position
                If ((Double.Parse(dt_T2.Rows(chb_max).Item(3)) - f_start_value) > fmax_value) Then
                    fmax_value = Double.Parse(dt_T2.Rows(chb_max).Item(3)) - f_start_value
                    fmax_time = Double.Parse(dt_T2.Rows(chb_max).Item(1)) - f_start_time

                End If
            Next

            '// Find thrust Average
            favg = 0 '/ Reset Ftot

            For chb_avg = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T2.Rows(chb_avg).Item(3)) - f_start_value
            Next

            ' end > start is already guaranteed, so this division is safe from zero.
            favg = favg / (f_end_position - f_start_position)


            '// Find impulse total (Trapezoidal)
            ito = 0 '// Reset Ito
            ' The same trapezoidal impulse on column 3, using the time steps from column 1.
            For chb_ito = f_start_position To f_end_position - 1
                ito = ito + ((Double.Parse(dt_T2.Rows(chb_ito).Item(3)) - f_start_value + Double.Parse(dt_T2.Rows(chb_ito + 1).Item(3)) - f_start_value) / 2) * (Double.Parse(dt_T2.Rows(chb_ito + 1).Item(1)) - Double.Parse(dt_T2.Rows(chb_ito).Item(1)))

            Next

            ' Mass from the MGR box, or from column 3 readings at the baseline row and at the
            ' farthest of end+0 to end+5 or end+10.
            If (TextBox_MGR_T2.Text <> "") Then
                mgr = CDbl(TextBox_MGR_T2.Text)
            Else
                If (f_start_position >= 1) Then
                    mgr_start = Double.Parse(dt_T2.Rows(f_start_position - 1).Item(3))
                Else
                    mgr_start = Double.Parse(dt_T2.Rows(f_start_position).Item(3))
                End If


                ' Each passing If overwrites mgr_end. With end 150 in a 200-row table, row 160 is
                ' used; with end 196, row 199 (end+3) is used.
                If ((f_end_position + 0) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 0).Item(3))
                End If

                If ((f_end_position + 1) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 1).Item(3))
                End If
                If ((f_end_position + 2) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 2).Item(3))
                End If
                If ((f_end_position + 3) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 3).Item(3))
                End If
                If ((f_end_position + 4) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 4).Item(3))
                End If
                If ((f_end_position + 5) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 5).Item(3))
                End If

                If ((f_end_position + 10) <= dt_T2.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T2.Rows(f_end_position + 10).Item(3))
                End If

                ' The same divisor as CHA. The impulse is then divided by this mass times the
                ' second constant.
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If

            '// Find specific impulse
            isp = ito / (mgr * 0.00980665002864)


            motor_class = ""
            motor_level = ""
            ' The same class table as CHA, applied to CHB's impulse before rounding. For example,
            ' ito = 15.3 gives D, Low Power.
            If (0 < ito And ito <= 0.3125) Then
                motor_class = "1/8A"
                motor_level = "Micro"
            End If


            If (0.3125 < ito And ito <= 0.625) Then
                motor_class = "1/4A"
                motor_level = "Low Power"
            End If


            If (0.625 < ito And ito <= 1.25) Then
                motor_class = "1/2A"
                motor_level = "Low Power"
            End If


            If (1.25 < ito And ito <= 2.5) Then
                motor_class = "A"
                motor_level = "Low Power"
            End If


            If (2.5 < ito And ito <= 5) Then
                motor_class = "B"
                motor_level = "Low Power"
            End If


            If (5 < ito And ito <= 10) Then
                motor_class = "C"
                motor_level = "Low Power"
            End If


            If (10 < ito And ito <= 20) Then
                motor_class = "D"
                motor_level = "Low Power"
            End If


            If (20 < ito And ito <= 40) Then
                motor_class = "E"
                motor_level = "Mid Power"
            End If


            If (40 < ito And ito <= 80) Then
                motor_class = "F"
                motor_level = "Mid Power"
            End If


            If (80 < ito And ito <= 160) Then
                motor_class = "G"
                motor_level = "Mid Power"
            End If


            If (160 < ito And ito <= 320) Then
                motor_class = "H"
                motor_level = "Level 1"
            End If


            If (320 < ito And ito <= 640) Then
                motor_class = "I"
                motor_level = "Level 1"
            End If

            If (640 < ito And ito <= 1280) Then
                motor_class = "J"
                motor_level = "Level 2"
            End If


            If (1280 < ito And ito <= 2560) Then
                motor_class = "K"
                motor_level = "Level 2"
            End If


            If (2560 < ito And ito <= 5120) Then
                motor_class = "L"
                motor_level = "Level 2"
            End If


            If (5120 < ito And ito <= 10240) Then
                motor_class = "M"
                motor_level = "Level 3"
            End If


            If (10240 < ito And ito <= 20480) Then
                motor_class = "N"
                motor_level = "Level 3"
            End If


            If (20480 < ito And ito <= 40960) Then
                motor_class = "O"
                motor_level = "Level 3"
            End If

            ' CHB's window overwrites the boxes, so CHC and CHT in this call, and the next call,
            ' use CHB's rows.
            TextBox_Xmin_T2.Text = f_start_position.ToString
            TextBox_Xmax_T2.Text = f_end_position.ToString


            ' Rounding is for display only; two decimals, with the mass rounded to whole units.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' CHB writes to the same labels as CHA, so when both are ticked, CHB's values replace
            ' CHA's.
            Label_Fmax_T2.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T2.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T2.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T2.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T2.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T2.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T2.Text = "Mgr=" + mgr.ToString + " gr"
            Label_CLASS_T2.Text = "CLASS " + motor_class
            Label_M_LEVEL_T2.Text = motor_level


            Label_Fmax_T2.Visible = True
            Label_TFmax_T2.Visible = True
            Label_Favg_T2.Visible = True
            Label_Tburn_T2.Visible = True
            Label_Isp_T2.Visible = True
            Label_Ito_T2.Visible = True
            Label_Mgr_T2.Visible = True
            Label_CLASS_T2.Visible = True
            Label_M_LEVEL_T2.Visible = True

            Label_Fmax_T2_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T2_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T2_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T2_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T2_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T2_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            Label_Fmax_T2_SUMMARY.Visible = True
            Label_Favg_T2_SUMMARY.Visible = True
            Label_Ito_T2_SUMMARY.Visible = True
            Label_Isp_T2_SUMMARY.Visible = True
            Label_Tburn_T2_SUMMARY.Visible = True
            Label_Mgr_T2_SUMMARY.Visible = True


            ' The same axis rules as CHA: floor 0 unless typed, ceiling (peak + 1) × 1.05 unless
            ' typed, then swapped if they are reversed.
            If (TextBox_Ymin_T2.Text <> "") Then
                T2_y_min_abs = CDbl(TextBox_Ymin_T2.Text)
            Else
                T2_y_min_abs = 0
            End If


            If (TextBox_Ymax_T2.Text <> "") Then
                T2_y_max_abs = CDbl(TextBox_Ymax_T2.Text)
            Else
                T2_y_max_abs = fmax_value + 1
                T2_y_max_abs = T2_y_max_abs + (T2_y_max_abs * 0.05)
            End If


            If (T2_y_min_abs > T2_y_max_abs) Then
                temp = T2_y_max_abs
                T2_y_max_abs = T2_y_min_abs
                T2_y_min_abs = temp
            End If


            ' Only the CHB series is cleared. Points CHA added to T2_CHA in this call stay on the
            ' chart alongside CHB's.
            Chart_T2.Series("T2_CHB").Points.Clear()

            ' These limits replace the ones CHA set, so with both ticked the axis fits CHB's peak.
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.Minimum = Math.Round(T2_y_min_abs, 2)
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.Maximum = Math.Round(T2_y_max_abs, 2)
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MajorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MinorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MajorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MinorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.LabelStyle.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").CursorX.IsUserEnabled = True
            Chart_T2.ChartAreas("ChartArea_T2").CursorX.IsUserSelectionEnabled = True

            Chart_T2.ChartAreas("ChartArea_T2").AxisY.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T2.ChartAreas("ChartArea_T2").Visible = True
            ' The summary table is emptied again, so it ends up holding CHB's points instead of
            ' CHA's.
            dt_T2_SUMMARY.Clear()


            ' 15 rows of context before the start, with synthetic y = 0 points where the table has
            ' fewer rows.
            For i = 15 To 1 Step -1
                If (f_start_position - i >= 0) Then
                    x = Double.Parse(dt_T2.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T2.Rows(f_start_position - i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHB").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHB").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                Else
                    ' The synthetic spacing comes from the start row and the row after it. That
                    ' row exists because end > start.
                    x = -i * (Double.Parse(dt_T2.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHB").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHB").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                End If

            Next


            ' START line at x = 0, from the axis floor to the ceiling. These points are added to
            ' the ones CHA placed.
            x = Double.Parse(dt_T2.Rows(f_start_position).Item(1)) - f_start_time
            y = T2_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T2.Rows(f_start_position).Item(1)) - f_start_time
            y = T2_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("START").Points.AddXY(x, y)

            ' Window rows from column 3, baseline-subtracted and rounded to three decimals, sent
            ' to both the chart and the summary table.
            For chb_plot = f_start_position To f_end_position
                x = Double.Parse(dt_T2.Rows(chb_plot).Item(1)) - f_start_time
                y = Double.Parse(dt_T2.Rows(chb_plot).Item(3)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T2.Series("T2_CHB").Points.AddXY(x, y)
                Chart_T2.Series("T2_CHB").ToolTip = "#VALX : #VALY"

                dt_T2_SUMMARY.Rows.Add(x, y)
            Next

            x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            y = T2_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            y = T2_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("END").Points.AddXY(x, y)

            ' 15 rows of context after the end; beyond the table, y = 0 points spaced by the
            ' start-row interval.
            For i = 1 To 15

                If (f_end_position + i <= dt_T2.Rows.Count - 1) Then
                    x = Double.Parse(dt_T2.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T2.Rows(f_end_position + i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHB").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHB").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T2.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHB").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHB").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' The toggle raises CheckedChanged again for the summary checkbox.
            CheckBox_T2_SUMMARY.Checked = False
            CheckBox_T2_SUMMARY.Checked = True
        End If

        ' CHC does no detection. Its window comes from the Xmin and Xmax boxes, or, if they are
        ' empty, from the start and end fields left by an earlier block or call. Column 4 values
        ' are used raw, not baseline-subtracted.
        If (CheckBox_CHC_T2.Checked = True) Then

            x_min = 1 : x_max = dt_T2.Rows.Count - 1

            ' f_start_time is set only in this branch. With an empty Xmin, the elapsed times below
            ' are measured from the start time left by an earlier block or call.
            If (TextBox_Xmin_T2.Text <> "") Then
                f_start_position = System.Math.Round(Double.Parse(TextBox_Xmin_T2.Text))
                f_start_time = Double.Parse(dt_T2.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(f_start_position - 1).Item(4)) Else f_start_value = Double.Parse(dt_T2.Rows(f_start_position).Item(4))

            End If

            ' With an empty Xmax, f_end_position keeps its earlier value and f_end_time is not
            ' recomputed.
            If (TextBox_Xmax_T2.Text <> "") Then
                f_end_position = System.Math.Round(Double.Parse(TextBox_Xmax_T2.Text))
                f_end_time = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Without detection, this fires when both boxes are empty and the earlier fields do
            ' not form a window with start < end.
            If ((f_start_position = f_end_position) Or (f_start_position >= f_end_position)) Then
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If

            End If

            ''// ********************** CALCULATIONS *************************
            fmax_value = -1000000000 '// Reset thrust max
            ' Peak of the raw column 4 values over the window, with the earliest row kept on ties
            ' and its time measured from the start.
            For chc_max = f_start_position To f_end_position
                If (Double.Parse(dt_T2.Rows(chc_max).Item(4)) > fmax_value) Then
                    fmax_value = Double.Parse(dt_T2.Rows(chc_max).Item(4))
                    fmax_time = Double.Parse(dt_T2.Rows(chc_max).Item(1)) - f_start_time

                End If
            Next

            '// Find thrust Average
            favg = 0 '/ Reset Ftot

            For chc_avg = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T2.Rows(chc_avg).Item(4))
            Next

            ' The divisor is the number of rows in the window.
            favg = favg / (f_end_position - f_start_position + 1)

            ' Only the peak, its time and the average are computed for CHC; there is no impulse,
            ' mass or class.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)


            ' The force labels are reused with CHC prefixes. The summary Ito and Tburn labels are
            ' reused to show the time of the peak and the average.
            Label_Fmax_T2.Text = "CHCmax=" + fmax_value.ToString
            Label_TFmax_T2.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Favg_T2.Text = "CHCavg=" + favg.ToString
            Label_Fmax_T2.Visible = True
            Label_TFmax_T2.Visible = True
            Label_Favg_T2.Visible = True


            Label_Fmax_T2_SUMMARY.Text = "CHCmax=" + fmax_value.ToString
            Label_Ito_T2_SUMMARY.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T2_SUMMARY.Text = "CHCavg=" + favg.ToString

            Label_Fmax_T2_SUMMARY.Visible = True
            Label_Ito_T2_SUMMARY.Visible = True
            Label_Tburn_T2_SUMMARY.Visible = True

            ' CHC and CHT read the _T2 Ymin and Ymax boxes. With Ymin empty,
            ' T2_y_min_abs keeps the value from an earlier block or run.
            If (TextBox_Ymin_T2.Text <> "") Then
                T2_y_min_abs = CDbl(TextBox_Ymin_T2.Text)
            Else

            End If

            ' The automatic ceiling uses the column 4 peak; a peak of 80 gives 81 × 1.05 = 85.05.
            If (TextBox_Ymax_T2.Text <> "") Then
                T2_y_max_abs = CDbl(TextBox_Ymax_T2.Text)
            Else
                T2_y_max_abs = fmax_value + 1
                T2_y_max_abs = T2_y_max_abs + (T2_y_max_abs * 0.05)
            End If


            If (T2_y_min_abs > T2_y_max_abs) Then
                temp = T2_y_max_abs
                T2_y_max_abs = T2_y_min_abs
                T2_y_min_abs = temp
            End If


            Chart_T2.Series("T2_CHC").Points.Clear()

            ' Only the axis maximum is set here. The minimum stays at what the axis already had,
            ' for example from CHA or CHB earlier in this call.
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.Maximum = Math.Round(T2_y_max_abs, 2)
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MajorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MinorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MajorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MinorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.LabelStyle.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").CursorX.IsUserEnabled = True
            Chart_T2.ChartAreas("ChartArea_T2").CursorX.IsUserSelectionEnabled = True

            Chart_T2.ChartAreas("ChartArea_T2").AxisY.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T2.ChartAreas("ChartArea_T2").Visible = True

            ' The summary table is emptied, so it holds only CHC's points unless CHT runs after
            ' it.
            dt_T2_SUMMARY.Clear()


            ' Context before the start. Where the table runs out, synthetic points repeat the
            ' start row's raw value instead of 0, which draws a flat line at that level.
            For i = 15 To 1 Step -1
                If (f_start_position - i >= 0) Then
                    x = Double.Parse(dt_T2.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T2.Rows(f_start_position - i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHC").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHC").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                Else
                    x = -i * (Double.Parse(dt_T2.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T2.Rows(f_start_position - 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHC").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHC").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                End If

            Next


            ' START line at x = 0. Its lower end uses T2_y_min_abs, which can come from a typed
            ' Ymin, an earlier block or the axis read-back of a previous call.
            x = Double.Parse(dt_T2.Rows(f_start_position).Item(1)) - f_start_time
            y = T2_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T2.Rows(f_start_position).Item(1)) - f_start_time
            y = T2_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("START").Points.AddXY(x, y)

            ' Window rows with raw column 4 values and elapsed times, each rounded to three
            ' decimals.
            For chc_plot = f_start_position To f_end_position
                x = Double.Parse(dt_T2.Rows(chc_plot).Item(1)) - f_start_time
                y = Double.Parse(dt_T2.Rows(chc_plot).Item(4))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T2.Series("T2_CHC").Points.AddXY(x, y)
                Chart_T2.Series("T2_CHC").ToolTip = "#VALX : #VALY"

                dt_T2_SUMMARY.Rows.Add(x, y)
            Next

            x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            y = T2_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            y = T2_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("END").Points.AddXY(x, y)

            For i = 1 To 15

                If (f_end_position + i <= dt_T2.Rows.Count - 1) Then
                    x = Double.Parse(dt_T2.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T2.Rows(f_end_position + i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHC").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHC").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                Else
                    ' Past the last row, synthetic points repeat the end row's raw value and are
                    ' spaced by the start-row interval.
                    x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T2.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T2.Rows(f_end_position + 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHC").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHC").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                End If

            Next


            ' The toggle raises CheckedChanged so the summary handler runs with CHC's points.
            CheckBox_T2_SUMMARY.Checked = False
            CheckBox_T2_SUMMARY.Checked = True


            ' T2_y_min_abs is read back from the chart axis, so CHT, and a later call with an
            ' empty Ymin, start from the floor the axis is showing.
            T2_y_min_abs = Chart_T2.ChartAreas("ChartArea_T2").AxisY.Minimum
        End If


        ' CHT works like CHC, but on column 5, with labels suffixed " C" and no detection, impulse
        ' or class.
        If (CheckBox_CHT_T2.Checked = True) Then

            x_min = 1 : x_max = dt_T2.Rows.Count - 1

            ' A typed or previously written start row sets the start position and time. With an
            ' empty box, the earlier fields are used.
            If (TextBox_Xmin_T2.Text <> "") Then
                f_start_position = System.Math.Round(Double.Parse(TextBox_Xmin_T2.Text))
                f_start_time = Double.Parse(dt_T2.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then f_start_value = Double.Parse(dt_T2.Rows(f_start_position - 1).Item(5)) Else f_start_value = Double.Parse(dt_T2.Rows(f_start_position).Item(5))

            End If

            ' A typed or previously written end row; with an empty box, the earlier end position
            ' and burn time stay.
            If (TextBox_Xmax_T2.Text <> "") Then
                f_end_position = System.Math.Round(Double.Parse(TextBox_Xmax_T2.Text))
                f_end_time = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Start >= end shows the OK-only message and exits the method.
            If ((f_start_position = f_end_position) Or (f_start_position >= f_end_position)) Then
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If

            End If

            ''// ********************** CALCULATIONS *************************
            fmax_value = -1000000000 '// Reset thrust max
            ' Peak of the raw column 5 values, with the earliest row kept on ties.
            For cht_max = f_start_position To f_end_position
                If (Double.Parse(dt_T2.Rows(cht_max).Item(5)) > fmax_value) Then
                    fmax_value = Double.Parse(dt_T2.Rows(cht_max).Item(5))
                    fmax_time = Double.Parse(dt_T2.Rows(cht_max).Item(1)) - f_start_time

                End If
            Next

            '// Find thrust Average
            favg = 0 '/ Reset Ftot

            For cht_avg = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T2.Rows(cht_avg).Item(5))
            Next

            ' The divisor is the number of rows in the window.
            favg = favg / (f_end_position - f_start_position + 1)

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)


            ' The same labels as the force channels, now prefixed for column 5 and suffixed " C".
            Label_Fmax_T2.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_TFmax_T2.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Favg_T2.Text = "Tavg=" + favg.ToString + " C"
            Label_Fmax_T2.Visible = True
            Label_TFmax_T2.Visible = True
            Label_Favg_T2.Visible = True


            ' The summary Ito and Tburn slots again show the time of the peak and the average, as
            ' in CHC.
            Label_Fmax_T2_SUMMARY.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_Ito_T2_SUMMARY.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T2_SUMMARY.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T2_SUMMARY.Visible = True
            Label_Ito_T2_SUMMARY.Visible = True
            Label_Tburn_T2_SUMMARY.Visible = True

            ' With an empty Ymin, T2_y_min_abs keeps its earlier value, possibly the axis floor
            ' CHC read back just before.
            If (TextBox_Ymin_T2.Text <> "") Then
                T2_y_min_abs = CDbl(TextBox_Ymin_T2.Text)
            Else

            End If

            ' Automatic ceiling from the column 5 peak: (peak + 1) × 1.05, so a peak of 40 gives
            ' 43.05.
            If (TextBox_Ymax_T2.Text <> "") Then
                T2_y_max_abs = CDbl(TextBox_Ymax_T2.Text)
            Else
                T2_y_max_abs = fmax_value + 1
                T2_y_max_abs = T2_y_max_abs + (T2_y_max_abs * 0.05)
            End If


            If (T2_y_min_abs > T2_y_max_abs) Then
                temp = T2_y_max_abs
                T2_y_max_abs = T2_y_min_abs
                T2_y_min_abs = temp
            End If


            Chart_T2.Series("T2_CHT").Points.Clear()

            ' Only the maximum is applied to the axis; the minimum is left as it was.
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.Maximum = Math.Round(T2_y_max_abs, 2)
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MajorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.MinorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MajorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.MinorGrid.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisY.LabelStyle.Enabled = True
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T2.ChartAreas("ChartArea_T2").CursorX.IsUserEnabled = True
            Chart_T2.ChartAreas("ChartArea_T2").CursorX.IsUserSelectionEnabled = True

            Chart_T2.ChartAreas("ChartArea_T2").AxisY.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T2.ChartAreas("ChartArea_T2").AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T2.ChartAreas("ChartArea_T2").Visible = True

            ' The summary table is emptied, so after CHT it holds only column 5 points.
            dt_T2_SUMMARY.Clear()


            ' Context before the start. Where the table runs out, synthetic points repeat the
            ' start row's raw value.
            For i = 15 To 1 Step -1
                If (f_start_position - i >= 0) Then
                    x = Double.Parse(dt_T2.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T2.Rows(f_start_position - i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHT").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHT").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                Else
                    x = -i * (Double.Parse(dt_T2.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T2.Rows(f_start_position - 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHT").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHT").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                End If

            Next


            ' START line at x = 0, from T2_y_min_abs to T2_y_max_abs.
            x = Double.Parse(dt_T2.Rows(f_start_position).Item(1)) - f_start_time
            y = T2_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T2.Rows(f_start_position).Item(1)) - f_start_time
            y = T2_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("START").Points.AddXY(x, y)

            ' Window rows with raw column 5 values, sent to both the chart and the summary table.
            For cht_plot = f_start_position To f_end_position
                x = Double.Parse(dt_T2.Rows(cht_plot).Item(1)) - f_start_time
                y = Double.Parse(dt_T2.Rows(cht_plot).Item(5))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T2.Series("T2_CHT").Points.AddXY(x, y)
                Chart_T2.Series("T2_CHT").ToolTip = "#VALX : #VALY"

                dt_T2_SUMMARY.Rows.Add(x, y)
            Next

            x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            y = T2_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time
            y = T2_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T2.Series("END").Points.AddXY(x, y)

            ' Context after the end. Past the last row, synthetic points repeat the end row's raw
            ' value and are spaced by the start-row interval.
            For i = 1 To 15

                If (f_end_position + i <= dt_T2.Rows.Count - 1) Then
                    x = Double.Parse(dt_T2.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T2.Rows(f_end_position + i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHT").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHT").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T2.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T2.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T2.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T2.Rows(f_end_position + 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T2.Series("T2_CHT").Points.AddXY(x, y)
                    Chart_T2.Series("T2_CHT").ToolTip = "#VALX : #VALY"

                    dt_T2_SUMMARY.Rows.Add(x, y)
                End If

            Next

            ' The toggle raises CheckedChanged so the summary handler runs with CHT's points.
            CheckBox_T2_SUMMARY.Checked = False
            CheckBox_T2_SUMMARY.Checked = True

            ' The axis floor is saved into T2_y_min_abs for the next call when Ymin is empty.
            T2_y_min_abs = Chart_T2.ChartAreas("ChartArea_T2").AxisY.Minimum
        End If


    End Sub


End Class
