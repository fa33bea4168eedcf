' Turns a logged run held in dt_T5, with time in column 1 and readings in columns 2 to 5, into
' statistics, labels and chart series, once for each checked channel box, in the order CHA, CHB,
' CHC, CHT. For CHA and CHB it finds a start row and an end row, subtracts a baseline, integrates
' the readings and picks a class band; CHC and CHT take their row range only from the Xmin and
' Xmax boxes and report the raw peak and average. State passes between branches and between calls
' through class fields such as f_start_position, f_start_value and T5_y_min_abs, and through the
' Xmin and Xmax boxes, which every CHA or CHB pass overwrites. Each branch rebuilds dt_T5_SUMMARY
' and then toggles CheckBox_T5_SUMMARY.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the display first, then runs each checked branch in turn. A branch that cannot find a
    ''' valid range shows a message and leaves the whole method, so the branches after it do not
    ''' run.
    ''' </summary>
    Public Sub PlotOffLine_T5()
        ' Visible takes the Integer 0, which converts implicitly to False. Within this method the
        ' area is shown again only at the end of a branch's axis setup, so if no channel box is
        ' checked it stays hidden.
        Chart_T5.ChartAreas("ChartArea_T5").Visible = 0
        HideLabels_T5()
        ' All four channel series, the T5_SUMMARY series and the START and END marker series are
        ' emptied before any branch runs, so a channel whose box is now unchecked no longer shows
        ' its old points.
        Chart_T5.Series("T5_CHA").Points.Clear()
        Chart_T5.Series("T5_CHB").Points.Clear()
        Chart_T5.Series("T5_CHC").Points.Clear()
        Chart_T5.Series("T5_CHT").Points.Clear()
        Chart_SUMMARY.Series("T5_SUMMARY").Points.Clear()
        ' Only the summary labels are hidden here; each branch that completes shows again the ones
        ' it fills in.
        Label_Fmax_T5_SUMMARY.Visible = 0
        Label_Favg_T5_SUMMARY.Visible = 0
        Label_Ito_T5_SUMMARY.Visible = 0
        Label_Isp_T5_SUMMARY.Visible = 0
        Label_Tburn_T5_SUMMARY.Visible = 0
        Label_Mgr_T5_SUMMARY.Visible = 0
        Chart_T5.Series("START").Points.Clear()
        Chart_T5.Series("END").Points.Clear()

        ' CHA branch, working on column 2 against the time in column 1. x_max is the last row
        ' index, so with 100 rows x_max is 99 and every search below stays within rows 0 to 99.
        If CheckBox_CHA_T5.Checked = True Then
            'AQUISITION CHECKBOX
            x_min = 1
            x_max = dt_T5.Rows.Count - 1

            ' Incremental start search. TextBox_INCREMENTS_T5 holds a count N from 2 to 10, and
            ' only the block whose number equals the text runs. Each block looks for the first row
            ' i where N samples in a row strictly rise, that is N minus 1 increases. Comparing the
            ' text with a number converts the text, so text that is not numeric throws, and a
            ' number outside 2 to 10 runs no block, leaving the start fields as they were.
            If CheckBox_INCREMENTAL_T5.Checked = True Then
                'FIND   Xmin  FOR INCREMENTAL THRUST METHOD
                If TextBox_INCREMENTS_T5.Text = 2 Then
                    ' The loop ends at x_max minus 2, so with 100 rows i runs from 0 to 97 and the
                    ' pair read is at most rows 97 and 98. Each larger N ends the loop one row
                    ' sooner, which keeps row i+N−1 at most x_max−1 in every block, so the last
                    ' row never takes part in the test.
                    For i As Integer = x_min - 1 To x_max - 2
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        If y1 < y2 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            ' The start time is the time of the first rising sample, but the
                            ' baseline value comes from one row earlier, the last sample before
                            ' the rise. At row 0 there is no earlier row, so row 0 itself is the
                            ' baseline. Example: with N=3 and rows 3 to 6 holding 1.0, 1.0, 1.3,
                            ' 1.8, i=3 fails on 1.0 < 1.0, i=4 passes, so the start is row 4 and
                            ' the baseline is row 3's 1.0.
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            ' Exit For keeps the first match; later rising runs are ignored.
                            Exit For
                        End If
                    Next
                End If
                ' Example for N=3: values 5, 5, 6, 7 at rows 0 to 3 fail at i=0 because 5 < 5 is
                ' false and pass at i=1 because 5 < 6 < 7, so the start is row 1 and the baseline
                ' is row 0's 5.
                If TextBox_INCREMENTS_T5.Text = 3 Then
                    For i As Integer = x_min - 1 To x_max - 3
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        y3 = dt_T5.Rows(i + 2).Item(2)
                        If y1 < y2 And y2 < y3 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If
                If TextBox_INCREMENTS_T5.Text = 4 Then
                    For i As Integer = x_min - 1 To x_max - 4
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        y3 = dt_T5.Rows(i + 2).Item(2)
                        y4 = dt_T5.Rows(i + 3).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T5.Text = 5 Then
                    For i As Integer = x_min - 1 To x_max - 5
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        y3 = dt_T5.Rows(i + 2).Item(2)
                        y4 = dt_T5.Rows(i + 3).Item(2)
                        y5 = dt_T5.Rows(i + 4).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next

                End If

                If TextBox_INCREMENTS_T5.Text = 6 Then
                    For i As Integer = x_min - 1 To x_max - 6
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        y3 = dt_T5.Rows(i + 2).Item(2)
                        y4 = dt_T5.Rows(i + 3).Item(2)
                        y5 = dt_T5.Rows(i + 4).Item(2)
                        y6 = dt_T5.Rows(i + 5).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T5.Text = 7 Then
                    For i As Integer = x_min - 1 To x_max - 7
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        y3 = dt_T5.Rows(i + 2).Item(2)
                        y4 = dt_T5.Rows(i + 3).Item(2)
                        y5 = dt_T5.Rows(i + 4).Item(2)
                        y6 = dt_T5.Rows(i + 5).Item(2)
                        y7 = dt_T5.Rows(i + 6).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T5.Text = 8 Then
                    For i As Integer = x_min - 1 To x_max - 8
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        y3 = dt_T5.Rows(i + 2).Item(2)
                        y4 = dt_T5.Rows(i + 3).Item(2)
                        y5 = dt_T5.Rows(i + 4).Item(2)
                        y6 = dt_T5.Rows(i + 5).Item(2)
                        y7 = dt_T5.Rows(i + 6).Item(2)
                        y8 = dt_T5.Rows(i + 7).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T5.Text = 9 Then
                    For i As Integer = x_min - 1 To x_max - 9
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        y3 = dt_T5.Rows(i + 2).Item(2)
                        y4 = dt_T5.Rows(i + 3).Item(2)
                        y5 = dt_T5.Rows(i + 4).Item(2)
                        y6 = dt_T5.Rows(i + 5).Item(2)
                        y7 = dt_T5.Rows(i + 6).Item(2)
                        y8 = dt_T5.Rows(i + 7).Item(2)
                        y9 = dt_T5.Rows(i + 8).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If
                ' N=10 needs nine increases in a row. A noisy signal may never meet that, and then
                ' the start fields keep the values they held before this block.
                If TextBox_INCREMENTS_T5.Text = 10 Then
                    For i As Integer = x_min - 1 To x_max - 10
                        y1 = dt_T5.Rows(i + 0).Item(2)
                        y2 = dt_T5.Rows(i + 1).Item(2)
                        y3 = dt_T5.Rows(i + 2).Item(2)
                        y4 = dt_T5.Rows(i + 3).Item(2)
                        y5 = dt_T5.Rows(i + 4).Item(2)
                        y6 = dt_T5.Rows(i + 5).Item(2)
                        y7 = dt_T5.Rows(i + 6).Item(2)
                        y8 = dt_T5.Rows(i + 7).Item(2)
                        y9 = dt_T5.Rows(i + 8).Item(2)
                        y10 = dt_T5.Rows(i + 9).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Waiver start search. It runs after the incremental search, so if both boxes are
            ' checked its result replaces the incremental start. It takes the first row whose
            ' value exceeds row 0's value by at least the waiver. Example: row 0 holds 2.0 and the
            ' waiver is 0.5, so the first row at 2.5 or more becomes the start. Double.Parse
            ' throws on waiver text that is not a number.
            If CheckBox_WAIVER_T5.Checked = True Then
                waiver = Double.Parse(TextBox_WAIVER_T5.Text)
                ' Unlike the incremental loops, this loop reaches x_max, the last row. Because the
                ' reference is always row 0 rather than the row before i, a slow drift away from
                ' the first sample also counts toward the waiver. If no row reaches the threshold,
                ' the start fields keep their earlier values.
                For i As Integer = x_min - 1 To x_max
                    y1 = dt_T5.Rows(i + 0).Item(2)
                    If y1 - dt_T5.Rows(0).Item(2) >= waiver Then
                        f_start_position = i
                        f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                        If f_start_position >= 1 Then
                            f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(2))
                        Else
                            f_start_value = Double.Parse(dt_T5.Rows(i).Item(2))
                        End If
                        Exit For
                    End If
                Next
            End If

            ' A typed Xmin wins over both searches because it is applied last. The end of this
            ' branch writes the start it used back into this box. On a later call, and in the CHB
            ' branch of the same call, the box is therefore no longer empty, and that stored row
            ' replaces whatever the searches find unless the box has been emptied.
            If TextBox_Xmin_T5.Text <> "" Then
                f_start_position = Double.Parse(TextBox_Xmin_T5.Text)
                ' The number indexes dt_T5 directly, so a row past the last one makes Rows throw
                ' before any result is shown.
                f_start_time = Double.Parse(dt_T5.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T5.Rows(f_start_position - 1).Item(2))
                Else
                    f_start_value = Double.Parse(dt_T5.Rows(f_start_position).Item(2))
                End If
            End If

            ' Resetting the end to the start makes the range empty by default. If neither search
            ' box is checked and Xmax is blank, the check below sees start equal to end and stops
            ' the method.
            f_end_position = f_start_position
            ' Incremental end search. Starting at the start row itself, it takes the first row
            ' whose value has fallen to the baseline or below and whose elapsed time exceeds the
            ' steady-state box. Example: baseline 1.0, steady state 0.5, start time 10.0: a row at
            ' 10.4 holding 0.9 is skipped because 0.4 is not over 0.5, and a row at 10.7 holding
            ' 0.95 ends the range.
            If CheckBox_INCREMENTAL_T5.Checked = True Then
                'FIND Xmax FOR INCREMENTAL STEADY STATE METHOD
                steady_state = Double.Parse(TextBox_STEADY_STATE_T5.Text)
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T5.Rows(i).Item(2))
                    f_end_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                    ' If no row matches, f_end_position stays at the start, while f_end_time
                    ' holds the elapsed time at the last row checked.
                    If y1 <= f_start_value And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' Waiver end search, which replaces the incremental end when both boxes are checked.
            ' It takes the first row, from the start onward, whose value above the baseline is at
            ' most the waiver once the elapsed time exceeds steady state. Example: with baseline
            ' 1.0 and waiver 0.2, a row at 1.15 qualifies and a row at 1.25 does not. It also
            ' needs a number in the steady-state box.
            If CheckBox_WAIVER_T5.Checked = True Then
                waiver = Double.Parse(TextBox_WAIVER_T5.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T5.Text)
                ' The loop stops at x_max minus 1, so the last row is never chosen here. With no
                ' match, f_end_position keeps the value it had before this loop, which is either
                ' the incremental end or the start.
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T5.Rows(i).Item(2)) - f_start_value
                    f_end_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' A typed Xmax overrides both end searches. f_end_time then becomes the time from the
            ' start row to that row, and it is later shown as Tburn.
            If TextBox_Xmax_T5.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T5.Text)
                f_end_time = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' This fires whenever the start is not strictly before the end. The message box shows
            ' only an OK button, so the method leaves once the box is closed. That skips the CHB,
            ' CHC and CHT branches and leaves the chart area hidden and the series empty, as the
            ' reset at the top left them.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' Maximum of the baseline-subtracted values over the inclusive range. The large
            ' negative seed lets the first row win, and strict > keeps the earliest row on ties,
            ' so fmax_time is the first time the peak is reached, measured from the start row.
            fmax_value = -1000000000
            For i As Integer = f_start_position To f_end_position
                If Double.Parse(dt_T5.Rows(i).Item(2)) - f_start_value > fmax_value Then
                    fmax_value = Double.Parse(dt_T5.Rows(i).Item(2)) - f_start_value
                    fmax_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                End If
            Next
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T5.Rows(i).Item(2)) - f_start_value)
            Next
            ' The sum covers end − start + 1 rows and is divided by end − start. Example: start
            ' 10, end 14 and values 1, 2, 3, 4, 5 give a sum of 15 divided by 4, which is 3.75.
            ' The check above keeps the divisor at 1 or more.
            favg = favg / (f_end_position - f_start_position)

            'CALCULATIONS OF IMPULSE, ISP AND MASS
            ito = 0
            ' Impulse by the trapezoid rule over each adjacent pair of rows in the range, using
            ' the real time gaps, so uneven sampling is handled. Example: baseline-subtracted
            ' values 0, 2, 4 at times 0.0, 0.1, 0.2 give (0+2)/2×0.1 + (2+4)/2×0.1 = 0.1 + 0.3 =
            ' 0.4.
            For i As Integer = f_start_position To f_end_position - 1
                ito = ito + ((Double.Parse(dt_T5.Rows(i).Item(2)) - f_start_value + Double.Parse(dt_T5.Rows(i + 1).Item(2)) - f_start_value) / 2) * (Double.Parse(dt_T5.Rows(i + 1).Item(1)) - Double.Parse(dt_T5.Rows(i).Item(1)))
            Next

            ' A value in the MGR box is used as it is, converted by CDbl. Otherwise mgr is derived
            ' from how far the channel's reading drops between just before the start and some rows
            ' after the end.
            If TextBox_MGR_T5.Text <> "" Then
                mgr = CDbl(TextBox_MGR_T5.Text)
            Else
                ' mgr_start uses the same row as the baseline: the row before the start, or row 0.
                If f_start_position >= 1 Then
                    mgr_start = Double.Parse(dt_T5.Rows(f_start_position - 1).Item(2))
                Else
                    mgr_start = Double.Parse(dt_T5.Rows(f_start_position).Item(2))
                End If

                ' Each later test overwrites mgr_end, so the farthest existing row among offsets
                ' 0, 1, 2, 3, 4, 5 and 10 past the end wins. Example: with 100 rows and the end at
                ' 92, row 102 does not exist but row 97 does, so mgr_end comes from row 97.
                If (f_end_position + 0) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 0).Item(2))
                End If

                If (f_end_position + 1) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 1).Item(2))
                End If

                If (f_end_position + 2) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 2).Item(2))
                End If

                If (f_end_position + 3) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 3).Item(2))
                End If

                If (f_end_position + 4) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 4).Item(2))
                End If

                If (f_end_position + 5) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 5).Item(2))
                End If
                If (f_end_position + 10) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 10).Item(2))
                End If
                ' mgr is the drop between the two readings divided by 0.00980665. Example:
                ' mgr_start 1.20 and mgr_end 0.71 give 0.49 / 0.00980665 ≈ 49.97. A reading that
                ' rises instead gives a negative mgr.
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If
            ' isp uses the unrounded ito and mgr, because rounding happens only further down.
            ' Example: ito 40 and mgr 50 give 40 / (50 × 0.00980665002864) ≈ 81.58.
            isp = ito / (mgr * 0.00980665002864)

            ' Each band doubles the upper limit of the one before. Bands are open below and closed
            ' above, so an ito of exactly 0.625 is 1/4A and 0.6251 is 1/2A. An ito of zero or
            ' less, or above 40960, matches no band, so motor_class and motor_level stay empty.
            ' The test uses ito before it is rounded further down.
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
            If 2.5 < ito And ito <= 5 Then
                motor_class = "B"
                motor_level = "Low Power"
            End If
            If 5 < ito And ito <= 10 Then
                motor_class = "C"
                motor_level = "Low Power"
            End If
            If 10 < ito And ito <= 20 Then
                motor_class = "D"
                motor_level = "Low Power"
            End If
            If 20 < ito And ito <= 40 Then
                motor_class = "E"
                motor_level = "Mid Power"
            End If
            If 40 < ito And ito <= 80 Then
                motor_class = "F"
                motor_level = "Mid Power"
            End If
            If 80 < ito And ito <= 160 Then
                motor_class = "G"
                motor_level = "Mid Power"
            End If
            If 160 < ito And ito <= 320 Then
                motor_class = "H"
                motor_level = "Level 1"
            End If
            If 320 < ito And ito <= 640 Then
                motor_class = "I"
                motor_level = "Level 1"
            End If
            If 640 < ito And ito <= 1280 Then
                motor_class = "J"
                motor_level = "Level 2"
            End If
            If 1280 < ito And ito <= 2560 Then
                motor_class = "K"
                motor_level = "Level 2"
            End If
            If 2560 < ito And ito <= 5120 Then
                motor_class = "L"
                motor_level = "Level 2"
            End If
            If 5120 < ito And ito <= 10240 Then
                motor_class = "M"
                motor_level = "Level 3"
            End If
            If 10240 < ito And ito <= 20480 Then
                motor_class = "N"
                motor_level = "Level 3"
            End If
            If 20480 < ito And ito <= 40960 Then
                motor_class = "O"
                motor_level = "Level 3"
            End If


            ' Writing the rows used back into the Xmin and Xmax boxes is what makes later branches
            ' and later calls reuse this range, since every branch reads those boxes before
            ' relying on its own result.
            TextBox_Xmin_T5.Text = f_start_position.ToString
            TextBox_Xmax_T5.Text = f_end_position.ToString

            ' Math.Round without a mode rounds halves to even, so 0.125 at two places becomes
            ' 0.12. mgr is rounded to a whole number, so 49.97 shows as 50.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            ' tburn is f_end_time, the time from the start row to the end row, as last set by an
            ' end search or by the Xmax box.
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' The numbers become text with the current culture, so the decimal separator follows
            ' the machine's settings. The same rounded values feed both these labels and the
            ' summary labels below.
            Label_Fmax_T5.Text = "Fmax=" & fmax_value.ToString & " N"
            Label_TFmax_T5.Text = "Tfmax=" & fmax_time.ToString & " sec"
            Label_Favg_T5.Text = "Favg=" & favg.ToString & " N"
            Label_Tburn_T5.Text = "Tburn=" & tburn.ToString & " sec"
            Label_Isp_T5.Text = "Isp=" & isp.ToString & " sec"
            Label_Ito_T5.Text = "Ito=" & ito.ToString & " N·s"
            Label_Mgr_T5.Text = "Mgr=" & mgr.ToString & " gr"

            Label_CLASS_T5.Text = "CLASS " & motor_class
            Label_M_LEVEL_T5.Text = motor_level

            Label_Fmax_T5.Visible = True
            Label_TFmax_T5.Visible = True
            Label_Favg_T5.Visible = True
            Label_Tburn_T5.Visible = True
            Label_Isp_T5.Visible = True
            Label_Ito_T5.Visible = True
            Label_Mgr_T5.Visible = True
            Label_CLASS_T5.Visible = True
            Label_M_LEVEL_T5.Visible = True

            Label_Fmax_T5_SUMMARY.Text = "Fmax=" & fmax_value.ToString & " N"
            Label_Favg_T5_SUMMARY.Text = "Favg=" & favg.ToString & " N"
            Label_Ito_T5_SUMMARY.Text = "Ito=" & ito.ToString & " N·s"
            Label_Isp_T5_SUMMARY.Text = "Isp=" & isp.ToString & " sec"
            Label_Tburn_T5_SUMMARY.Text = "Tburn=" & tburn.ToString & " sec"
            Label_Mgr_T5_SUMMARY.Text = "Mgr=" & mgr.ToString & " gr"

            Label_Fmax_T5_SUMMARY.Visible = True
            Label_Favg_T5_SUMMARY.Visible = True
            Label_Ito_T5_SUMMARY.Visible = True
            Label_Isp_T5_SUMMARY.Visible = True
            Label_Tburn_T5_SUMMARY.Visible = True
            Label_Mgr_T5_SUMMARY.Visible = True

            ' A blank Ymin means 0, and a blank Ymax means the peak plus one, then five percent
            ' more. Example: fmax 40 gives (40 + 1) × 1.05 = 43.05. CDbl throws on text it cannot
            ' convert.
            If TextBox_Ymin_T5.Text <> "" Then
                T5_y_min_abs = CDbl(TextBox_Ymin_T5.Text)
            Else
                T5_y_min_abs = 0
            End If
            If TextBox_Ymax_T5.Text <> "" Then
                T5_y_max_abs = CDbl(TextBox_Ymax_T5.Text)
            Else
                T5_y_max_abs = fmax_value + 1
                T5_y_max_abs = T5_y_max_abs + T5_y_max_abs * 0.05
            End If
            ' Reversed typed limits are swapped, so Ymin 50 with Ymax 10 gives an axis from 10 to
            ' 50.
            If T5_y_min_abs > T5_y_max_abs Then
                temp = T5_y_max_abs
                T5_y_max_abs = T5_y_min_abs
                T5_y_min_abs = temp
            End If

            ' T5_CHA is emptied right before it is filled, so its points come only from the three
            ' loops below.
            Chart_T5.Series("T5_CHA").Points.Clear()


            ' Both limits are rounded to two places for the axis. The START and END markers below
            ' take T5_y_min_abs and T5_y_max_abs rounded to three places instead.
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.Minimum = Math.Round(T5_y_min_abs, 2)
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.Maximum = Math.Round(T5_y_max_abs, 2)

            ' The integer −1 is cast to IntervalAutoMode for the X axis and again for the Y axis.
            ' These axis settings are applied again on every pass of every branch.
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MajorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MinorGrid.Enabled = True

            Chart_T5.ChartAreas("ChartArea_T5").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MajorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MinorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.LabelStyle.Enabled = True


            Chart_T5.ChartAreas("ChartArea_T5").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            ' The CursorX settings let the user place a cursor and drag-select a range along X,
            ' and the scroll bar style shows every scroll button on both axes.
            Chart_T5.ChartAreas("ChartArea_T5").CursorX.IsUserEnabled = True
            Chart_T5.ChartAreas("ChartArea_T5").CursorX.IsUserSelectionEnabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            ' The area becomes visible only after its axes are set, so a branch that stopped
            ' earlier leaves it hidden.
            Chart_T5.ChartAreas("ChartArea_T5").Visible = 1

            ' dt_T5_SUMMARY is emptied and refilled with the same x, y pairs as the series: 15
            ' points before the range, the range itself, and 15 after it. CHB, CHC and CHT empty
            ' and refill it again, so with several boxes checked it holds the last channel
            ' processed.
            dt_T5_SUMMARY.Clear()

            ' Leading padding, from 15 rows before the start up to the row before it. Times are
            ' measured from the start row, so these x values are negative. Where fewer than 15
            ' rows precede the start, the missing points are placed at equal steps back from zero
            ' with y 0. Example: with start row 3, i from 15 to 4 gives made-up points, and i of
            ' 3, 2 and 1 uses rows 0, 1 and 2.
            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T5.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T5.Rows(f_start_position - i).Item(2)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHA").Points.AddXY(x, y)
                    ' #VALX and #VALY are chart keywords that the tooltip replaces with each
                    ' point's X and Y. Setting the text on every pass leaves the same text for the
                    ' whole series.
                    Chart_T5.Series("T5_CHA").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' The step is the time between the start row and the next row. The range check
                    ' above keeps the start before the end, so row start+1 exists. Example: a step
                    ' of 0.01 and i of 15 give x = −0.15.
                    x = -i * (Double.Parse(dt_T5.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHA").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHA").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next


            ' START marker: two points at the start row's time, from the axis minimum to the axis
            ' maximum, which draw a vertical line. x is 0 whenever f_start_time was read from this
            ' same row, as each start path in this branch does.
            x = Double.Parse(dt_T5.Rows(f_start_position).Item(1)) - f_start_time
            y = T5_y_min_abs


            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T5.Rows(f_start_position).Item(1)) - f_start_time
            y = T5_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("START").Points.AddXY(x, y)


            'SUMMARY CALCULATION FOR CHART AREA PLOTTING
            For i = f_start_position To f_end_position
                ' The range itself, both ends included, baseline-subtracted and timed from the
                ' start row. These are the same rows that fed fmax, favg and ito.
                x = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T5.Rows(i).Item(2)) - f_start_value

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T5.Series("T5_CHA").Points.AddXY(x, y)
                Chart_T5.Series("T5_CHA").ToolTip = "#VALX : #VALY"

                dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
            Next


            ' END marker: a vertical line at the end row's time measured from the start, which is
            ' Tburn before rounding.
            x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            y = T5_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            y = T5_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("END").Points.AddXY(x, y)

            ' Trailing padding of up to 15 rows after the end. Past the last row, points continue
            ' in steps equal to the gap between the start row and the next one, with y 0. Example:
            ' an end 2.50 s after the start, a step of 0.01 and i of 3 give x = 2.53.
            For i = 1 To 15
                If f_end_position + i <= dt_T5.Rows.Count - 1 Then
                    x = Double.Parse(dt_T5.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T5.Rows(f_end_position + i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T5.Series("T5_CHA").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHA").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T5.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHA").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHA").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Setting Checked to False and then True makes the box change value at least once even
            ' if it was already checked, so its CheckedChanged handlers run again with the
            ' refilled dt_T5_SUMMARY.
            CheckBox_T5_SUMMARY.Checked = False
            CheckBox_T5_SUMMARY.Checked = True
        End If


        ' CHB branch: the same steps as CHA, applied to column 3. If CHA ran earlier in this call,
        ' the Xmin and Xmax boxes already hold CHA's range, so the overrides below replace CHB's
        ' own searches with that range, and its baseline is read from column 3 at CHA's rows. CHB
        ' then overwrites the labels and the summary table, so its results are the ones left
        ' showing.
        If CheckBox_CHB_T5.Checked = True Then
            'AQUISITION CHECKBOX
            x_min = 1
            x_max = dt_T5.Rows.Count - 1


            ' Start search on column 3, using the same N from TextBox_INCREMENTS_T5 and the same
            ' rules: the first run of N strictly rising samples, with the baseline taken one row
            ' earlier.
            If CheckBox_INCREMENTAL_T5.Checked = True Then
                'FIND   Xmin  FOR INCREMENTAL THRUST METHOD
                If TextBox_INCREMENTS_T5.Text = 2 Then
                    For i As Integer = x_min - 1 To x_max - 2
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        If y1 < y2 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Example for column 3 with N=3: values 0.2, 0.2, 0.4, 0.9 at rows 0 to 3 fail at
                ' i=0 because 0.2 < 0.2 is false and match at i=1, with the baseline taken from
                ' row 0.
                If TextBox_INCREMENTS_T5.Text = 3 Then
                    For i As Integer = x_min - 1 To x_max - 3
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        y3 = dt_T5.Rows(i + 2).Item(3)
                        If y1 < y2 And y2 < y3 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If
                If TextBox_INCREMENTS_T5.Text = 4 Then
                    For i As Integer = x_min - 1 To x_max - 4
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        y3 = dt_T5.Rows(i + 2).Item(3)
                        y4 = dt_T5.Rows(i + 3).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T5.Text = 5 Then
                    For i As Integer = x_min - 1 To x_max - 5
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        y3 = dt_T5.Rows(i + 2).Item(3)
                        y4 = dt_T5.Rows(i + 3).Item(3)
                        y5 = dt_T5.Rows(i + 4).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next

                End If

                If TextBox_INCREMENTS_T5.Text = 6 Then
                    For i As Integer = x_min - 1 To x_max - 6
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        y3 = dt_T5.Rows(i + 2).Item(3)
                        y4 = dt_T5.Rows(i + 3).Item(3)
                        y5 = dt_T5.Rows(i + 4).Item(3)
                        y6 = dt_T5.Rows(i + 5).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T5.Text = 7 Then
                    For i As Integer = x_min - 1 To x_max - 7
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        y3 = dt_T5.Rows(i + 2).Item(3)
                        y4 = dt_T5.Rows(i + 3).Item(3)
                        y5 = dt_T5.Rows(i + 4).Item(3)
                        y6 = dt_T5.Rows(i + 5).Item(3)
                        y7 = dt_T5.Rows(i + 6).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T5.Text = 8 Then
                    For i As Integer = x_min - 1 To x_max - 8
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        y3 = dt_T5.Rows(i + 2).Item(3)
                        y4 = dt_T5.Rows(i + 3).Item(3)
                        y5 = dt_T5.Rows(i + 4).Item(3)
                        y6 = dt_T5.Rows(i + 5).Item(3)
                        y7 = dt_T5.Rows(i + 6).Item(3)
                        y8 = dt_T5.Rows(i + 7).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T5.Text = 9 Then
                    For i As Integer = x_min - 1 To x_max - 9
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        y3 = dt_T5.Rows(i + 2).Item(3)
                        y4 = dt_T5.Rows(i + 3).Item(3)
                        y5 = dt_T5.Rows(i + 4).Item(3)
                        y6 = dt_T5.Rows(i + 5).Item(3)
                        y7 = dt_T5.Rows(i + 6).Item(3)
                        y8 = dt_T5.Rows(i + 7).Item(3)
                        y9 = dt_T5.Rows(i + 8).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If
                If TextBox_INCREMENTS_T5.Text = 10 Then
                    For i As Integer = x_min - 1 To x_max - 10
                        y1 = dt_T5.Rows(i + 0).Item(3)
                        y2 = dt_T5.Rows(i + 1).Item(3)
                        y3 = dt_T5.Rows(i + 2).Item(3)
                        y4 = dt_T5.Rows(i + 3).Item(3)
                        y5 = dt_T5.Rows(i + 4).Item(3)
                        y6 = dt_T5.Rows(i + 5).Item(3)
                        y7 = dt_T5.Rows(i + 6).Item(3)
                        y8 = dt_T5.Rows(i + 7).Item(3)
                        y9 = dt_T5.Rows(i + 8).Item(3)
                        y10 = dt_T5.Rows(i + 9).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then
                            'SEARCH OF RISING SAMPLES TO DETERMINE Xmin
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Waiver start on column 3, measured against row 0 of column 3. It overrides the
            ' incremental result when both boxes are checked.
            If CheckBox_WAIVER_T5.Checked = True Then
                waiver = Double.Parse(TextBox_WAIVER_T5.Text)
                For i As Integer = x_min - 1 To x_max
                    y1 = dt_T5.Rows(i + 0).Item(3)
                    If y1 - dt_T5.Rows(0).Item(3) >= waiver Then
                        f_start_position = i
                        f_start_time = Double.Parse(dt_T5.Rows(i).Item(1))
                        If f_start_position >= 1 Then
                            f_start_value = Double.Parse(dt_T5.Rows(i - 1).Item(3))
                        Else
                            f_start_value = Double.Parse(dt_T5.Rows(i).Item(3))
                        End If
                        Exit For
                    End If
                Next
            End If

            ' This overrides the searches above. After a CHA pass the box holds CHA's start row,
            ' so CHB is measured over the same rows.
            If TextBox_Xmin_T5.Text <> "" Then
                f_start_position = Double.Parse(TextBox_Xmin_T5.Text)
                f_start_time = Double.Parse(dt_T5.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T5.Rows(f_start_position - 1).Item(3))
                Else
                    f_start_value = Double.Parse(dt_T5.Rows(f_start_position).Item(3))
                End If
            End If

            ' As in CHA, the end equals the start until a search or the Xmax box moves it.
            f_end_position = f_start_position
            If CheckBox_INCREMENTAL_T5.Checked = True Then
                'FIND Xmax FOR INCREMENTAL STEADY STATE METHOD
                steady_state = Double.Parse(TextBox_STEADY_STATE_T5.Text)
                ' Example: baseline 0.8, steady state 1.0, start time 5.0. A row at 5.9 holding
                ' 0.7 is too early, and a row at 6.2 holding 0.8 ends the range, because 0.8 ≤ 0.8
                ' and 1.2 > 1.0.
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T5.Rows(i).Item(3))
                    f_end_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                    If y1 <= f_start_value And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If
            ' Both end searches read the steady-state box, and this one also reads the waiver box
            ' again, so both boxes must hold numbers when the waiver box is checked.
            If CheckBox_WAIVER_T5.Checked = True Then
                waiver = Double.Parse(TextBox_WAIVER_T5.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T5.Text)
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T5.Rows(i).Item(3)) - f_start_value
                    f_end_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If
            ' An Xmax typed by the user, or left by an earlier pass, overrides both end searches.
            If TextBox_Xmax_T5.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T5.Text)
                f_end_time = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' The same guard as in CHA. Leaving here skips CHC and CHT, but whatever CHA already
            ' drew and labelled stays on screen.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' Peak of the baseline-subtracted column 3 values; on ties the earliest row wins.
            fmax_value = -1000000000
            For i As Integer = f_start_position To f_end_position
                If Double.Parse(dt_T5.Rows(i).Item(3)) - f_start_value > fmax_value Then
                    fmax_value = Double.Parse(dt_T5.Rows(i).Item(3)) - f_start_value
                    fmax_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                End If
            Next
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T5.Rows(i).Item(3)) - f_start_value)
            Next
            ' As in CHA, the sum of end − start + 1 rows is divided by end − start. Example: start
            ' 0, end 2 and values 3, 3, 3 give 9 / 2 = 4.5.
            favg = favg / (f_end_position - f_start_position)

            'CALCULATIONS OF IMPULSE, ISP AND MASS
            ito = 0
            ' Trapezoid impulse on column 3. Example: two rows both 1 above the baseline with a
            ' 0.5 s gap add (1+1)/2 × 0.5 = 0.5.
            For i As Integer = f_start_position To f_end_position - 1
                ito = ito + ((Double.Parse(dt_T5.Rows(i).Item(3)) - f_start_value + Double.Parse(dt_T5.Rows(i + 1).Item(3)) - f_start_value) / 2) * (Double.Parse(dt_T5.Rows(i + 1).Item(1)) - Double.Parse(dt_T5.Rows(i).Item(1)))
            Next

            ' The same mass rule as CHA, on column 3: the MGR box if it is filled, otherwise the
            ' drop from the baseline row to the farthest existing row among offsets 0 to 5 and 10
            ' past the end.
            If TextBox_MGR_T5.Text <> "" Then
                mgr = CDbl(TextBox_MGR_T5.Text)
            Else
                If f_start_position >= 1 Then
                    mgr_start = Double.Parse(dt_T5.Rows(f_start_position - 1).Item(3))
                Else
                    mgr_start = Double.Parse(dt_T5.Rows(f_start_position).Item(3))
                End If

                If (f_end_position + 0) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 0).Item(3))
                End If

                If (f_end_position + 1) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 1).Item(3))
                End If

                If (f_end_position + 2) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 2).Item(3))
                End If

                If (f_end_position + 3) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 3).Item(3))
                End If

                If (f_end_position + 4) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 4).Item(3))
                End If

                If (f_end_position + 5) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 5).Item(3))
                End If
                ' Example: with 50 rows and the end at 45, rows 55 and 50 do not exist, and row 49
                ' at offset 4 is the last that does, so mgr_end comes from row 49.
                If (f_end_position + 10) <= dt_T5.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T5.Rows(f_end_position + 10).Item(3))
                End If
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If
            ' Example: ito 2.4 and mgr 12 give 2.4 / (12 × 0.00980665002864) ≈ 20.39.
            isp = ito / (mgr * 0.00980665002864)

            ' The same band table as CHA, applied to column 3's unrounded impulse. An ito of 3.1
            ' falls in 2.5 < ito ≤ 5, giving class B and Low Power.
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
            If 2.5 < ito And ito <= 5 Then
                motor_class = "B"
                motor_level = "Low Power"
            End If
            If 5 < ito And ito <= 10 Then
                motor_class = "C"
                motor_level = "Low Power"
            End If
            If 10 < ito And ito <= 20 Then
                motor_class = "D"
                motor_level = "Low Power"
            End If
            If 20 < ito And ito <= 40 Then
                motor_class = "E"
                motor_level = "Mid Power"
            End If
            If 40 < ito And ito <= 80 Then
                motor_class = "F"
                motor_level = "Mid Power"
            End If
            If 80 < ito And ito <= 160 Then
                motor_class = "G"
                motor_level = "Mid Power"
            End If
            If 160 < ito And ito <= 320 Then
                motor_class = "H"
                motor_level = "Level 1"
            End If
            If 320 < ito And ito <= 640 Then
                motor_class = "I"
                motor_level = "Level 1"
            End If
            If 640 < ito And ito <= 1280 Then
                motor_class = "J"
                motor_level = "Level 2"
            End If
            If 1280 < ito And ito <= 2560 Then
                motor_class = "K"
                motor_level = "Level 2"
            End If
            If 2560 < ito And ito <= 5120 Then
                motor_class = "L"
                motor_level = "Level 2"
            End If
            If 5120 < ito And ito <= 10240 Then
                motor_class = "M"
                motor_level = "Level 3"
            End If
            If 10240 < ito And ito <= 20480 Then
                motor_class = "N"
                motor_level = "Level 3"
            End If
            If 20480 < ito And ito <= 40960 Then
                motor_class = "O"
                motor_level = "Level 3"
            End If


            ' The boxes are rewritten with CHB's range, which is the range CHC and CHT pick up
            ' next when their boxes are checked.
            TextBox_Xmin_T5.Text = f_start_position.ToString
            TextBox_Xmax_T5.Text = f_end_position.ToString

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            Label_Fmax_T5.Text = "Fmax=" & fmax_value.ToString & " N"
            Label_TFmax_T5.Text = "Tfmax=" & fmax_time.ToString & " sec"
            Label_Favg_T5.Text = "Favg=" & favg.ToString & " N"
            Label_Tburn_T5.Text = "Tburn=" & tburn.ToString & " sec"
            Label_Isp_T5.Text = "Isp=" & isp.ToString & " sec"
            Label_Ito_T5.Text = "Ito=" & ito.ToString & " N·s"
            Label_Mgr_T5.Text = "Mgr=" & mgr.ToString & " gr"

            Label_CLASS_T5.Text = "CLASS " & motor_class
            Label_M_LEVEL_T5.Text = motor_level

            Label_Fmax_T5.Visible = True
            Label_TFmax_T5.Visible = True
            Label_Favg_T5.Visible = True
            Label_Tburn_T5.Visible = True
            Label_Isp_T5.Visible = True
            Label_Ito_T5.Visible = True
            Label_Mgr_T5.Visible = True
            Label_CLASS_T5.Visible = True
            Label_M_LEVEL_T5.Visible = True

            Label_Fmax_T5_SUMMARY.Text = "Fmax=" & fmax_value.ToString & " N"
            Label_Favg_T5_SUMMARY.Text = "Favg=" & favg.ToString & " N"
            Label_Ito_T5_SUMMARY.Text = "Ito=" & ito.ToString & " N·s"
            Label_Isp_T5_SUMMARY.Text = "Isp=" & isp.ToString & " sec"
            Label_Tburn_T5_SUMMARY.Text = "Tburn=" & tburn.ToString & " sec"
            Label_Mgr_T5_SUMMARY.Text = "Mgr=" & mgr.ToString & " gr"

            Label_Fmax_T5_SUMMARY.Visible = True
            Label_Favg_T5_SUMMARY.Visible = True
            Label_Ito_T5_SUMMARY.Visible = True
            Label_Isp_T5_SUMMARY.Visible = True
            Label_Tburn_T5_SUMMARY.Visible = True
            Label_Mgr_T5_SUMMARY.Visible = True



            ' The axis limits are recomputed from CHB's peak. With Ymax blank, fmax 9 gives (9 +
            ' 1) × 1.05 = 10.5, which replaces the maximum CHA set.
            If TextBox_Ymin_T5.Text <> "" Then
                T5_y_min_abs = CDbl(TextBox_Ymin_T5.Text)
            Else
                T5_y_min_abs = 0
            End If
            If TextBox_Ymax_T5.Text <> "" Then
                T5_y_max_abs = CDbl(TextBox_Ymax_T5.Text)
            Else
                T5_y_max_abs = fmax_value + 1
                T5_y_max_abs = T5_y_max_abs + T5_y_max_abs * 0.05
            End If
            If T5_y_min_abs > T5_y_max_abs Then
                temp = T5_y_max_abs
                T5_y_max_abs = T5_y_min_abs
                T5_y_min_abs = temp
            End If

            ' Only T5_CHB is refilled here. T5_CHA keeps CHA's points, so both curves share one
            ' area and use the Y limits of the last branch.
            Chart_T5.Series("T5_CHB").Points.Clear()




            Chart_T5.ChartAreas("ChartArea_T5").AxisY.Minimum = Math.Round(T5_y_min_abs, 2)
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.Maximum = Math.Round(T5_y_max_abs, 2)

            Chart_T5.ChartAreas("ChartArea_T5").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MajorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MinorGrid.Enabled = True

            Chart_T5.ChartAreas("ChartArea_T5").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MajorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MinorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.LabelStyle.Enabled = True


            Chart_T5.ChartAreas("ChartArea_T5").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").CursorX.IsUserEnabled = True
            Chart_T5.ChartAreas("ChartArea_T5").CursorX.IsUserSelectionEnabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T5.ChartAreas("ChartArea_T5").Visible = 1

            ' The summary table is replaced by CHB's points, and CHA's points are dropped from it.
            dt_T5_SUMMARY.Clear()

            ' Leading padding works as in CHA. A start at row 0 gives 15 made-up points with y 0
            ' and none from the table.
            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T5.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T5.Rows(f_start_position - i).Item(3)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHB").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHB").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' Example: rows 0 and 1 at 0.000 s and 0.002 s, with the start at row 0, give
                    ' x = −15 × 0.002 = −0.03 for the first point.
                    x = -i * (Double.Parse(dt_T5.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHB").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHB").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next


            ' START line for CHB at its start row, spanning CHB's axis limits. The series was
            ' emptied only at the top of the method, so if CHA also ran, it now holds four points.
            x = Double.Parse(dt_T5.Rows(f_start_position).Item(1)) - f_start_time
            y = T5_y_min_abs


            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T5.Rows(f_start_position).Item(1)) - f_start_time
            y = T5_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("START").Points.AddXY(x, y)


            'SUMMARY CALCULATION FOR CHART AREA PLOTTING
            For i = f_start_position To f_end_position
                ' Range rows of column 3, baseline-subtracted, with times measured from the start
                ' row.
                x = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T5.Rows(i).Item(3)) - f_start_value

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T5.Series("T5_CHB").Points.AddXY(x, y)
                Chart_T5.Series("T5_CHB").ToolTip = "#VALX : #VALY"

                dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
            Next


            ' END line for CHB at its end row. Like START, it adds to any END points CHA left in
            ' the series.
            x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            y = T5_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            y = T5_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("END").Points.AddXY(x, y)



            ' Trailing padding uses real rows while they exist, then steps of the start-row
            ' spacing with y 0.
            For i = 1 To 15
                If f_end_position + i <= dt_T5.Rows.Count - 1 Then
                    x = Double.Parse(dt_T5.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T5.Rows(f_end_position + i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T5.Series("T5_CHB").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHB").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T5.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHB").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHB").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Toggled again so the summary handlers see CHB's table.
            CheckBox_T5_SUMMARY.Checked = False
            CheckBox_T5_SUMMARY.Checked = True

        End If

        ' CHC branch, column 4. No start or end search runs here: the range comes only from the
        ' Xmin and Xmax boxes, or, when they are blank, from whatever f_start_position and
        ' f_end_position already hold from CHA, CHB or an earlier call. Values are used raw,
        ' without subtracting a baseline, and only the peak, the time of the peak and the average
        ' are reported.
        If CheckBox_CHC_T5.Checked = True Then
            'AQUISITION CHECKBOX
            x_min = 1
            x_max = dt_T5.Rows.Count - 1


            ' f_start_time is read from the start row, so the plotted times are relative to it. A
            ' blank box leaves both the position and the time as they were.
            If TextBox_Xmin_T5.Text <> "" Then
                f_start_position = Double.Parse(TextBox_Xmin_T5.Text)
                f_start_time = Double.Parse(dt_T5.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T5.Rows(f_start_position - 1).Item(4))
                Else
                    f_start_value = Double.Parse(dt_T5.Rows(f_start_position).Item(4))
                End If
            End If
            ' A blank Xmax keeps the end row from before.
            If TextBox_Xmax_T5.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T5.Text)
                f_end_time = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' The same guard: the start must be strictly before the end, or the method ends after
            ' the message.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' Peak of the raw column 4 readings and its time measured from the start row; on ties
            ' the earliest row wins.
            fmax_value = -1000000000
            For i As Integer = f_start_position To f_end_position
                If Double.Parse(dt_T5.Rows(i).Item(4)) > fmax_value Then
                    fmax_value = Double.Parse(dt_T5.Rows(i).Item(4))
                    fmax_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                End If
            Next
            ' Example: rows 20 to 22 holding 10, 12 and 14 give (10 + 12 + 14) / 3 = 12.
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T5.Rows(i).Item(4))
            Next
            ' Raw readings: the average divides by the number of rows summed.
            favg = favg / (f_end_position - f_start_position + 1)

            ' Rounded to two places for display. No impulse, mass or class is computed for this
            ' channel.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' The same three channel labels take CHC's names, with no unit. The Isp, Ito, Mgr,
            ' class and level labels keep whatever an earlier branch wrote into them.
            Label_Fmax_T5.Text = "CHCmax=" & fmax_value.ToString
            Label_TFmax_T5.Text = "TCHCmax=" & fmax_time.ToString & " sec"
            Label_Favg_T5.Text = "CHCavg=" & favg.ToString


            Label_Fmax_T5.Visible = True
            Label_TFmax_T5.Visible = True
            Label_Favg_T5.Visible = True

            ' The summary area reuses its Ito and Tburn labels for CHC's peak time and average.
            ' Its Favg, Isp and Mgr labels stay as the top reset or an earlier branch left them.
            Label_Fmax_T5_SUMMARY.Text = "CHCmax=" & fmax_value.ToString
            Label_Ito_T5_SUMMARY.Text = "TCHCmax=" & fmax_time.ToString & " sec"
            Label_Tburn_T5_SUMMARY.Text = "CHCavg=" & favg.ToString

            Label_Fmax_T5_SUMMARY.Visible = True
            Label_Ito_T5_SUMMARY.Visible = True
            Label_Tburn_T5_SUMMARY.Visible = True


            ' Reads the _T5 Ymin and Ymax boxes. An empty Ymin leaves
            ' T5_y_min_abs as the earlier branch or run left it.
            If TextBox_Ymin_T5.Text <> "" Then
                T5_y_min_abs = CDbl(TextBox_Ymin_T5.Text)
            End If
            ' The Ymax rule is the same as before, applied to the raw peak: fmax 25.6 gives 26.6 ×
            ' 1.05 = 27.93.
            If TextBox_Ymax_T5.Text <> "" Then
                T5_y_max_abs = CDbl(TextBox_Ymax_T5.Text)
            Else
                T5_y_max_abs = fmax_value + 1
                T5_y_max_abs = T5_y_max_abs + T5_y_max_abs * 0.05
            End If
            If T5_y_min_abs > T5_y_max_abs Then
                temp = T5_y_max_abs
                T5_y_max_abs = T5_y_min_abs
                T5_y_min_abs = temp
            End If

            ' Only T5_CHC is refilled; the points of earlier channels stay in the chart.
            Chart_T5.Series("T5_CHC").Points.Clear()

            ' Only Maximum is assigned here, so the axis Minimum stays as an earlier branch or the
            ' chart left it.
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.Maximum = Math.Round(T5_y_max_abs, 2)

            Chart_T5.ChartAreas("ChartArea_T5").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MajorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MinorGrid.Enabled = True

            Chart_T5.ChartAreas("ChartArea_T5").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MajorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MinorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.LabelStyle.Enabled = True


            Chart_T5.ChartAreas("ChartArea_T5").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").CursorX.IsUserEnabled = True
            Chart_T5.ChartAreas("ChartArea_T5").CursorX.IsUserSelectionEnabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T5.ChartAreas("ChartArea_T5").Visible = 1

            ' The summary table is replaced by CHC's raw points.
            dt_T5_SUMMARY.Clear()

            ' Leading padding as in CHA, except that the made-up points take the start row's raw
            ' reading instead of 0, so the curve runs flat into the range.
            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T5.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T5.Rows(f_start_position - i).Item(4))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHC").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHC").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = -i * (Double.Parse(dt_T5.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T5.Rows(f_start_position - 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHC").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHC").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next


            ' The START line spans from T5_y_min_abs, which may come from an earlier branch or an
            ' earlier run, up to the new maximum.
            x = Double.Parse(dt_T5.Rows(f_start_position).Item(1)) - f_start_time
            y = T5_y_min_abs


            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T5.Rows(f_start_position).Item(1)) - f_start_time
            y = T5_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("START").Points.AddXY(x, y)


            'SUMMARY CALCULATION FOR CHART AREA PLOTTING
            For i = f_start_position To f_end_position
                ' Raw column 4 values over the inclusive range.
                x = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T5.Rows(i).Item(4))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T5.Series("T5_CHC").Points.AddXY(x, y)
                Chart_T5.Series("T5_CHC").ToolTip = "#VALX : #VALY"

                dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
            Next


            ' END line at the end row's time, measured from the start row.
            x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            y = T5_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            y = T5_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("END").Points.AddXY(x, y)



            ' Past the last row, the trailing padding repeats the end row's raw reading, with x
            ' stepping by the start-row spacing.
            For i = 1 To 15
                If f_end_position + i <= dt_T5.Rows.Count - 1 Then
                    x = Double.Parse(dt_T5.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T5.Rows(f_end_position + i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T5.Series("T5_CHC").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHC").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T5.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T5.Rows(f_end_position + 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHC").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHC").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Toggled so the summary handlers run on CHC's table.
            CheckBox_T5_SUMMARY.Checked = False
            CheckBox_T5_SUMMARY.Checked = True

            ' Reads the axis minimum back into T5_y_min_abs. This branch never assigns the axis
            ' Minimum, so the field ends up matching what the chart holds, and the CHT branch
            ' starts from that value when its Ymin box is blank.
            T5_y_min_abs = Chart_T5.ChartAreas("ChartArea_T5").AxisY.Minimum
        End If

        ' CHT branch, column 5. It follows the same steps as CHC: the range comes only from the
        ' Xmin and Xmax boxes or from the positions already held, the values are raw, and the
        ' labels carry a C unit.
        If CheckBox_CHT_T5.Checked = True Then
            'AQUISITION CHECKBOX
            x_min = 1
            x_max = dt_T5.Rows.Count - 1


            ' As in CHC, a blank box keeps the row from before, including a row found by CHA or
            ' CHB earlier in this call.
            If TextBox_Xmin_T5.Text <> "" Then
                f_start_position = Double.Parse(TextBox_Xmin_T5.Text)
                f_start_time = Double.Parse(dt_T5.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T5.Rows(f_start_position - 1).Item(5))
                Else
                    f_start_value = Double.Parse(dt_T5.Rows(f_start_position).Item(5))
                End If
            End If
            If TextBox_Xmax_T5.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T5.Text)
                f_end_time = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' The start must be strictly before the end; otherwise the message shows and the
            ' method ends.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' Peak of the raw column 5 values and its time measured from the start row.
            fmax_value = -1000000000
            For i As Integer = f_start_position To f_end_position
                If Double.Parse(dt_T5.Rows(i).Item(5)) > fmax_value Then
                    fmax_value = Double.Parse(dt_T5.Rows(i).Item(5))
                    fmax_time = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                End If
            Next
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T5.Rows(i).Item(5))
            Next
            ' Divides by the row count. Example: rows 0 to 4 holding 20, 21, 22, 23 and 24 give
            ' 110 / 5 = 22.
            favg = favg / (f_end_position - f_start_position + 1)

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' These labels carry a C unit for the column 5 values.
            Label_Fmax_T5.Text = "Tmax=" & fmax_value.ToString & " C"
            Label_TFmax_T5.Text = "TTmax=" & fmax_time.ToString & " sec"
            Label_Favg_T5.Text = "Tavg=" & favg.ToString & " C"

            Label_Fmax_T5.Visible = True
            Label_TFmax_T5.Visible = True
            Label_Favg_T5.Visible = True

            ' As with CHC, the Ito and Tburn summary labels are reused for the time of the peak
            ' and the average.
            Label_Fmax_T5_SUMMARY.Text = "Tmax=" & fmax_value.ToString & " C"
            Label_Ito_T5_SUMMARY.Text = "TTmax=" & fmax_time.ToString & " sec"
            Label_Tburn_T5_SUMMARY.Text = "Tavg=" & favg.ToString & " C"

            Label_Fmax_T5_SUMMARY.Visible = True
            Label_Ito_T5_SUMMARY.Visible = True
            Label_Tburn_T5_SUMMARY.Visible = True


            ' Reads the _T5 Ymin and Ymax boxes. An empty Ymin keeps the current T5_y_min_abs.
            If TextBox_Ymin_T5.Text <> "" Then
                T5_y_min_abs = CDbl(TextBox_Ymin_T5.Text)
            End If
            ' Ymax rule on the raw peak: fmax 80 gives 81 × 1.05 = 85.05. A blank Ymin keeps the
            ' current field value, which after a CHC pass is the axis minimum that CHC read back.
            If TextBox_Ymax_T5.Text <> "" Then
                T5_y_max_abs = CDbl(TextBox_Ymax_T5.Text)
            Else
                T5_y_max_abs = fmax_value + 1
                T5_y_max_abs = T5_y_max_abs + T5_y_max_abs * 0.05
            End If
            If T5_y_min_abs > T5_y_max_abs Then
                temp = T5_y_max_abs
                T5_y_max_abs = T5_y_min_abs
                T5_y_min_abs = temp
            End If

            ' Only T5_CHT is refilled; the other channels' points stay.
            Chart_T5.Series("T5_CHT").Points.Clear()

            ' Only the maximum is set, as in CHC.
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.Maximum = Math.Round(T5_y_max_abs, 2)

            Chart_T5.ChartAreas("ChartArea_T5").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MajorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.MinorGrid.Enabled = True

            Chart_T5.ChartAreas("ChartArea_T5").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MajorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.MinorGrid.Enabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.LabelStyle.Enabled = True


            Chart_T5.ChartAreas("ChartArea_T5").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T5.ChartAreas("ChartArea_T5").CursorX.IsUserEnabled = True
            Chart_T5.ChartAreas("ChartArea_T5").CursorX.IsUserSelectionEnabled = True
            Chart_T5.ChartAreas("ChartArea_T5").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T5.ChartAreas("ChartArea_T5").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T5.ChartAreas("ChartArea_T5").Visible = 1

            ' The summary table is replaced by CHT's points.
            dt_T5_SUMMARY.Clear()

            ' Where rows before the start are missing, the leading padding repeats the start row's
            ' raw value.
            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T5.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T5.Rows(f_start_position - i).Item(5))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHT").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHT").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = -i * (Double.Parse(dt_T5.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T5.Rows(f_start_position - 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHT").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHT").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' START line for CHT at its start row, added to any START points from earlier
            ' branches.
            x = Double.Parse(dt_T5.Rows(f_start_position).Item(1)) - f_start_time
            y = T5_y_min_abs


            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T5.Rows(f_start_position).Item(1)) - f_start_time
            y = T5_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("START").Points.AddXY(x, y)


            'SUMMARY CALCULATION FOR CHART AREA PLOTTING
            For i = f_start_position To f_end_position
                ' Raw column 5 values over the inclusive range, with times measured from the start
                ' row.
                x = Double.Parse(dt_T5.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T5.Rows(i).Item(5))

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T5.Series("T5_CHT").Points.AddXY(x, y)
                Chart_T5.Series("T5_CHT").ToolTip = "#VALX : #VALY"

                dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
            Next


            x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            y = T5_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time
            y = T5_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T5.Series("END").Points.AddXY(x, y)

            ' Trailing padding uses real rows while they exist, then repeats the end row's value
            ' in steps of the start-row spacing.
            For i = 1 To 15
                If f_end_position + i <= dt_T5.Rows.Count - 1 Then
                    x = Double.Parse(dt_T5.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T5.Rows(f_end_position + i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T5.Series("T5_CHT").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHT").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = Double.Parse(dt_T5.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T5.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T5.Rows(f_start_position + 0).Item(1)))
                    y = Double.Parse(dt_T5.Rows(f_end_position + 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T5.Series("T5_CHT").Points.AddXY(x, y)
                    Chart_T5.Series("T5_CHT").ToolTip = "#VALX : #VALY"

                    dt_T5_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Toggled so the summary handlers run on CHT's table.
            CheckBox_T5_SUMMARY.Checked = False
            CheckBox_T5_SUMMARY.Checked = True

            ' The same read-back as in CHC, so T5_y_min_abs equals the axis minimum whenever a
            ' later CHC or CHT pass finds its Ymin box blank.
            T5_y_min_abs = Chart_T5.ChartAreas("ChartArea_T5").AxisY.Minimum
        End If


    End Sub
End Class
