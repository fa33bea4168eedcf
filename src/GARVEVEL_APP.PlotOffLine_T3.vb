' Analyses one recorded test run held in the dt_T3 table and plots each checked channel on
' Chart_T3. Column 1 holds time and columns 2 to 5 hold channels A, B, C and T. For channels A and
' B the code finds where the rise starts and ends and subtracts a baseline. It then derives peak
' and mean force, impulse by the trapezoid rule, a mass figure, specific impulse and an impulse
' class, and writes them to labels here and on the summary tab. Channels C and T take their span
' from the Xmin and Xmax boxes and report raw maximum and mean. All blocks share form-level fields
' and refill dt_T3_SUMMARY, so the last block that runs sets what the summary shows.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Numerics
Imports System.Math
Imports DSPLib




Partial Public Class GARVEVEL_APP
    Inherits Form


    ''' <summary>
    ''' Channels are handled in the order A, B, C, T within one call. A failed start/end check in
    ''' any block leaves the whole method, so later checked channels are not processed. Each
    ''' successful A or B block writes its span into TextBox_Xmin_T3 and TextBox_Xmax_T3. Every
    ''' later block in the same call, and every later call, then takes those boxes as overrides
    ''' until they are emptied.
    ''' </summary>
    Public Sub PlotOffLine_T3()

        'CLEAR THE AREA
        Chart_T3.ChartAreas("ChartArea_T3").Visible = False
        ' The chart area stays hidden until a channel block finishes setting up the axes and turns
        ' it back on. A call that stops at the start/end check therefore leaves the chart hidden
        ' and the series empty.
        HideLabels_T3()
        ' The channel series and the START/END marker series are cleared only here, at the top.
        ' When several channels are checked, the START and END series collect one vertical pair of
        ' points from each block that runs, while each channel series holds only its own channel.
        Chart_T3.Series("T3_CHA").Points.Clear()
        Chart_T3.Series("T3_CHB").Points.Clear()
        Chart_T3.Series("T3_CHC").Points.Clear()
        Chart_T3.Series("T3_CHT").Points.Clear()
        Chart_SUMMARY.Series("T3_SUMMARY").Points.Clear()
        ' Only these six summary labels are hidden. Each channel block makes visible just the ones
        ' it fills, so after a run of channel C or T alone the summary tab shows only three of
        ' them. If channel A or B ran earlier in the same call, the others stay visible with A's
        ' or B's text.
        Label_Fmax_T3_SUMMARY.Visible = False
        Label_Favg_T3_SUMMARY.Visible = False
        Label_Ito_T3_SUMMARY.Visible = False
        Label_Isp_T3_SUMMARY.Visible = False
        Label_Tburn_T3_SUMMARY.Visible = False
        Label_Mgr_T3_SUMMARY.Visible = False
        Chart_T3.Series("START").Points.Clear()
        Chart_T3.Series("END").Points.Clear()


        'Channel A
        If CheckBox_CHA_T3.Checked = True Then

            'FIND Xmin and Xmax
            x_min = 1
            ' Rows are addressed from 0 to x_max, the last row. Setting x_min to 1 makes every
            ' search below begin at row 0, because the loops start at x_min - 1. Columns are read
            ' by position: 1 is time, and 2, 3, 4 and 5 are channels A, B, C and T.
            x_max = dt_T3.Rows.Count - 1

            'Find the Starting position
            If CheckBox_INCREMENTAL_T3.Checked = True Then
                ' The box text is compared with a number, so only a value from 2 to 10 selects one
                ' of these nine window blocks. With any other number none of them runs, and the
                ' start fields keep whatever an earlier block or call left in them. Each block
                ' finds the first row i where that many consecutive readings rise strictly.
                If TextBox_INCREMENTS_T3.Text = 2 Then
                    ' With a two-sample window the last i tried is x_max - 2, so its second
                    ' reading is row Count - 2 and the final row is never examined by this search.
                    ' If no pair rises, the loop ends without touching the start fields.
                    For i As Integer = x_min - 1 To x_max - 2
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        ' Worked case: readings 5, 5, 6, 7 from row 0. The pair at row 0 (5, 5)
                        ' does not rise and the pair at row 1 (5, 6) does. So the start is row 1,
                        ' the start time is row 1's time, and the baseline becomes row 0's
                        ' reading, 5.
                        If y1 < y2 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            ' The baseline comes from the row just before the rise, so the first
                            ' rising sample already shows a positive value once the baseline is
                            ' subtracted. A rise found at row 0 has no earlier row, so row 0
                            ' itself becomes the baseline and its corrected value is zero.
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            ' Leaving the loop keeps the first qualifying window. Without the
                            ' exit, every later rise in the run would overwrite the start, and the
                            ' start would land near the end of the data.
                            Exit For
                        End If
                    Next i
                End If
                ' A three-sample window needs rows i, i+1 and i+2 to rise strictly, which ignores
                ' single-step blips. Readings 0, 1, 0, 1, 2 fail at rows 0 and 1 and match at row
                ' 2, giving start row 2 and baseline 1. A two-sample window would have picked row
                ' 0.
                If TextBox_INCREMENTS_T3.Text = 3 Then
                    For i As Integer = x_min - 1 To x_max - 3
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        y3 = dt_T3.Rows(i + 2).Item(2)
                        If y1 < y2 And y2 < y3 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 4 Then
                    ' For a window of n samples the loop stops at x_max - n. The window's last
                    ' reading is then at most row Count - 2, as in the two-sample case, and the
                    ' loop body runs only when the table has at least n + 1 rows.
                    For i As Integer = x_min - 1 To x_max - 4
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        y3 = dt_T3.Rows(i + 2).Item(2)
                        y4 = dt_T3.Rows(i + 3).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 5 Then
                    ' Larger windows push the detected start later whenever the rise contains a
                    ' flat or falling step. Readings 1, 2, 3, 3, 4, 5, 6, 7 match a five-sample
                    ' window only at row 3, where 3 < 4 < 5 < 6 < 7.
                    For i As Integer = x_min - 1 To x_max - 5
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        y3 = dt_T3.Rows(i + 2).Item(2)
                        y4 = dt_T3.Rows(i + 3).Item(2)
                        y5 = dt_T3.Rows(i + 4).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 6 Then
                    For i As Integer = x_min - 1 To x_max - 6
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        y3 = dt_T3.Rows(i + 2).Item(2)
                        y4 = dt_T3.Rows(i + 3).Item(2)
                        y5 = dt_T3.Rows(i + 4).Item(2)
                        y6 = dt_T3.Rows(i + 5).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 7 Then
                    ' Every window block sets the same three fields, f_start_position,
                    ' f_start_time and f_start_value. Later sections read only those, whichever
                    ' block set them.
                    For i As Integer = x_min - 1 To x_max - 7
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        y3 = dt_T3.Rows(i + 2).Item(2)
                        y4 = dt_T3.Rows(i + 3).Item(2)
                        y5 = dt_T3.Rows(i + 4).Item(2)
                        y6 = dt_T3.Rows(i + 5).Item(2)
                        y7 = dt_T3.Rows(i + 6).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 8 Then
                    For i As Integer = x_min - 1 To x_max - 8
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        y3 = dt_T3.Rows(i + 2).Item(2)
                        y4 = dt_T3.Rows(i + 3).Item(2)
                        y5 = dt_T3.Rows(i + 4).Item(2)
                        y6 = dt_T3.Rows(i + 5).Item(2)
                        y7 = dt_T3.Rows(i + 6).Item(2)
                        y8 = dt_T3.Rows(i + 7).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 9 Then
                    For i As Integer = x_min - 1 To x_max - 9
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        y3 = dt_T3.Rows(i + 2).Item(2)
                        y4 = dt_T3.Rows(i + 3).Item(2)
                        y5 = dt_T3.Rows(i + 4).Item(2)
                        y6 = dt_T3.Rows(i + 5).Item(2)
                        y7 = dt_T3.Rows(i + 6).Item(2)
                        y8 = dt_T3.Rows(i + 7).Item(2)
                        y9 = dt_T3.Rows(i + 8).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 10 Then
                    ' Ten is the longest window handled here. This loop runs only if the table has
                    ' at least 11 rows, since its last start index is Count - 11 and it reads up
                    ' to nine rows beyond it.
                    For i As Integer = x_min - 1 To x_max - 10
                        y1 = dt_T3.Rows(i + 0).Item(2)
                        y2 = dt_T3.Rows(i + 1).Item(2)
                        y3 = dt_T3.Rows(i + 2).Item(2)
                        y4 = dt_T3.Rows(i + 3).Item(2)
                        y5 = dt_T3.Rows(i + 4).Item(2)
                        y6 = dt_T3.Rows(i + 5).Item(2)
                        y7 = dt_T3.Rows(i + 6).Item(2)
                        y8 = dt_T3.Rows(i + 7).Item(2)
                        y9 = dt_T3.Rows(i + 8).Item(2)
                        y10 = dt_T3.Rows(i + 9).Item(2)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                            End If
                            Exit For
                        End If
                    Next i
                End If
            End If

            'Find the Starting position if Force is greater than the Absolute waiver 
            'OR
            If CheckBox_WAIVER_T3.Checked = True Then
                ' The waiver search runs after the incremental one. When both boxes are checked, a
                ' match here replaces the incremental start, and a miss leaves it in place. The
                ' threshold is measured from row 0's reading rather than a baseline: with row 0 at
                ' 0.4 and a waiver of 1.5, the first row reading 1.9 or more becomes the start.
                waiver = Double.Parse(TextBox_WAIVER_T3.Text)
                ' This loop runs up to x_max, the last row, unlike the window searches. If no row
                ' reaches the threshold, the start fields keep their earlier values.
                For i As Integer = x_min - 1 To x_max
                    y1 = dt_T3.Rows(i + 0).Item(2)
                    If y1 - dt_T3.Rows(0).Item(2) >= waiver Then
                        f_start_position = i
                        f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                        If f_start_position >= 1 Then
                            f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(2))
                        Else
                            f_start_value = Double.Parse(dt_T3.Rows(i).Item(2))
                        End If
                        Exit For
                    End If
                Next i
            End If

            'Find the Starting position from the MIN textbox (if given)
            If TextBox_Xmin_T3.Text <> "" Then
                ' The Xmin box is applied last, so any number in it overrides both searches.
                ' Because the chosen start is written back into this box further down, a second
                ' run reuses the previous start unless the box is emptied first. Text that is not
                ' a number makes Double.Parse throw.
                f_start_position = Double.Parse(TextBox_Xmin_T3.Text)
                f_start_time = Double.Parse(dt_T3.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T3.Rows(f_start_position - 1).Item(2))
                Else
                    f_start_value = Double.Parse(dt_T3.Rows(f_start_position).Item(2))
                End If
            End If

            'Find the End position
            'Steady state time
            f_end_position = f_start_position
            ' f_end_position is set equal to the start just before this, so if neither end search
            ' accepts a row, the start/end check below rejects the span. steady_state is the time
            ' that must pass after the start before an end is accepted, in the units of the time
            ' column.
            If CheckBox_INCREMENTAL_T3.Checked = True Then
                steady_state = Double.Parse(TextBox_STEADY_STATE_T3.Text)
                ' The end search stops at x_max - 1, so the last row can never be chosen as the
                ' end by this loop.
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T3.Rows(i).Item(2))
                    ' f_end_time is recomputed on every pass, so after a search that finds nothing
                    ' it holds the time of the last row tested. In that case f_end_position stays
                    ' at the start.
                    f_end_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                    ' Worked case: baseline 5, steady_state 1.0, start time 2.0. A row at time 2.6
                    ' reading 4.9 is passed over because only 0.6 has elapsed. The first later row
                    ' past time 3.0 with a reading of 5 or less becomes the end, and the burn time
                    ' is its time minus 2.0.
                    If y1 <= f_start_value And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next i
            End If
            'OR
            'Waiver
            If CheckBox_WAIVER_T3.Checked = True Then
                ' The waiver end search also starts again at the start row. When both boxes are
                ' checked, a match here replaces the incremental end, and a miss leaves the
                ' incremental result in f_end_position. Note that f_end_time is overwritten on
                ' every pass either way.
                waiver = Double.Parse(TextBox_WAIVER_T3.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T3.Text)
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T3.Rows(i).Item(2)) - f_start_value
                    f_end_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                    ' The reading less the baseline must drop to the waiver or below once
                    ' steady_state has passed. With a baseline of 0.5 and a waiver of 1.5, any
                    ' reading of 2.0 or less counts as back down.
                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next i
            End If

            'Find the END position from the MAX textbox (if given)
            If TextBox_Xmax_T3.Text <> "" Then
                ' The Xmax box overrides the searched end, and the burn time is recomputed from
                ' that row. Like Xmin, this box is filled in by the write-back below, so after one
                ' successful run it decides the end until it is emptied.
                f_end_position = Double.Parse(TextBox_Xmax_T3.Text)
                f_end_time = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            End If

            'CHECK IF START AND END POSITION CAN BEE DETECTED
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            'FIND Fmax
            fmax_value = -1000000000
            ' The sentinel of -1000000000 lets the first sample in the span replace it. The strict
            ' comparison keeps the earliest sample among equal peaks. fmax_time is measured from
            ' the start time, so it reads as seconds after the start.
            For i As Integer = f_start_position To f_end_position
                If Double.Parse(dt_T3.Rows(i).Item(2)) - f_start_value > fmax_value Then
                    fmax_value = Double.Parse(dt_T3.Rows(i).Item(2)) - f_start_value
                    fmax_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                End If
            Next i

            'FIND Favg
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T3.Rows(i).Item(2)) - f_start_value)
            Next i
            ' The sum covers end - start + 1 rows but is divided by end - start. For example,
            ' start 10 and end 20 sum 11 corrected readings and divide by 10. Channels C and T
            ' divide by the row count instead.
            favg = favg / (f_end_position - f_start_position)

            'FIND ITO
            ito = 0
            ' The impulse is summed by the trapezoid rule: each interval adds the mean of its two
            ' baseline-corrected readings times its time step. Readings 0, 10 and 10 at times 0,
            ' 0.1 and 0.2 give 0.5 + 1.0 = 1.5 N·s. Negative corrected readings reduce the total.
            For i As Integer = f_start_position To f_end_position - 1
                ito = ito + (((Double.Parse(dt_T3.Rows(i).Item(2)) - f_start_value) + Double.Parse(dt_T3.Rows(i + 1).Item(2)) - f_start_value) / 2) * (Double.Parse(dt_T3.Rows(i + 1).Item(1)) - Double.Parse(dt_T3.Rows(i).Item(1)))
            Next i

            'calculate all necessary values
            If TextBox_MGR_T3.Text <> "" Then
                ' A typed mass in grams is used as given, and the force-based estimate below is
                ' skipped. CDbl reads the text using the current culture's number format.
                mgr = CDbl(TextBox_MGR_T3.Text)
            Else
                ' Without a typed mass, the mass comes from the drop in reading between just
                ' before the start and some row after the end. The earlier-row rule is the same
                ' one used for the baseline.
                If f_start_position >= 1 Then
                    mgr_start = Double.Parse(dt_T3.Rows(f_start_position - 1).Item(2))
                Else
                    mgr_start = Double.Parse(dt_T3.Rows(f_start_position).Item(2))
                End If
                ' These checks run in sequence and each overwrites mgr_end, so the furthest
                ' existing row among end, end+1 up to end+5, and end+10 wins. In a 100-row table
                ' (last index 99) with end 92, end+10 is missing and row 97 (end+5) is used.
                If f_end_position + 0 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 0).Item(2))
                End If
                If f_end_position + 1 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 1).Item(2))
                End If
                If f_end_position + 2 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 2).Item(2))
                End If
                If f_end_position + 3 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 3).Item(2))
                End If
                If f_end_position + 4 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 4).Item(2))
                End If
                If f_end_position + 5 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 5).Item(2))
                End If
                If f_end_position + 10 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 10).Item(2))
                End If
                ' 0.00980665 is standard gravity expressed in newtons per gram, so dividing a
                ' newton difference by it gives grams. A drop of 0.49 N gives about 49.97 g. A
                ' reading that rises instead of drops gives a negative mass.
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If
            ' Isp divides the impulse by the mass in grams times newtons per gram, which gives
            ' seconds. An impulse of 10 N·s with 50 g gives 10 / 0.4903 ≈ 20.39 s. It uses the
            ' unrounded ito and mgr.
            isp = ito / (mgr * 0.00980665002864)
            motor_class = ""
            motor_level = ""
            ' Each band spans (lower, upper] and every upper bound doubles the previous one,
            ' starting from 0.3125. The bands do not overlap, so at most one assignment takes
            ' effect. The check uses the unrounded impulse: 10.004 N·s falls in D even though it
            ' is shown rounded as 10.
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
            ' O is the highest class tested. An impulse above 40960 N·s, or zero or below, matches
            ' no band, so motor_class and motor_level stay empty.
            If 20480 < ito And ito <= 40960 Then
                motor_class = "O"
                motor_level = "Level 3"
            End If

            'Update Textboxes for Start and End position
            TextBox_Xmin_T3.Text = f_start_position.ToString()
            TextBox_Xmax_T3.Text = f_end_position.ToString()

            'Round values
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            ' Mass is shown in whole grams, while Isp above was computed from the unrounded mass.
            mgr = Math.Round(mgr, 0)

            ' The label texts are built by string concatenation, with ToString using the current
            ' culture's decimal separator.
            Label_Fmax_T3.Text = "Fmax=" + fmax_value.ToString() + " N"
            Label_TFmax_T3.Text = "Tfmax=" + fmax_time.ToString() + " sec"
            Label_Favg_T3.Text = "Favg=" + favg.ToString() + " N"
            Label_Tburn_T3.Text = "Tburn=" + tburn.ToString() + " sec"
            Label_Isp_T3.Text = "Isp=" + isp.ToString() + " sec"
            Label_Ito_T3.Text = "Ito=" + ito.ToString() + " N·s"
            Label_Mgr_T3.Text = "Mgr=" + mgr.ToString() + " gr"
            Label_CLASS_T3.Text = "CLASS " + motor_class
            Label_M_LEVEL_T3.Text = motor_level

            Label_Fmax_T3.Visible = True
            Label_TFmax_T3.Visible = True
            Label_Favg_T3.Visible = True
            Label_Tburn_T3.Visible = True
            Label_Isp_T3.Visible = True
            Label_Ito_T3.Visible = True
            Label_Mgr_T3.Visible = True
            Label_CLASS_T3.Visible = True
            Label_M_LEVEL_T3.Visible = True

            'On Summary
            Label_Fmax_T3_SUMMARY.Text = "Fmax=" + fmax_value.ToString() + " N"
            Label_Favg_T3_SUMMARY.Text = "Favg=" + favg.ToString() + " N"
            Label_Ito_T3_SUMMARY.Text = "Ito=" + ito.ToString() + " N·s"
            Label_Isp_T3_SUMMARY.Text = "Isp=" + isp.ToString() + " sec"
            Label_Tburn_T3_SUMMARY.Text = "Tburn=" + tburn.ToString() + " sec"
            Label_Mgr_T3_SUMMARY.Text = "Mgr=" + mgr.ToString() + " gr"

            Label_Fmax_T3_SUMMARY.Visible = True
            Label_Favg_T3_SUMMARY.Visible = True
            Label_Ito_T3_SUMMARY.Visible = True
            Label_Isp_T3_SUMMARY.Visible = True
            Label_Tburn_T3_SUMMARY.Visible = True
            Label_Mgr_T3_SUMMARY.Visible = True

            'Y axis MIN and MAX value
            If TextBox_Ymin_T3.Text <> "" Then
                T3_y_min_abs = CDbl(TextBox_Ymin_T3.Text)
            Else
                T3_y_min_abs = 0
            End If
            If TextBox_Ymax_T3.Text <> "" Then
                T3_y_max_abs = CDbl(TextBox_Ymax_T3.Text)
            Else
                T3_y_max_abs = fmax_value + 1
                T3_y_max_abs = T3_y_max_abs + (T3_y_max_abs * 0.05)
            End If
            ' A reversed pair is swapped rather than rejected. Ymin 50 with the default ceiling of
            ' 22.05 becomes an axis from 22.05 to 50.
            If T3_y_min_abs > T3_y_max_abs Then
                temp = T3_y_max_abs
                T3_y_max_abs = T3_y_min_abs
                T3_y_min_abs = temp
            End If


            'Add series
            Chart_T3.Series("T3_CHA").Points.Clear()
            ' Both limits are rounded to two decimals before they are applied, so the markers
            ' drawn at T3_y_min_abs and T3_y_max_abs can sit slightly outside a limit that was
            ' rounded inward.
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.Minimum = Math.Round(T3_y_min_abs, 2)
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.Maximum = Math.Round(T3_y_max_abs, 2)
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MajorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MinorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MajorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MinorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.LabelStyle.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.IntervalAutoMode = True
            ' User cursor and selection on X let the operator pick a time range on the plot.
            ' Nothing in this method reads that selection back.
            Chart_T3.ChartAreas("ChartArea_T3").CursorX.IsUserEnabled = True
            Chart_T3.ChartAreas("ChartArea_T3").CursorX.IsUserSelectionEnabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T3.ChartAreas("ChartArea_T3").Visible = True

            'UPDATE LINE SUMMARY
            dt_T3_SUMMARY.Clear()

            'DRAW 15 LINES BEFORE
            For i = 15 To 1 Step -1
                ' The loop counts down from 15 to 1 so the lead-in points are added in time order.
                ' Existing rows are plotted baseline-corrected at negative times before the start.
                ' Missing rows are made up at -i times the time step after the start row, with
                ' value 0. With start row 3 and a step of 0.01, i = 15 to 4 give made-up points at
                ' -0.15 to -0.04, then rows 0 to 2 follow.
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T3.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T3.Rows(f_start_position - i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHA").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHA").ToolTip = "#VALX : #VALY"

                    ' dt_T3_SUMMARY receives the same rounded x, y pairs as the series, in the
                    ' same order, so the summary grid mirrors the plotted curve. The START and END
                    ' marker points are not copied into it.
                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    ' The made-up spacing reads the row after the start, which exists because the
                    ' check above ensured the end lies past the start.
                    x = -i * (Double.Parse(dt_T3.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHA").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHA").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next i

            'DRAW VERTICAL LINES FOR START AND END POSITION
            x = Double.Parse(dt_T3.Rows(f_start_position).Item(1)) - f_start_time
            y = T3_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            ' Two points at the same x, one at the axis floor and one at the ceiling, form a
            ' vertical start marker. Its x is 0 whenever f_start_time was read from the start row
            ' itself.
            Chart_T3.Series("START").Points.AddXY(x, y)
            x = Double.Parse(dt_T3.Rows(f_start_position).Item(1)) - f_start_time
            y = T3_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("START").Points.AddXY(x, y)


            'DRAW POINTS FROM START TO END
            For i As Integer = f_start_position To f_end_position
                ' Points across the span are baseline-corrected with the reading from the row
                ' before the start. The first plotted value therefore shows the rise already made
                ' at the start row.
                x = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T3.Rows(i).Item(2)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T3.Series("T3_CHA").Points.AddXY(x, y)

                'Fix tooltip
                Chart_T3.Series("T3_CHA").ToolTip = "#VALX : #VALY"

                dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
            Next i

            'DRAW VERTICAL LINES FOR START AND END POSITION
            x = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            y = T3_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            ' The end marker is drawn at the end row's time measured from the start, which matches
            ' the Tburn value before rounding.
            Chart_T3.Series("END").Points.AddXY(x, y)
            x = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            y = T3_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("END").Points.AddXY(x, y)

            'ADD LAST LINES
            'DRAW 15 LINES AFTER
            For i = 1 To 15 Step 1
                ' Up to 15 rows after the end are plotted as they are. Past the table's last row,
                ' made-up points at value 0 continue from the end time. With an end time of 2.5, a
                ' step of 0.01 and only three rows left, i = 4 to 15 are placed at 2.54 to 2.65.
                If f_end_position + i <= dt_T3.Rows.Count - 1 Then
                    x = Double.Parse(dt_T3.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T3.Rows(f_end_position + i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHA").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHA").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    ' The spacing of the made-up tail is the time step at the start row, not at
                    ' the end row, so the tail's point spacing matches the start of the run.
                    x = (Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time) + (i * (Double.Parse(dt_T3.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position + 0).Item(1))))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHA").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHA").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next i


            'Update CheckBox SUMMARY to ON (to update the grid on summary tab)
            CheckBox_T3_SUMMARY.Checked = False
            ' CheckedChanged is raised only when the value changes. Setting the box to False and
            ' then True therefore raises it even if it was already checked, so the summary tab
            ' rebuilds from the new dt_T3_SUMMARY.
            CheckBox_T3_SUMMARY.Checked = True

        End If

        'Channel B
        If CheckBox_CHB_T3.Checked = True Then

            'FIND Xmin and Xmax
            x_min = 1
            ' Channel B repeats channel A's steps on column 3, with the same search order and
            ' overrides. When channel A ran earlier in this call, its write-back has already
            ' filled the Xmin and Xmax boxes. Those boxes then override B's own searches, so B is
            ' measured over A's span with B's own baseline.
            x_max = dt_T3.Rows.Count - 1

            'Find the Starting position
            If CheckBox_INCREMENTAL_T3.Checked = True Then
                If TextBox_INCREMENTS_T3.Text = 2 Then
                    ' As for channel A, only the block matching the increments number runs. The
                    ' window never reaches the final row, and a table with no matching rise leaves
                    ' the start fields as they were.
                    For i As Integer = x_min - 1 To x_max - 2
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        If y1 < y2 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 3 Then
                    For i As Integer = x_min - 1 To x_max - 3
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        y3 = dt_T3.Rows(i + 2).Item(3)
                        If y1 < y2 And y2 < y3 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 4 Then
                    For i As Integer = x_min - 1 To x_max - 4
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        y3 = dt_T3.Rows(i + 2).Item(3)
                        y4 = dt_T3.Rows(i + 3).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 5 Then
                    For i As Integer = x_min - 1 To x_max - 5
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        y3 = dt_T3.Rows(i + 2).Item(3)
                        y4 = dt_T3.Rows(i + 3).Item(3)
                        y5 = dt_T3.Rows(i + 4).Item(3)
                        ' Readings are compared as they come from the table cells. The start and
                        ' baseline fields are set with Double.Parse on column 3, matching the
                        ' column used for the comparison.
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 6 Then
                    For i As Integer = x_min - 1 To x_max - 6
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        y3 = dt_T3.Rows(i + 2).Item(3)
                        y4 = dt_T3.Rows(i + 3).Item(3)
                        y5 = dt_T3.Rows(i + 4).Item(3)
                        y6 = dt_T3.Rows(i + 5).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 7 Then
                    For i As Integer = x_min - 1 To x_max - 7
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        y3 = dt_T3.Rows(i + 2).Item(3)
                        y4 = dt_T3.Rows(i + 3).Item(3)
                        y5 = dt_T3.Rows(i + 4).Item(3)
                        y6 = dt_T3.Rows(i + 5).Item(3)
                        y7 = dt_T3.Rows(i + 6).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 8 Then
                    For i As Integer = x_min - 1 To x_max - 8
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        y3 = dt_T3.Rows(i + 2).Item(3)
                        y4 = dt_T3.Rows(i + 3).Item(3)
                        y5 = dt_T3.Rows(i + 4).Item(3)
                        y6 = dt_T3.Rows(i + 5).Item(3)
                        y7 = dt_T3.Rows(i + 6).Item(3)
                        y8 = dt_T3.Rows(i + 7).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 9 Then
                    For i As Integer = x_min - 1 To x_max - 9
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        y3 = dt_T3.Rows(i + 2).Item(3)
                        y4 = dt_T3.Rows(i + 3).Item(3)
                        y5 = dt_T3.Rows(i + 4).Item(3)
                        y6 = dt_T3.Rows(i + 5).Item(3)
                        y7 = dt_T3.Rows(i + 6).Item(3)
                        y8 = dt_T3.Rows(i + 7).Item(3)
                        y9 = dt_T3.Rows(i + 8).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
                If TextBox_INCREMENTS_T3.Text = 10 Then
                    For i As Integer = x_min - 1 To x_max - 10
                        y1 = dt_T3.Rows(i + 0).Item(3)
                        y2 = dt_T3.Rows(i + 1).Item(3)
                        y3 = dt_T3.Rows(i + 2).Item(3)
                        y4 = dt_T3.Rows(i + 3).Item(3)
                        y5 = dt_T3.Rows(i + 4).Item(3)
                        y6 = dt_T3.Rows(i + 5).Item(3)
                        y7 = dt_T3.Rows(i + 6).Item(3)
                        y8 = dt_T3.Rows(i + 7).Item(3)
                        y9 = dt_T3.Rows(i + 8).Item(3)
                        y10 = dt_T3.Rows(i + 9).Item(3)
                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                            End If
                            Exit For
                        End If
                    Next i
                End If
            End If

            'Find the Starting position if Force is greater than the Absolute waiver 
            'OR
            If CheckBox_WAIVER_T3.Checked = True Then
                waiver = Double.Parse(TextBox_WAIVER_T3.Text)
                ' The waiver threshold for channel B is measured from row 0 of column 3. A match
                ' replaces any start found by the window search above.
                For i As Integer = x_min - 1 To x_max
                    y1 = dt_T3.Rows(i + 0).Item(3)
                    If y1 - dt_T3.Rows(0).Item(3) >= waiver Then
                        f_start_position = i
                        f_start_time = Double.Parse(dt_T3.Rows(i).Item(1))
                        If f_start_position >= 1 Then
                            f_start_value = Double.Parse(dt_T3.Rows(i - 1).Item(3))
                        Else
                            f_start_value = Double.Parse(dt_T3.Rows(i).Item(3))
                        End If
                        Exit For
                    End If
                Next i
            End If

            'Find the Starting position from the MIN textbox (if given)
            If TextBox_Xmin_T3.Text <> "" Then
                ' A number in Xmin, typed or written back by an earlier block, replaces both
                ' searches. The baseline is still read from column 3 of the row before that start.
                f_start_position = Double.Parse(TextBox_Xmin_T3.Text)
                f_start_time = Double.Parse(dt_T3.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T3.Rows(f_start_position - 1).Item(3))
                Else
                    f_start_value = Double.Parse(dt_T3.Rows(f_start_position).Item(3))
                End If
            End If

            'Find the End position
            'Steady state time
            f_end_position = f_start_position
            If CheckBox_INCREMENTAL_T3.Checked = True Then
                steady_state = Double.Parse(TextBox_STEADY_STATE_T3.Text)
                ' The end test for B compares column 3 with B's own baseline. The time check uses
                ' the start time fixed above.
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T3.Rows(i).Item(3))
                    f_end_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                    If y1 <= f_start_value And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next i
            End If
            'OR
            'Waiver
            If CheckBox_WAIVER_T3.Checked = True Then
                waiver = Double.Parse(TextBox_WAIVER_T3.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T3.Text)
                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T3.Rows(i).Item(3)) - f_start_value
                    f_end_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                    ' The waiver end for B needs the corrected reading at or below the waiver
                    ' after steady_state has passed. A miss keeps the incremental end, or the
                    ' start if that search also failed.
                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next i
            End If

            'Find the END position from the MAX textbox (if given)
            If TextBox_Xmax_T3.Text <> "" Then
                ' An Xmax entry overrides B's searched end and recomputes the burn time from that
                ' row.
                f_end_position = Double.Parse(TextBox_Xmax_T3.Text)
                f_end_time = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            End If

            'CHECK IF START AND END POSITION CAN BEE DETECTED
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            'FIND Fmax
            fmax_value = -1000000000
            For i As Integer = f_start_position To f_end_position
                If Double.Parse(dt_T3.Rows(i).Item(3)) - f_start_value > fmax_value Then
                    fmax_value = Double.Parse(dt_T3.Rows(i).Item(3)) - f_start_value
                    fmax_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                End If
            Next i

            'FIND Favg
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T3.Rows(i).Item(3)) - f_start_value)
            Next i
            ' As for channel A, the sum over end - start + 1 rows is divided by end - start.
            favg = favg / (f_end_position - f_start_position)

            'FIND ITO
            ito = 0
            For i As Integer = f_start_position To f_end_position - 1
                ' The trapezoid sum uses column 3, corrected by B's baseline, over the same time
                ' steps from column 1.
                ito = ito + (((Double.Parse(dt_T3.Rows(i).Item(3)) - f_start_value) + Double.Parse(dt_T3.Rows(i + 1).Item(3)) - f_start_value) / 2) * (Double.Parse(dt_T3.Rows(i + 1).Item(1)) - Double.Parse(dt_T3.Rows(i).Item(1)))
            Next i

            'calculate all necessary values
            If TextBox_MGR_T3.Text <> "" Then
                mgr = CDbl(TextBox_MGR_T3.Text)
            Else
                If f_start_position >= 1 Then
                    mgr_start = Double.Parse(dt_T3.Rows(f_start_position - 1).Item(3))
                Else
                    mgr_start = Double.Parse(dt_T3.Rows(f_start_position).Item(3))
                End If
                ' The mass fallback reads column 3 at the furthest available row among end+0 to
                ' end+5 and end+10, by the same overwrite sequence as channel A.
                If f_end_position + 0 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 0).Item(3))
                End If
                If f_end_position + 1 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 1).Item(3))
                End If
                If f_end_position + 2 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 2).Item(3))
                End If
                If f_end_position + 3 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 3).Item(3))
                End If
                If f_end_position + 4 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 4).Item(3))
                End If
                If f_end_position + 5 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 5).Item(3))
                End If
                If f_end_position + 10 <= dt_T3.Rows.Count - 1 Then
                    mgr_end = Double.Parse(dt_T3.Rows(f_end_position + 10).Item(3))
                End If
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If
            ' B's results overwrite the shared fields and labels, so when both A and B are
            ' checked, only B's figures remain on screen.
            isp = ito / (mgr * 0.00980665002864)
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

            'Update Textboxes for Start and End position
            TextBox_Xmin_T3.Text = f_start_position.ToString()
            TextBox_Xmax_T3.Text = f_end_position.ToString()

            'Round values
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            Label_Fmax_T3.Text = "Fmax=" + fmax_value.ToString() + " N"
            Label_TFmax_T3.Text = "Tfmax=" + fmax_time.ToString() + " sec"
            Label_Favg_T3.Text = "Favg=" + favg.ToString() + " N"
            Label_Tburn_T3.Text = "Tburn=" + tburn.ToString() + " sec"
            Label_Isp_T3.Text = "Isp=" + isp.ToString() + " sec"
            Label_Ito_T3.Text = "Ito=" + ito.ToString() + " N·s"
            Label_Mgr_T3.Text = "Mgr=" + mgr.ToString() + " gr"
            Label_CLASS_T3.Text = "CLASS " + motor_class
            Label_M_LEVEL_T3.Text = motor_level

            Label_Fmax_T3.Visible = True
            Label_TFmax_T3.Visible = True
            Label_Favg_T3.Visible = True
            Label_Tburn_T3.Visible = True
            Label_Isp_T3.Visible = True
            Label_Ito_T3.Visible = True
            Label_Mgr_T3.Visible = True
            Label_CLASS_T3.Visible = True
            Label_M_LEVEL_T3.Visible = True

            'On Summary
            Label_Fmax_T3_SUMMARY.Text = "Fmax=" + fmax_value.ToString() + " N"
            Label_Favg_T3_SUMMARY.Text = "Favg=" + favg.ToString() + " N"
            Label_Ito_T3_SUMMARY.Text = "Ito=" + ito.ToString() + " N·s"
            Label_Isp_T3_SUMMARY.Text = "Isp=" + isp.ToString() + " sec"
            Label_Tburn_T3_SUMMARY.Text = "Tburn=" + tburn.ToString() + " sec"
            Label_Mgr_T3_SUMMARY.Text = "Mgr=" + mgr.ToString() + " gr"

            Label_Fmax_T3_SUMMARY.Visible = True
            Label_Favg_T3_SUMMARY.Visible = True
            Label_Ito_T3_SUMMARY.Visible = True
            Label_Isp_T3_SUMMARY.Visible = True
            Label_Tburn_T3_SUMMARY.Visible = True
            Label_Mgr_T3_SUMMARY.Visible = True

            'Y axis MIN and MAX value
            If TextBox_Ymin_T3.Text <> "" Then
                T3_y_min_abs = CDbl(TextBox_Ymin_T3.Text)
            Else
                T3_y_min_abs = 0
            End If
            If TextBox_Ymax_T3.Text <> "" Then
                T3_y_max_abs = CDbl(TextBox_Ymax_T3.Text)
            Else
                ' The default ceiling again follows the rounded peak, here B's: (fmax + 1) × 1.05.
                T3_y_max_abs = fmax_value + 1
                T3_y_max_abs = T3_y_max_abs + (T3_y_max_abs * 0.05)
            End If
            If T3_y_min_abs > T3_y_max_abs Then
                temp = T3_y_max_abs
                T3_y_max_abs = T3_y_min_abs
                T3_y_min_abs = temp
            End If


            'Add series
            Chart_T3.Series("T3_CHB").Points.Clear()
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.Minimum = Math.Round(T3_y_min_abs, 2)
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.Maximum = Math.Round(T3_y_max_abs, 2)
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MajorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MinorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MajorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MinorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.LabelStyle.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").CursorX.IsUserEnabled = True
            Chart_T3.ChartAreas("ChartArea_T3").CursorX.IsUserSelectionEnabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T3.ChartAreas("ChartArea_T3").Visible = True

            'UPDATE LINE SUMMARY
            dt_T3_SUMMARY.Clear()

            'DRAW 15 LINES BEFORE
            For i = 15 To 1 Step -1
                ' The lead-in for B is corrected by B's baseline. Made-up points at value 0 fill
                ' in where fewer than 15 rows precede the start.
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T3.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T3.Rows(f_start_position - i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHB").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHB").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    ' The made-up spacing again comes from the interval between the start row and
                    ' the row after it.
                    x = -i * (Double.Parse(dt_T3.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHB").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHB").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next i

            'DRAW VERTICAL LINES FOR START AND END POSITION
            x = Double.Parse(dt_T3.Rows(f_start_position).Item(1)) - f_start_time
            y = T3_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            ' B adds a second pair of start-marker points to the START series, which still holds
            ' channel A's pair if A ran in this call.
            Chart_T3.Series("START").Points.AddXY(x, y)
            x = Double.Parse(dt_T3.Rows(f_start_position).Item(1)) - f_start_time
            y = T3_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("START").Points.AddXY(x, y)


            'DRAW POINTS FROM START TO END
            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T3.Rows(i).Item(3)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T3.Series("T3_CHB").Points.AddXY(x, y)

                'Fix tooltip
                Chart_T3.Series("T3_CHB").ToolTip = "#VALX : #VALY"

                dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
            Next i

            'DRAW VERTICAL LINES FOR START AND END POSITION
            x = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            y = T3_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("END").Points.AddXY(x, y)
            x = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            y = T3_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("END").Points.AddXY(x, y)

            'ADD LAST LINES
            'DRAW 15 LINES AFTER
            For i = 1 To 15 Step 1
                ' The tail after B's end uses real rows where they exist and made-up zero-valued
                ' points past the last row.
                If f_end_position + i <= dt_T3.Rows.Count - 1 Then
                    x = Double.Parse(dt_T3.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T3.Rows(f_end_position + i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHB").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHB").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    x = (Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time) + (i * (Double.Parse(dt_T3.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position + 0).Item(1))))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHB").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHB").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next i


            'Update CheckBox SUMMARY to ON (to update the grid on summary tab)
            CheckBox_T3_SUMMARY.Checked = False
            ' The toggle rebuilds the summary from dt_T3_SUMMARY, which now holds only channel B's
            ' points, since this block cleared it.
            CheckBox_T3_SUMMARY.Checked = True

        End If

        'Channel C
        If CheckBox_CHC_T3.Checked = True Then

            'FIND Xmin and Xmax
            x_min = 1
            ' Channel C does no automatic detection. Its span comes only from the Xmin and Xmax
            ' boxes, or from whatever earlier blocks or calls left in the shared position fields
            ' when a box is empty. f_start_time is re-read only when Xmin has text.
            x_max = dt_T3.Rows.Count - 1

            'CheckBox_INCREMENTAL U ASFALEIA DEN LE ME KOITAS

            'Find the Starting position from the MIN textbox (if given)
            If TextBox_Xmin_T3.Text <> "" Then
                f_start_position = Double.Parse(TextBox_Xmin_T3.Text)
                f_start_time = Double.Parse(dt_T3.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T3.Rows(f_start_position - 1).Item(4))
                Else
                    f_start_value = Double.Parse(dt_T3.Rows(f_start_position).Item(4))
                End If
            End If

            'Find the END position from the MAX textbox (if given)
            If TextBox_Xmax_T3.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T3.Text)
                ' With an empty Xmax, f_end_position and f_end_time keep the values from the last
                ' block or call that set them.
                f_end_time = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            End If

            'CHECK IF START AND END POSITION CAN BEE DETECTED
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                ' An empty or reversed span ends the method here as well, skipping channel T.
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            'FIND Fmax
            fmax_value = -1000000000
            For i As Integer = f_start_position To f_end_position
                ' Channel C is measured on raw column 4 readings, with no baseline subtracted, so
                ' the maximum is an absolute value.
                If Double.Parse(dt_T3.Rows(i).Item(4)) > fmax_value Then
                    fmax_value = Double.Parse(dt_T3.Rows(i).Item(4))
                    fmax_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                End If
            Next i

            'FIND Favg
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T3.Rows(i).Item(4))
            Next i
            ' Here the sum is divided by the row count. Start 10 and end 20 sum 11 readings and
            ' divide by 11.
            favg = favg / (f_end_position - f_start_position + 1)


            'Round values
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' The force labels are reused with channel C captions and no unit. Isp, Ito, Mgr,
            ' Tburn, class and level are not rewritten, so on this tab they keep their earlier
            ' text and visibility.
            Label_Fmax_T3.Text = "CHCmax=" + fmax_value.ToString()
            Label_TFmax_T3.Text = "TCHCmax=" + fmax_time.ToString() + " sec"
            Label_Favg_T3.Text = "CHCavg=" + favg.ToString()

            Label_Fmax_T3.Visible = True
            Label_TFmax_T3.Visible = True
            Label_Favg_T3.Visible = True

            'On Summary
            Label_Fmax_T3_SUMMARY.Text = "CHCmax=" + fmax_value.ToString()
            ' On the summary tab the time of the maximum goes into the Ito label and the average
            ' into the Tburn label. The Favg, Isp and Mgr summary labels are left as they were.
            Label_Ito_T3_SUMMARY.Text = "TCHCmax=" + fmax_time.ToString() + " sec"
            Label_Tburn_T3_SUMMARY.Text = "CHCavg=" + favg.ToString()

            Label_Fmax_T3_SUMMARY.Visible = True
            Label_Ito_T3_SUMMARY.Visible = True
            Label_Tburn_T3_SUMMARY.Visible = True

            'Y axis MIN and MAX value
            If TextBox_Ymin_T3.Text <> "" Then
                ' An empty Ymin leaves T3_y_min_abs unchanged here. It keeps 0 or a typed value
                ' from an earlier block, or the axis minimum read back at the end of an earlier C
                ' or T block.
                T3_y_min_abs = CDbl(TextBox_Ymin_T3.Text)
            Else
            End If
            If TextBox_Ymax_T3.Text <> "" Then
                T3_y_max_abs = CDbl(TextBox_Ymax_T3.Text)
            Else
                T3_y_max_abs = fmax_value + 1
                T3_y_max_abs = T3_y_max_abs + (T3_y_max_abs * 0.05)
            End If
            If T3_y_min_abs > T3_y_max_abs Then
                temp = T3_y_max_abs
                T3_y_max_abs = T3_y_min_abs
                T3_y_min_abs = temp
            End If

            'Add series
            Chart_T3.Series("T3_CHC").Points.Clear()
            ' Only the axis maximum is set for channel C. The minimum stays at whatever the chart
            ' already had, which may differ from T3_y_min_abs used for the markers below.
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.Maximum = Math.Round(T3_y_max_abs, 2)
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MajorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MinorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MajorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MinorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.LabelStyle.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").CursorX.IsUserEnabled = True
            Chart_T3.ChartAreas("ChartArea_T3").CursorX.IsUserSelectionEnabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T3.ChartAreas("ChartArea_T3").Visible = True

            'UPDATE LINE SUMMARY
            dt_T3_SUMMARY.Clear()

            'DRAW 15 LINES BEFORE
            For i = 15 To 1 Step -1
                ' The lead-in plots raw column 4 values at times before the start.
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T3.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T3.Rows(f_start_position - i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHC").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHC").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    x = -i * (Double.Parse(dt_T3.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position + 0).Item(1)))
                    ' Made-up lead-in points repeat the reading at the start row, so the curve
                    ' runs flat into the span rather than dropping to 0 as it does for A and B.
                    y = Double.Parse(dt_T3.Rows(f_start_position - 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHC").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHC").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next i

            'DRAW VERTICAL LINES FOR START AND END POSITION
            x = Double.Parse(dt_T3.Rows(f_start_position).Item(1)) - f_start_time
            ' The START marker's lower end uses T3_y_min_abs, not the chart's current minimum, so
            ' the marker can stop short of the axis floor or extend below it.
            y = T3_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("START").Points.AddXY(x, y)
            x = Double.Parse(dt_T3.Rows(f_start_position).Item(1)) - f_start_time
            y = T3_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("START").Points.AddXY(x, y)


            'DRAW POINTS FROM START TO END
            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                ' Span points are raw column 4 readings, matching the values used for the maximum
                ' and average above.
                y = Double.Parse(dt_T3.Rows(i).Item(4))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T3.Series("T3_CHC").Points.AddXY(x, y)

                'Fix tooltip
                Chart_T3.Series("T3_CHC").ToolTip = "#VALX : #VALY"

                dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
            Next i

            'DRAW VERTICAL LINES FOR START AND END POSITION
            x = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            y = T3_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("END").Points.AddXY(x, y)
            x = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            y = T3_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("END").Points.AddXY(x, y)

            'ADD LAST LINES
            'DRAW 15 LINES AFTER
            For i = 1 To 15 Step 1
                If f_end_position + i <= dt_T3.Rows.Count - 1 Then
                    x = Double.Parse(dt_T3.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T3.Rows(f_end_position + i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHC").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHC").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    x = (Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time) + (i * (Double.Parse(dt_T3.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position + 0).Item(1))))
                    ' Made-up tail points repeat the reading at the end row, so the curve stays
                    ' level past the last row of the table.
                    y = Double.Parse(dt_T3.Rows(f_end_position + 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHC").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHC").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next i

            'Update CheckBox SUMMARY to ON (to update the grid on summary tab)
            CheckBox_T3_SUMMARY.Checked = False
            CheckBox_T3_SUMMARY.Checked = True
            ' Reading the axis minimum back stores the floor the chart actually shows. The next C
            ' or T block, or a later call with an empty Ymin, then starts from that value.
            T3_y_min_abs = Chart_T3.ChartAreas("ChartArea_T3").AxisY.Minimum

        End If

        'T3_CHT
        If CheckBox_CHT_T3.Checked = True Then

            'FIND Xmin and Xmax
            x_min = 1
            ' Channel T works like channel C on column 5, taking its span from the boxes or the
            ' shared fields. When C ran first in the same call, T inherits C's span and
            ' T3_y_min_abs as read back from the axis.
            x_max = dt_T3.Rows.Count - 1

            'CheckBox_INCREMENTAL U ASFALEIA DEN LE ME KOITAS

            'Find the Starting position from the MIN textbox (if given)
            If TextBox_Xmin_T3.Text <> "" Then
                f_start_position = Double.Parse(TextBox_Xmin_T3.Text)
                f_start_time = Double.Parse(dt_T3.Rows(f_start_position).Item(1))
                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T3.Rows(f_start_position - 1).Item(5))
                Else
                    f_start_value = Double.Parse(dt_T3.Rows(f_start_position).Item(5))
                End If
            End If

            'Find the END position from the MAX textbox (if given)
            If TextBox_Xmax_T3.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T3.Text)
                ' An Xmax entry sets the end row and measures the time to it from the start time
                ' currently held.
                f_end_time = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            End If

            'CHECK IF START AND END POSITION CAN BEE DETECTED
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            'FIND Fmax
            fmax_value = -1000000000
            For i As Integer = f_start_position To f_end_position
                ' The maximum for channel T is a raw column 5 reading, and its time is measured
                ' from the start time.
                If Double.Parse(dt_T3.Rows(i).Item(5)) > fmax_value Then
                    fmax_value = Double.Parse(dt_T3.Rows(i).Item(5))
                    fmax_time = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                End If
            Next i

            'FIND Favg
            favg = 0
            For i As Integer = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T3.Rows(i).Item(5))
            Next i
            ' The average divides by the row count, as for channel C.
            favg = favg / (f_end_position - f_start_position + 1)


            'Round values
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' Channel T's results are labelled with a C unit and overwrite any channel C or force
            ' text in the same labels.
            Label_Fmax_T3.Text = "Tmax=" + fmax_value.ToString() + " C"
            Label_TFmax_T3.Text = "TTmax=" + fmax_time.ToString() + " sec"
            Label_Favg_T3.Text = "Tavg=" + favg.ToString() + " C"

            Label_Fmax_T3.Visible = True
            Label_TFmax_T3.Visible = True
            Label_Favg_T3.Visible = True

            'On Summary
            Label_Fmax_T3_SUMMARY.Text = "Tmax=" + fmax_value.ToString() + " C"
            ' As for channel C, the summary puts the time of the maximum in the Ito label and the
            ' average in the Tburn label.
            Label_Ito_T3_SUMMARY.Text = "TTmax=" + fmax_time.ToString() + " sec"
            Label_Tburn_T3_SUMMARY.Text = "Tavg=" + favg.ToString() + " C"

            Label_Fmax_T3_SUMMARY.Visible = True
            Label_Ito_T3_SUMMARY.Visible = True
            Label_Tburn_T3_SUMMARY.Visible = True

            'Y axis MIN and MAX value
            If TextBox_Ymin_T3.Text <> "" Then
                ' An empty Ymin again keeps the previous T3_y_min_abs, which after a channel C
                ' block in this call is the axis minimum read back there.
                T3_y_min_abs = CDbl(TextBox_Ymin_T3.Text)
            Else
            End If
            If TextBox_Ymax_T3.Text <> "" Then
                T3_y_max_abs = CDbl(TextBox_Ymax_T3.Text)
            Else
                T3_y_max_abs = fmax_value + 1
                T3_y_max_abs = T3_y_max_abs + (T3_y_max_abs * 0.05)
            End If
            If T3_y_min_abs > T3_y_max_abs Then
                temp = T3_y_max_abs
                T3_y_max_abs = T3_y_min_abs
                T3_y_min_abs = temp
            End If

            'Add series
            Chart_T3.Series("T3_CHT").Points.Clear()
            ' Only the maximum is applied, so the Y floor stays as the chart last had it, shared
            ' with any other channel drawn in this call.
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.Maximum = Math.Round(T3_y_max_abs, 2)
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MajorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.MinorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MajorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.MinorGrid.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.LabelStyle.Enabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.IntervalAutoMode = True
            Chart_T3.ChartAreas("ChartArea_T3").CursorX.IsUserEnabled = True
            Chart_T3.ChartAreas("ChartArea_T3").CursorX.IsUserSelectionEnabled = True
            Chart_T3.ChartAreas("ChartArea_T3").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T3.ChartAreas("ChartArea_T3").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T3.ChartAreas("ChartArea_T3").Visible = True

            'UPDATE LINE SUMMARY
            dt_T3_SUMMARY.Clear()

            'DRAW 15 LINES BEFORE
            For i = 15 To 1 Step -1
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T3.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T3.Rows(f_start_position - i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHT").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHT").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    x = -i * (Double.Parse(dt_T3.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position + 0).Item(1)))
                    ' Made-up lead-in points repeat the start row's column 5 reading to keep the
                    ' curve level before the span.
                    y = Double.Parse(dt_T3.Rows(f_start_position - 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHT").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHT").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next i

            'DRAW VERTICAL LINES FOR START AND END POSITION
            x = Double.Parse(dt_T3.Rows(f_start_position).Item(1)) - f_start_time
            y = T3_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("START").Points.AddXY(x, y)
            x = Double.Parse(dt_T3.Rows(f_start_position).Item(1)) - f_start_time
            y = T3_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            ' The START series gains one more pair of points here, so with several channels
            ' checked the chart shows one start marker per block that ran.
            Chart_T3.Series("START").Points.AddXY(x, y)


            'DRAW POINTS FROM START TO END
            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T3.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T3.Rows(i).Item(5))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T3.Series("T3_CHT").Points.AddXY(x, y)

                'Fix tooltip
                Chart_T3.Series("T3_CHT").ToolTip = "#VALX : #VALY"

                dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
            Next i

            'DRAW VERTICAL LINES FOR START AND END POSITION
            x = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            y = T3_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("END").Points.AddXY(x, y)
            x = Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time
            y = T3_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T3.Series("END").Points.AddXY(x, y)

            'ADD LAST LINES
            'DRAW 15 LINES AFTER
            For i = 1 To 15 Step 1
                If f_end_position + i <= dt_T3.Rows.Count - 1 Then
                    x = Double.Parse(dt_T3.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T3.Rows(f_end_position + i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHT").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHT").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    x = (Double.Parse(dt_T3.Rows(f_end_position).Item(1)) - f_start_time) + (i * (Double.Parse(dt_T3.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T3.Rows(f_start_position + 0).Item(1))))
                    ' Made-up tail points repeat the end row's column 5 reading.
                    y = Double.Parse(dt_T3.Rows(f_end_position + 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T3.Series("T3_CHT").Points.AddXY(x, y)

                    'Fix tooltip
                    Chart_T3.Series("T3_CHT").ToolTip = "#VALX : #VALY"

                    dt_T3_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next i

            'Update CheckBox SUMMARY to ON (to update the grid on summary tab)
            CheckBox_T3_SUMMARY.Checked = False
            CheckBox_T3_SUMMARY.Checked = True
            ' The read-back leaves T3_y_min_abs equal to the axis floor the chart shows. The next
            ' call uses it as the floor for C or T when Ymin is empty, until channel A or B resets
            ' it.
            T3_y_min_abs = Chart_T3.ChartAreas("ChartArea_T3").AxisY.Minimum

        End If

    End Sub

End Class
