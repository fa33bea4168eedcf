Imports System.IO.Ports
Partial Public Class GARVEVEL_APP
    Inherits Form

    ''' <summary>
    ''' Analyses offline test-stand data held in dt_T1. Column 1 is time and columns 2 to 5 are
    ''' channels CHA, CHB, CHC and CHT. Each checked channel is handled in turn. CHA and CHB get
    ''' burn detection, thrust, impulse, mass, Isp and motor class. CHC and CHT only get maximum and
    ''' average over the range taken from the Xmin and Xmax boxes.
    ''' </summary>
    Public Sub PlotOffLine_T1()
        ' The area stays hidden while series are rebuilt. It remains hidden if a section exits
        ' before showing it again.
        Chart_T1.ChartAreas("ChartArea_T1").Visible = False

        HideLabels_T1()

        ' All four series are cleared even when unchecked, so curves from a previous run do not
        ' linger.
        Chart_T1.Series("T1_CHA").Points.Clear()
        Chart_T1.Series("T1_CHB").Points.Clear()
        Chart_T1.Series("T1_CHC").Points.Clear()
        Chart_T1.Series("T1_CHT").Points.Clear()

        ' Only the T1_SUMMARY series of Chart_SUMMARY is cleared here. This method never adds
        ' points to it. Each section instead refills dt_T1_SUMMARY and toggles
        ' CheckBox_T1_SUMMARY.
        Chart_SUMMARY.Series("T1_SUMMARY").Points.Clear()

        ' The summary labels start hidden. Each section shows only the ones it fills, so with only
        ' CHC or CHT checked the Favg, Isp and Mgr summary labels stay hidden.
        Label_Fmax_T1_SUMMARY.Visible = False
        Label_Favg_T1_SUMMARY.Visible = False
        Label_Ito_T1_SUMMARY.Visible = False
        Label_Isp_T1_SUMMARY.Visible = False
        Label_Tburn_T1_SUMMARY.Visible = False
        Label_Mgr_T1_SUMMARY.Visible = False


        ' START and END are cleared only here, not per channel. Every checked channel therefore
        ' adds its own pair of marker points.
        Chart_T1.Series("START").Points.Clear()
        Chart_T1.Series("END").Points.Clear()

        ' CHA section: values come from column 2 and times from column 1. The steps run in order:
        ' start search, end search, range check, statistics, mass and Isp, class, labels, axis
        ' setup, then plotting. Each step writes shared fields such as f_start_position, and the
        ' later sections read them.
        If CheckBox_CHA_T1.Checked = True Then

            ' With x_min at 1, the searches begin at row x_min - 1, which is row 0.
            x_min = 1
            ' x_max is the index of the last row. Example: a table of 500 rows gives x_max = 499.
            x_max = dt_T1.Rows.Count - 1

            ' Incremental mode looks for a run of rising samples. The count in
            ' TextBox_INCREMENTS_T1 selects one of the blocks below. Each block is the same search
            ' with a different window length.
            If CheckBox_INCREMENTAL_T1.Checked = True Then

                ' Text is compared with a number through late binding, so "3" matches 3 but
                ' non-numeric text throws a cast error. Only counts from 2 to 10 are handled. Any
                ' other count matches no block, and f_start_position keeps whatever it held
                ' before.
                If TextBox_INCREMENTS_T1.Text = 2 Then
                    ' Start is the first row that begins a run of N strictly rising samples. The
                    ' upper bound x_max - N keeps i + N - 1 inside the table. Example with N = 3:
                    ' values 5, 5, 6, 7 give a start at index 1 and a baseline of 5.
                    For i As Integer = x_min - 1 To x_max - 2
                        ' Only the value column is compared while searching. The time column is
                        ' read only once a start has been found.
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)

                        ' The comparison is strict, so two equal samples do not count as a rise,
                        ' and a flat baseline never triggers a start. Example: 4, 4 does not
                        ' qualify; 4, 5 does.
                        If y1 < y2 Then
                            ' If no pair in the table rises, the loop ends without assigning this.
                            ' f_start_position, f_start_time and f_start_value then keep the
                            ' values from an earlier section or run.
                            f_start_position = i
                            ' This is the absolute time of the start row. Every later time in this
                            ' section is measured from it, including Tfmax, Tburn and all plotted
                            ' x values.
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            ' The baseline is the sample just before the start, so thrust is
                            ' measured from the level before the rise. Row 0 has no earlier
                            ' sample, so the start sample itself is used there.
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            ' Leaving here keeps the first qualifying window, so any later rise in
                            ' the recording is ignored.
                            Exit For
                        End If
                    Next
                End If

                ' Three-sample window. The loop stops at x_max - 3, so the last row read is x_max
                ' - 1, and row x_max never enters the window.
                If TextBox_INCREMENTS_T1.Text = 3 Then
                    For i As Integer = x_min - 1 To x_max - 3
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)
                        y3 = dt_T1.Rows(i + 2).Item(2)

                        ' VB's And evaluates every comparison rather than stopping at the first
                        ' false one, so all cells are compared on each pass. Example: 1, 2, 2
                        ' fails on the second comparison.
                        If y1 < y2 And y2 < y3 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            Exit For
                        End If
                    Next
                End If

                ' Four-sample window. The If blocks are separate rather than ElseIf, but a text
                ' compares equal to only one of the counts, so at most one search runs.
                If TextBox_INCREMENTS_T1.Text = 4 Then
                    For i As Integer = x_min - 1 To x_max - 4
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)
                        y3 = dt_T1.Rows(i + 2).Item(2)
                        y4 = dt_T1.Rows(i + 3).Item(2)

                        ' Three strict rises in a row are needed. Example: 0.1, 0.3, 0.6, 1.0
                        ' starts at the first of the four rows, and the row before it becomes the
                        ' baseline.
                        If y1 < y2 And y2 < y3 And y3 < y4 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            Exit For
                        End If
                    Next
                End If

                ' Five-sample window with the same rules. A single upward step caused by noise
                ' cannot start the burn, because four consecutive rises are required.
                If TextBox_INCREMENTS_T1.Text = 5 Then
                    For i As Integer = x_min - 1 To x_max - 5
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)
                        y3 = dt_T1.Rows(i + 2).Item(2)
                        y4 = dt_T1.Rows(i + 3).Item(2)
                        y5 = dt_T1.Rows(i + 4).Item(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            Exit For
                        End If
                    Next
                End If

                ' Six-sample window. The search can only start at rows up to x_max - 6, so a rise
                ' inside the last few rows of the table is never detected.
                If TextBox_INCREMENTS_T1.Text = 6 Then
                    For i As Integer = x_min - 1 To x_max - 6
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)
                        y3 = dt_T1.Rows(i + 2).Item(2)
                        y4 = dt_T1.Rows(i + 3).Item(2)
                        y5 = dt_T1.Rows(i + 4).Item(2)
                        y6 = dt_T1.Rows(i + 5).Item(2)


                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            Exit For
                        End If
                    Next
                End If

                ' Seven-sample window. The start row is the first of the seven, not the row where
                ' the rise becomes long enough.
                If TextBox_INCREMENTS_T1.Text = 7 Then
                    For i As Integer = x_min - 1 To x_max - 7
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)
                        y3 = dt_T1.Rows(i + 2).Item(2)
                        y4 = dt_T1.Rows(i + 3).Item(2)
                        y5 = dt_T1.Rows(i + 4).Item(2)
                        y6 = dt_T1.Rows(i + 5).Item(2)
                        y7 = dt_T1.Rows(i + 6).Item(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            Exit For
                        End If
                    Next
                End If

                ' Eight-sample window, read from rows i to i + 7.
                If TextBox_INCREMENTS_T1.Text = 8 Then
                    For i As Integer = x_min - 1 To x_max - 8
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)
                        y3 = dt_T1.Rows(i + 2).Item(2)
                        y4 = dt_T1.Rows(i + 3).Item(2)
                        y5 = dt_T1.Rows(i + 4).Item(2)
                        y6 = dt_T1.Rows(i + 5).Item(2)
                        y7 = dt_T1.Rows(i + 6).Item(2)
                        y8 = dt_T1.Rows(i + 7).Item(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            Exit For
                        End If
                    Next
                End If

                ' Nine-sample window, read from rows i to i + 8.
                If TextBox_INCREMENTS_T1.Text = 9 Then
                    For i As Integer = x_min - 1 To x_max - 9
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)
                        y3 = dt_T1.Rows(i + 2).Item(2)
                        y4 = dt_T1.Rows(i + 3).Item(2)
                        y5 = dt_T1.Rows(i + 4).Item(2)
                        y6 = dt_T1.Rows(i + 5).Item(2)
                        y7 = dt_T1.Rows(i + 6).Item(2)
                        y8 = dt_T1.Rows(i + 7).Item(2)
                        y9 = dt_T1.Rows(i + 8).Item(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            Exit For
                        End If
                    Next
                End If

                ' Ten-sample window, the longest handled. A table with fewer than 11 rows gives an
                ' empty loop here, so nothing is assigned.
                If TextBox_INCREMENTS_T1.Text = 10 Then
                    For i As Integer = x_min - 1 To x_max - 10
                        y1 = dt_T1.Rows(i + 0).Item(2)
                        y2 = dt_T1.Rows(i + 1).Item(2)
                        y3 = dt_T1.Rows(i + 2).Item(2)
                        y4 = dt_T1.Rows(i + 3).Item(2)
                        y5 = dt_T1.Rows(i + 4).Item(2)
                        y6 = dt_T1.Rows(i + 5).Item(2)
                        y7 = dt_T1.Rows(i + 6).Item(2)
                        y8 = dt_T1.Rows(i + 7).Item(2)
                        y9 = dt_T1.Rows(i + 8).Item(2)
                        y10 = dt_T1.Rows(i + 9).Item(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                            End If

                            Exit For
                        End If
                    Next
                End If

            End If

            ' This runs after the incremental search, so when both boxes are checked the waiver
            ' result replaces it. Start is the first row whose value exceeds row 0 by at least
            ' waiver. Example: row 0 at 0.2 and waiver 1.0 picks the first row reading 1.2 or
            ' more.
            If CheckBox_WAIVER_T1.Checked = True Then
                ' Double.Parse throws on empty or non-numeric text, so the waiver box must hold a
                ' number whenever this mode is checked.
                waiver = Double.Parse(TextBox_WAIVER_T1.Text)

                ' This loop runs to x_max, one row further than the incremental searches, so the
                ' last row can also be chosen as the start.
                For i As Integer = x_min - 1 To x_max
                    y1 = dt_T1.Rows(i + 0).Item(2)

                    ' The reference is always row 0, read again on each pass rather than the row
                    ' before the candidate. A level that drifts during the recording is therefore
                    ' not followed.
                    If y1 - dt_T1.Rows(0).Item(2) >= waiver Then
                        f_start_position = i
                        f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                        If f_start_position >= 1 Then
                            f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(2))
                        Else
                            f_start_value = Double.Parse(dt_T1.Rows(i).Item(2))
                        End If

                        Exit For
                    End If
                Next

            End If

            ' A value in the Xmin box wins over both detectors because it is applied last. The
            ' order of precedence is incremental, then waiver, then manual.
            If TextBox_Xmin_T1.Text <> "" Then
                ' The Xmin box holds a row index, not a time. Example: 120 makes row 120 the
                ' start, with its time as zero on the plot and row 119 as the baseline.
                f_start_position = Double.Parse(TextBox_Xmin_T1.Text)
                f_start_time = Double.Parse(dt_T1.Rows(f_start_position).Item(1))

                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T1.Rows(f_start_position - 1).Item(2))
                Else
                    f_start_value = Double.Parse(dt_T1.Rows(f_start_position).Item(2))
                End If
            End If

            ' When no sample qualifies, f_end_position stays at the start, and the start/end
            ' check below decides whether to go on.
            f_end_position = f_start_position
            ' Incremental end search. It scans from the start row onward, so the end can only be
            ' found at or after the start.
            If CheckBox_INCREMENTAL_T1.Checked = True Then
                ' steady_state is in the same unit as the time column. It is compared with time
                ' measured from the start row.
                steady_state = Double.Parse(TextBox_STEADY_STATE_T1.Text)

                ' The loop stops at x_max - 1, so this search never picks the last row as the end.
                For i As Integer = f_start_position To x_max - 1
                    ' The raw value is compared with the baseline here. The waiver search below
                    ' compares the offset instead.
                    y1 = Double.Parse(dt_T1.Rows(i).Item(2))
                    ' This is assigned on every pass. If the loop runs and no row qualifies,
                    ' f_end_time is left at the time of row x_max - 1 while f_end_position stays
                    ' at the start.
                    f_end_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time

                    ' End is the first sample at or below the baseline once more than steady_state
                    ' seconds have passed since the start. The time condition stops an early dip
                    ' right after the start from ending the burn.
                    If y1 <= f_start_value And f_end_time > steady_state Then
                        ' Example: with a start at 1.00 s and steady_state 0.5, a dip to baseline
                        ' at 1.30 s is passed over. The first such sample after 1.50 s ends the
                        ' burn.
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If

                Next

            End If

            ' Runs after the incremental end search, so with both boxes checked this result wins.
            ' Here the end is the first sample within waiver of the baseline, after the same
            ' steady_state delay.
            If CheckBox_WAIVER_T1.Checked = True Then

                waiver = Double.Parse(TextBox_WAIVER_T1.Text)
                ' steady_state is read again here, so the steady-state box must hold a number in
                ' waiver mode as well.
                steady_state = Double.Parse(TextBox_STEADY_STATE_T1.Text)

                For i As Integer = f_start_position To x_max - 1
                    ' This is the offset from the baseline taken just before the start.
                    y1 = Double.Parse(dt_T1.Rows(i).Item(2)) - f_start_value
                    f_end_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time

                    ' Example: a baseline of 0.2 and a waiver of 0.5 end the burn at the first
                    ' sample of 0.7 or less, once the delay has passed.
                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' The Xmax box is also a row index. Like Xmin, it overrides both end searches.
            If TextBox_Xmax_T1.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T1.Text)
                ' This is the time from the start row to this row, and it becomes Tburn. It uses
                ' the f_start_time set above, so the start must be resolved first.
                f_end_time = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Start must lie before end, because later steps divide by end - start and read row
            ' start + 1. A MsgBox with only an OK button returns vbOK, so this always leaves the
            ' method, with the chart area still hidden.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                ' Exit Sub leaves the whole method, so the CHB, CHC and CHT sections do not run
                ' either. The series and summary labels cleared at the top stay empty or hidden.
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = vbOK Then
                    Exit Sub
                End If
            End If

            ' This sentinel sits far below any reading, so the first sample always replaces it.
            ' Values are baseline-subtracted, so fmax is thrust above the pre-burn level.
            fmax_value = -1.0E+09

            ' Both ends are included, so the maximum is taken over end - start + 1 samples.
            For i As Integer = f_start_position To f_end_position

                ' The strict greater-than keeps the earliest sample when the peak value repeats.
                If Double.Parse((dt_T1.Rows(i).Item(2))) - f_start_value > fmax_value Then
                    fmax_value = Double.Parse((dt_T1.Rows(i).Item(2))) - f_start_value
                    ' fmax_time is the time of the peak, measured from the start row.
                    fmax_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                End If

            Next

            favg = 0

            For i As Integer = f_start_position To f_end_position
                ' Each term is the sample minus the baseline, so a steady offset in the sensor
                ' does not enter the average.
                favg = favg + Double.Parse(dt_T1.Rows(i).Item(2)) - f_start_value
            Next

            ' The sum covers end - start + 1 samples and is divided by end - start, the number of
            ' intervals. The check above keeps the divisor above zero.
            favg = favg / ((f_end_position) - (f_start_position))

            ito = 0

            ' Impulse uses the trapezoid rule on baseline-subtracted samples, with each interval's
            ' own time step, so uneven sampling is integrated by its real spacing. Example: 10 N
            ' then 20 N over 0.01 s adds 0.15 N·s.
            For i As Integer = f_start_position To f_end_position - 1
                ' The loop stops at end - 1 because each step also reads row i + 1. Samples below
                ' the baseline give negative terms and lower the impulse.
                ito = ito + (((Double.Parse(dt_T1.Rows(i).Item(2))) - f_start_value + (Double.Parse(dt_T1.Rows(i + 1).Item(2))) - f_start_value) / 2) * ((Double.Parse(dt_T1.Rows(i + 1).Item(1))) - (Double.Parse(dt_T1.Rows(i).Item(1))))

            Next

            ' A mass typed into the box replaces the one derived from the channel.
            If TextBox_MGR_T1.Text <> "" Then
                ' CDbl follows the current culture, as Double.Parse does elsewhere here. The typed
                ' value is taken as grams.
                mgr = CDbl(TextBox_MGR_T1.Text)
            Else
                ' Without a typed mass, the mass comes from the drop in the same channel's reading
                ' across the burn.
                If f_start_position >= 1 Then
                    ' This is the same row and column as f_start_value, so mgr_start equals the
                    ' baseline.
                    mgr_start = Double.Parse(dt_T1.Rows(f_start_position - 1).Item(2))
                Else
                    mgr_start = Double.Parse(dt_T1.Rows(f_start_position).Item(2))
                End If

                ' Each later test overwrites the earlier one. So mgr_end comes from 10 samples
                ' after the end if that row exists, otherwise from the furthest of end to end + 5
                ' that exists.
                If (f_end_position + 0) <= (dt_T1.Rows.Count - 1) Then
                    ' The fmax loop has already read row end, so this first test always passes,
                    ' and mgr_end is never left from an earlier run.
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 0).Item(2))
                End If
                If (f_end_position + 1) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 1).Item(2))
                End If
                If (f_end_position + 2) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 2).Item(2))
                End If
                If (f_end_position + 3) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 3).Item(2))
                End If
                If (f_end_position + 4) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 4).Item(2))
                End If
                If (f_end_position + 5) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 5).Item(2))
                End If
                ' Example: with the end at row 200 and a last index of 205, row 210 does not
                ' exist. mgr_end then comes from row 205 through the end + 5 test.
                If (f_end_position + 10) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 10).Item(2))
                End If

                ' The weight lost in newtons, divided by standard gravity over 1000, gives grams.
                ' Example: a drop of 0.5 N gives about 51 g.
                mgr = ((mgr_start - mgr_end)) / 0.00980665
            End If


            ' Mass in grams times g0/1000 is propellant weight in newtons, so the quotient is
            ' specific impulse in seconds. Example: 10 N·s from 20 g gives 10 / 0.196, about 51 s.
            ' A mass of zero yields Infinity or NaN rather than an exception, since this is Double
            ' division.
            isp = ito / (mgr * 0.00980665002864)

            ' Each band's upper limit doubles the one before. Lower bounds are exclusive and upper
            ' bounds inclusive, tested on the unrounded impulse. Example: 7.5 N·s is class C. An
            ' impulse of zero or less, or above 40960, matches no band, and the previous class and
            ' level text stay.
            motor_class = ""
            ' Both strings are reset first, so an impulse that falls in no band shows as "CLASS "
            ' with an empty level label.
            motor_level = ""
            ' The bands are checked with separate Ifs, and since they do not overlap, at most one
            ' assigns. Example: ito = 0.3125 exactly is 1/8A, because the upper bound is
            ' inclusive.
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

            ' The level text moves to Mid Power from class E.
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

            ' From class H, the level text is Level 1.
            If 160.0 < ito And ito <= 320.0 Then
                motor_class = "H"
                motor_level = "Level 1"
            End If

            If 320.0 < ito And ito <= 640.0 Then
                motor_class = "I"
                motor_level = "Level 1"
            End If

            ' Level 2 covers J, K and L.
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

            ' Level 3 covers M, N and O, up to 40960 N·s.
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

            ' Writing the range back has a lasting effect, because a non-empty Xmin or Xmax box
            ' overrides detection. The CHB, CHC and CHT sections later in this same run, and every
            ' later run, reuse this range until the boxes are cleared.
            TextBox_Xmin_T1.Text = f_start_position.ToString
            ' ToString writes the positions in the current culture. The sections below parse them
            ' back with Double.Parse.
            TextBox_Xmax_T1.Text = f_end_position.ToString

            ' Rounding comes after classification and Isp, so display precision does not shift
            ' those results.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            ' tburn is f_end_time, the last time assigned by the end searches or the Xmax box.
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            ' Mass is shown in whole grams, but Isp was computed from the unrounded mass.
            mgr = Math.Round(mgr, 0)

            ' ToString uses the current culture, so the decimal separator follows the system
            ' settings.
            Label_Fmax_T1.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T1.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T1.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T1.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T1.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T1.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T1.Text = "Mgr=" + mgr.ToString + " gr"
            Label_CLASS_T1.Text = "CLASS " + motor_class
            Label_M_LEVEL_T1.Text = motor_level

            Label_Fmax_T1.Visible = True
            Label_TFmax_T1.Visible = True
            Label_Favg_T1.Visible = True

            Label_Tburn_T1.Visible = True
            Label_Isp_T1.Visible = True
            Label_Ito_T1.Visible = True
            Label_Mgr_T1.Visible = True
            Label_CLASS_T1.Visible = True
            Label_M_LEVEL_T1.Visible = True


            ' The summary labels repeat Fmax, Favg, Ito, Isp, Tburn and Mgr. Tfmax, class and
            ' level appear only in the detail labels.
            Label_Fmax_T1_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T1_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T1_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T1_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T1_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T1_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"


            Label_Fmax_T1_SUMMARY.Visible = True
            Label_Favg_T1_SUMMARY.Visible = True
            Label_Ito_T1_SUMMARY.Visible = True
            Label_Isp_T1_SUMMARY.Visible = True
            Label_Tburn_T1_SUMMARY.Visible = True
            Label_Mgr_T1_SUMMARY.Visible = True

            ' By default the axis runs from 0 to fmax plus 1 plus 5 percent. Example: an fmax of
            ' 100 N gives a maximum of 106.05.
            If TextBox_Ymin_T1.Text <> "" Then
                ' CDbl throws on non-numeric text. A stray character here stops the method after
                ' the statistics and labels have already been shown.
                T1_y_min_abs = CDbl(TextBox_Ymin_T1.Text)
            Else
                T1_y_min_abs = 0
            End If


            If TextBox_Ymax_T1.Text <> "" Then
                T1_y_max_abs = CDbl(TextBox_Ymax_T1.Text)
            Else
                ' fmax_value is already rounded to two decimals at this point.
                T1_y_max_abs = fmax_value + 1
                T1_y_max_abs = T1_y_max_abs + (T1_y_max_abs * 0.05)
            End If

            ' A reversed manual pair is swapped so that Minimum stays below Maximum.
            If T1_y_min_abs > T1_y_max_abs Then
                temp = T1_y_max_abs
                T1_y_max_abs = T1_y_min_abs
                T1_y_min_abs = temp
            End If

            ' The series is cleared again just before refilling, even though it was cleared at the
            ' top of the method.
            Chart_T1.Series("T1_CHA").Points.Clear()

            ' The limits are rounded to two decimals before being set on the axis.
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.Minimum = Math.Round(T1_y_min_abs, 2)
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.Maximum = Math.Round(T1_y_max_abs, 2)

            Chart_T1.ChartAreas("ChartArea_T1").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MajorGrid.Enabled = True
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MinorGrid.Enabled = True

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MajorGrid.Enabled = True
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MinorGrid.Enabled = True

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.LabelStyle.Enabled = True


            Chart_T1.ChartAreas("ChartArea_T1").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            ' Enabling the cursor and user selection lets the user drag out a range along the time
            ' axis.
            Chart_T1.ChartAreas("ChartArea_T1").CursorX.IsUserEnabled = True
            Chart_T1.ChartAreas("ChartArea_T1").CursorX.IsUserSelectionEnabled = True


            Chart_T1.ChartAreas("ChartArea_T1").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            ' The area was hidden at the top and is shown only here, after the axis has been set
            ' up.
            Chart_T1.ChartAreas("ChartArea_T1").Visible = True

            ' The table is cleared per channel, so with several channels checked it ends up
            ' holding only the last one.
            dt_T1_SUMMARY.Clear()

            ' Adds up to 15 samples before the start, oldest first, with time relative to the
            ' start. Where the recording begins too soon, zero-valued points go at negative times,
            ' spaced by the step from the start sample to the next. Example: a step of 0.01 s and
            ' i = 15 gives x = -0.15.
            For i = 15 To 1 Step -1

                ' Row start - i exists only when start is at least i. Otherwise the else branch
                ' pads.
                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T1.Rows(f_start_position - i).Item(1)) - f_start_time
                    ' Values are offset by the baseline, as in the statistics, so the pre-burn
                    ' level plots near zero.
                    y = Double.Parse(dt_T1.Rows(f_start_position - i).Item(2)) - f_start_value
                    ' x and y are rounded to three decimals, for the chart and the table alike.
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHA").Points.AddXY(x, y)


                    ' The tooltip format is the same on every pass, so setting it inside the loop
                    ' just reassigns it.
                    Chart_T1.Series("T1_CHA").ToolTip = "#VALX : #VALY"


                    ' Each chart point is also stored as an (x, y) row in dt_T1_SUMMARY, in the
                    ' same order as on the chart.
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' This reads row start + 1, which exists because start lies below end.
                    x = (-1) * i * (Double.Parse(dt_T1.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position + 0).Item(1)))
                    ' The padding is zero because the plotted values are baseline offsets.
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHA").Points.AddXY(x, y)
                    Chart_T1.Series("T1_CHA").ToolTip = "#VALX : #VALY"
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Two points at the start time, one at each axis limit, draw a vertical start marker.
            x = Double.Parse(dt_T1.Rows(f_start_position).Item(1)) - f_start_time
            ' The marker spans from T1_y_min_abs to T1_y_max_abs, the same limits given to the
            ' axis.
            y = T1_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("START").Points.AddXY(x, y)
            ' x is recomputed but matches the first point. It is always 0, because it is the start
            ' row's own time minus f_start_time.
            x = Double.Parse(dt_T1.Rows(f_start_position).Item(1)) - f_start_time
            y = T1_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("START").Points.AddXY(x, y)

            ' This is the burn itself, with both ends included and the same baseline offset used
            ' for Fmax, Favg and Ito.
            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T1.Rows(i).Item(2)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T1.Series("T1_CHA").Points.AddXY(x, y)


                Chart_T1.Series("T1_CHA").ToolTip = "#VALX : #VALY"

                dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
            Next

            ' Same construction for the end marker, at the end sample's time.
            x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            y = T1_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            y = T1_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("END").Points.AddXY(x, y)

            ' Adds up to 15 samples after the end. Past the last row, zero-valued points continue
            ' at the step between the start sample and the next.
            For i = 1 To 15

                ' A row exists only while end + i is at most the last index.
                If f_end_position + i <= dt_T1.Rows.Count - 1 Then
                    x = Double.Parse(dt_T1.Rows(f_end_position + i).Item(1)) - f_start_time
                    ' The value is still offset by the start baseline, not by any level after the
                    ' end.
                    y = Double.Parse(dt_T1.Rows(f_end_position + i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHA").Points.AddXY(x, y)


                    Chart_T1.Series("T1_CHA").ToolTip = "#VALX : #VALY"

                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' Example: an end 2.40 s after the start, a start step of 0.01 s and i = 3
                    ' give x = 2.43.
                    x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T1.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHA").Points.AddXY(x, y)
                    Chart_T1.Series("T1_CHA").ToolTip = "#VALX : #VALY"
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Setting Checked to the value it already holds raises no CheckedChanged. Turning it
            ' off and then on forces the event with the refilled table.
            CheckBox_T1_SUMMARY.Checked = False
            ' Setting it true last leaves the summary box checked after every section that reaches
            ' this point.
            CheckBox_T1_SUMMARY.Checked = True

        End If
        '---------------------------------------------------------------------------------
        ' CHB
        '---------------------------------------------------------------------------------

        If CheckBox_CHB_T1.Checked = True Then

            ' CHB section: the same steps as CHA, on column 3. It overwrites every shared field
            ' that CHA set, so with both checked the labels, axis limits and summary table end up
            ' showing CHB.
            x_min = 1
            x_max = dt_T1.Rows.Count - 1


            ' Same detection as CHA but on column 3. If CHA was also checked, its range is already
            ' in the Xmin and Xmax boxes and overrides whatever is found here.
            If CheckBox_INCREMENTAL_T1.Checked = True Then

                ' Column 3 is read instead of column 2. The window rules and bounds match CHA's.
                If TextBox_INCREMENTS_T1.Text = 2 Then
                    For i As Integer = x_min - 1 To x_max - 2
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)

                        If y1 < y2 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T1.Text = 3 Then
                    For i As Integer = x_min - 1 To x_max - 3
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)
                        y3 = dt_T1.Rows(i + 2).Item(3)

                        If y1 < y2 And y2 < y3 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T1.Text = 4 Then
                    For i As Integer = x_min - 1 To x_max - 4
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)
                        y3 = dt_T1.Rows(i + 2).Item(3)
                        y4 = dt_T1.Rows(i + 3).Item(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T1.Text = 5 Then
                    For i As Integer = x_min - 1 To x_max - 5
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)
                        y3 = dt_T1.Rows(i + 2).Item(3)
                        y4 = dt_T1.Rows(i + 3).Item(3)
                        y5 = dt_T1.Rows(i + 4).Item(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T1.Text = 6 Then
                    For i As Integer = x_min - 1 To x_max - 6
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)
                        y3 = dt_T1.Rows(i + 2).Item(3)
                        y4 = dt_T1.Rows(i + 3).Item(3)
                        y5 = dt_T1.Rows(i + 4).Item(3)
                        y6 = dt_T1.Rows(i + 5).Item(3)


                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T1.Text = 7 Then
                    For i As Integer = x_min - 1 To x_max - 7
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)
                        y3 = dt_T1.Rows(i + 2).Item(3)
                        y4 = dt_T1.Rows(i + 3).Item(3)
                        y5 = dt_T1.Rows(i + 4).Item(3)
                        y6 = dt_T1.Rows(i + 5).Item(3)
                        y7 = dt_T1.Rows(i + 6).Item(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T1.Text = 8 Then
                    For i As Integer = x_min - 1 To x_max - 8
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)
                        y3 = dt_T1.Rows(i + 2).Item(3)
                        y4 = dt_T1.Rows(i + 3).Item(3)
                        y5 = dt_T1.Rows(i + 4).Item(3)
                        y6 = dt_T1.Rows(i + 5).Item(3)
                        y7 = dt_T1.Rows(i + 6).Item(3)
                        y8 = dt_T1.Rows(i + 7).Item(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T1.Text = 9 Then
                    For i As Integer = x_min - 1 To x_max - 9
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)
                        y3 = dt_T1.Rows(i + 2).Item(3)
                        y4 = dt_T1.Rows(i + 3).Item(3)
                        y5 = dt_T1.Rows(i + 4).Item(3)
                        y6 = dt_T1.Rows(i + 5).Item(3)
                        y7 = dt_T1.Rows(i + 6).Item(3)
                        y8 = dt_T1.Rows(i + 7).Item(3)
                        y9 = dt_T1.Rows(i + 8).Item(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T1.Text = 10 Then
                    For i As Integer = x_min - 1 To x_max - 10
                        y1 = dt_T1.Rows(i + 0).Item(3)
                        y2 = dt_T1.Rows(i + 1).Item(3)
                        y3 = dt_T1.Rows(i + 2).Item(3)
                        y4 = dt_T1.Rows(i + 3).Item(3)
                        y5 = dt_T1.Rows(i + 4).Item(3)
                        y6 = dt_T1.Rows(i + 5).Item(3)
                        y7 = dt_T1.Rows(i + 6).Item(3)
                        y8 = dt_T1.Rows(i + 7).Item(3)
                        y9 = dt_T1.Rows(i + 8).Item(3)
                        y10 = dt_T1.Rows(i + 9).Item(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                            If f_start_position >= 1 Then
                                f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                            End If

                            Exit For
                        End If
                    Next
                End If

            End If

            ' Waiver start on column 3, compared with row 0 of column 3.
            If CheckBox_WAIVER_T1.Checked = True Then
                waiver = Double.Parse(TextBox_WAIVER_T1.Text)

                For i As Integer = x_min - 1 To x_max
                    y1 = dt_T1.Rows(i + 0).Item(3)

                    If y1 - dt_T1.Rows(0).Item(3) >= waiver Then
                        f_start_position = i
                        f_start_time = Double.Parse(dt_T1.Rows(i).Item(1))

                        If f_start_position >= 1 Then
                            f_start_value = Double.Parse(dt_T1.Rows(i - 1).Item(3))
                        Else
                            f_start_value = Double.Parse(dt_T1.Rows(i).Item(3))
                        End If

                        Exit For
                    End If
                Next

            End If

            ' When CHA has run, its start row is now in this box. CHB then uses CHA's start row
            ' but takes its own baseline from column 3.
            If TextBox_Xmin_T1.Text <> "" Then
                f_start_position = Double.Parse(TextBox_Xmin_T1.Text)
                f_start_time = Double.Parse(dt_T1.Rows(f_start_position).Item(1))

                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T1.Rows(f_start_position - 1).Item(3))
                Else
                    f_start_value = Double.Parse(dt_T1.Rows(f_start_position).Item(3))
                End If
            End If

            f_end_position = f_start_position
            ' These are the end searches on column 3. When CHA's Xmax is in its box, their results
            ' are replaced just below.
            If CheckBox_INCREMENTAL_T1.Checked = True Then
                steady_state = Double.Parse(TextBox_STEADY_STATE_T1.Text)

                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T1.Rows(i).Item(3))
                    f_end_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time

                    If y1 <= f_start_value And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If

                Next

            End If

            If CheckBox_WAIVER_T1.Checked = True Then

                waiver = Double.Parse(TextBox_WAIVER_T1.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T1.Text)

                For i As Integer = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T1.Rows(i).Item(3)) - f_start_value
                    f_end_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time

                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' An Xmax written by CHA wins here, so CHB's burn time equals CHA's.
            If TextBox_Xmax_T1.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T1.Text)
                f_end_time = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            End If

            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                ' Exit Sub here skips CHC and CHT, but CHA's labels, curve and markers stay on
                ' screen.
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = vbOK Then
                    Exit Sub
                End If
            End If

            fmax_value = -1.0E+09

            For i As Integer = f_start_position To f_end_position

                ' The peak of column 3 above its own baseline.
                If Double.Parse((dt_T1.Rows(i).Item(3))) - f_start_value > fmax_value Then
                    fmax_value = Double.Parse((dt_T1.Rows(i).Item(3))) - f_start_value
                    fmax_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                End If

            Next

            favg = 0

            For i As Integer = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T1.Rows(i).Item(3)) - f_start_value
            Next

            ' Same divisor rule as CHA: end - start intervals, kept above zero by the check above.
            favg = favg / ((f_end_position) - (f_start_position))

            ito = 0

            For i As Integer = f_start_position To f_end_position - 1
                ' Trapezoid impulse on column 3, using the same time steps as CHA.
                ito = ito + (((Double.Parse(dt_T1.Rows(i).Item(3))) - f_start_value + (Double.Parse(dt_T1.Rows(i + 1).Item(3))) - f_start_value) / 2) * ((Double.Parse(dt_T1.Rows(i + 1).Item(1))) - (Double.Parse(dt_T1.Rows(i).Item(1))))

            Next

            If TextBox_MGR_T1.Text <> "" Then
                ' The same mass box serves CHA and CHB, so a typed mass is used for both.
                mgr = CDbl(TextBox_MGR_T1.Text)
            Else
                If f_start_position >= 1 Then
                    ' CHB's drop in reading is taken from column 3.
                    mgr_start = Double.Parse(dt_T1.Rows(f_start_position - 1).Item(3))
                Else
                    mgr_start = Double.Parse(dt_T1.Rows(f_start_position).Item(3))
                End If

                If (f_end_position + 0) <= (dt_T1.Rows.Count - 1) Then
                    ' The same stepwise search for the furthest available row, up to end + 10, on
                    ' column 3.
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 0).Item(3))
                End If
                If (f_end_position + 1) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 1).Item(3))
                End If
                If (f_end_position + 2) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 2).Item(3))
                End If
                If (f_end_position + 3) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 3).Item(3))
                End If
                If (f_end_position + 4) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 4).Item(3))
                End If
                If (f_end_position + 5) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 5).Item(3))
                End If
                If (f_end_position + 10) <= (dt_T1.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T1.Rows(f_end_position + 10).Item(3))
                End If

                ' Same grams conversion as CHA, applied to the CHB weight drop.
                mgr = ((mgr_start - mgr_end)) / 0.00980665
            End If


            isp = ito / (mgr * 0.00980665002864)

            ' The class bands and level texts are the same as for CHA.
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

            ' As with CHA, the written range is reused by the CHC and CHT sections and by later
            ' runs.
            TextBox_Xmin_T1.Text = f_start_position.ToString
            ' This writes back the range CHB used, which is CHA's range whenever CHA ran first.
            TextBox_Xmax_T1.Text = f_end_position.ToString

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' The detail labels are overwritten, so CHA's values are no longer shown when both
            ' channels are checked.
            Label_Fmax_T1.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T1.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T1.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T1.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T1.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T1.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T1.Text = "Mgr=" + mgr.ToString + " gr"
            Label_CLASS_T1.Text = "CLASS " + motor_class
            Label_M_LEVEL_T1.Text = motor_level

            Label_Fmax_T1.Visible = True
            Label_TFmax_T1.Visible = True
            Label_Favg_T1.Visible = True

            Label_Tburn_T1.Visible = True
            Label_Isp_T1.Visible = True
            Label_Ito_T1.Visible = True
            Label_Mgr_T1.Visible = True
            Label_CLASS_T1.Visible = True
            Label_M_LEVEL_T1.Visible = True


            ' The summary labels are overwritten in the same way.
            Label_Fmax_T1_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T1_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T1_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T1_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T1_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T1_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"


            Label_Fmax_T1_SUMMARY.Visible = True
            Label_Favg_T1_SUMMARY.Visible = True
            Label_Ito_T1_SUMMARY.Visible = True
            Label_Isp_T1_SUMMARY.Visible = True
            Label_Tburn_T1_SUMMARY.Visible = True
            Label_Mgr_T1_SUMMARY.Visible = True

            ' The axis defaults follow CHA's rules, now based on CHB's peak.
            If TextBox_Ymin_T1.Text <> "" Then
                T1_y_min_abs = CDbl(TextBox_Ymin_T1.Text)
            Else
                T1_y_min_abs = 0
            End If


            If TextBox_Ymax_T1.Text <> "" Then
                T1_y_max_abs = CDbl(TextBox_Ymax_T1.Text)
            Else
                T1_y_max_abs = fmax_value + 1
                T1_y_max_abs = T1_y_max_abs + (T1_y_max_abs * 0.05)
            End If

            If T1_y_min_abs > T1_y_max_abs Then
                temp = T1_y_max_abs
                T1_y_max_abs = T1_y_min_abs
                T1_y_min_abs = temp
            End If

            Chart_T1.Series("T1_CHB").Points.Clear()

            ' These replace CHA's limits on the shared chart area, so CHA's curve is drawn against
            ' CHB's scale.
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.Minimum = Math.Round(T1_y_min_abs, 2)
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.Maximum = Math.Round(T1_y_max_abs, 2)

            Chart_T1.ChartAreas("ChartArea_T1").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MajorGrid.Enabled = True
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MinorGrid.Enabled = True

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MajorGrid.Enabled = True
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MinorGrid.Enabled = True

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.LabelStyle.Enabled = True


            Chart_T1.ChartAreas("ChartArea_T1").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").CursorX.IsUserEnabled = True
            Chart_T1.ChartAreas("ChartArea_T1").CursorX.IsUserSelectionEnabled = True


            Chart_T1.ChartAreas("ChartArea_T1").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T1.ChartAreas("ChartArea_T1").Visible = True

            dt_T1_SUMMARY.Clear()

            ' Same pre-start padding as CHA, with zero values at negative times when rows run out.
            For i = 15 To 1 Step -1

                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T1.Rows(f_start_position - i).Item(1)) - f_start_time
                    ' Offsets are taken from CHB's baseline.
                    y = Double.Parse(dt_T1.Rows(f_start_position - i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHB").Points.AddXY(x, y)


                    Chart_T1.Series("T1_CHB").ToolTip = "#VALX : #VALY"


                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' The padding step uses the start row and the next one, as in CHA.
                    x = (-1) * i * (Double.Parse(dt_T1.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHB").Points.AddXY(x, y)
                    Chart_T1.Series("T1_CHB").ToolTip = "#VALX : #VALY"
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Every section's START pair sits at x = 0, so with several channels checked the pairs
            ' overlap.
            x = Double.Parse(dt_T1.Rows(f_start_position).Item(1)) - f_start_time
            y = T1_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("START").Points.AddXY(x, y)
            x = Double.Parse(dt_T1.Rows(f_start_position).Item(1)) - f_start_time
            y = T1_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("START").Points.AddXY(x, y)

            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T1.Rows(i).Item(3)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T1.Series("T1_CHB").Points.AddXY(x, y)


                Chart_T1.Series("T1_CHB").ToolTip = "#VALX : #VALY"

                dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
            Next

            ' When the range is shared through the boxes, this END pair lands on CHA's.
            x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            y = T1_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            y = T1_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("END").Points.AddXY(x, y)

            For i = 1 To 15

                If f_end_position + i <= dt_T1.Rows.Count - 1 Then
                    x = Double.Parse(dt_T1.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T1.Rows(f_end_position + i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHB").Points.AddXY(x, y)


                    Chart_T1.Series("T1_CHB").ToolTip = "#VALX : #VALY"

                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' Past the last row, the padding continues at zero, as for CHA.
                    x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T1.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHB").Points.AddXY(x, y)
                    Chart_T1.Series("T1_CHB").ToolTip = "#VALX : #VALY"
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Toggling forces CheckedChanged even when the box was already checked.
            CheckBox_T1_SUMMARY.Checked = False
            ' dt_T1_SUMMARY now holds CHB's curve only.
            CheckBox_T1_SUMMARY.Checked = True


        End If
        '---------------------------------------------------------------------------------
        ' CHC
        '---------------------------------------------------------------------------------
        If CheckBox_CHC_T1.Checked = True Then

            ' CHC section: reads column 4 and reports its raw maximum and average. It has no burn
            ' detection, impulse, mass, Isp or class.
            x_min = 1
            x_max = dt_T1.Rows.Count - 1

            ' This channel has no detection. The range comes only from the Xmin and Xmax boxes, or
            ' from positions left by an earlier section or run.
            If TextBox_Xmin_T1.Text <> "" Then
                ' The start row and its time come from the box. Time zero on the plot is this row.
                f_start_position = Double.Parse(TextBox_Xmin_T1.Text)
                f_start_time = Double.Parse(dt_T1.Rows(f_start_position).Item(1))

                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T1.Rows(f_start_position - 1).Item(4))
                Else
                    f_start_value = Double.Parse(dt_T1.Rows(f_start_position).Item(4))
                End If
            End If

            ' The end row also comes only from the box.
            If TextBox_Xmax_T1.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T1.Text)
                f_end_time = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            End If


            ' With empty Xmin and Xmax boxes and no earlier section in this run, the positions
            ' come from a previous run.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                ' Exit Sub here also skips the CHT section.
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = vbOK Then
                    Exit Sub
                End If
            End If

            fmax_value = -1.0E+09

            For i As Integer = f_start_position To f_end_position

                ' Raw values are used here and below, not offsets from a baseline.
                If Double.Parse((dt_T1.Rows(i).Item(4))) > fmax_value Then
                    fmax_value = Double.Parse((dt_T1.Rows(i).Item(4)))
                    ' The time of the maximum, measured from the start row.
                    fmax_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                End If

            Next

            favg = 0

            For i As Integer = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T1.Rows(i).Item(4))
            Next

            ' Raw readings: the divisor is the number of rows summed, end - start + 1.
            favg = favg / ((f_end_position) - (f_start_position) + 1)


            ' Rounding happens before the axis maximum is derived, as in CHA.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' No unit is appended to this channel's values.
            Label_Fmax_T1.Text = "CHCmax=" + fmax_value.ToString
            Label_TFmax_T1.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Favg_T1.Text = "CHCavg=" + favg.ToString

            ' Only these three detail labels are set here. The Tburn, Isp, Ito, Mgr, class and
            ' level labels keep their earlier state.
            Label_Fmax_T1.Visible = True
            Label_TFmax_T1.Visible = True
            Label_Favg_T1.Visible = True

            ' The Ito and Tburn summary labels are reused here for the time of maximum and the
            ' average.
            Label_Fmax_T1_SUMMARY.Text = "CHCmax=" + fmax_value.ToString
            Label_Ito_T1_SUMMARY.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T1_SUMMARY.Text = "CHCavg=" + favg.ToString

            ' Only three summary labels are shown. The Favg, Isp and Mgr summary labels stay
            ' hidden from the top of the method unless CHA or CHB ran.
            Label_Fmax_T1_SUMMARY.Visible = True
            Label_Ito_T1_SUMMARY.Visible = True
            Label_Tburn_T1_SUMMARY.Visible = True

            ' These read TextBox_Ymin_T1 and TextBox_Ymax_T1. With an empty Ymin box
            ' the minimum keeps its previous value. This section sets only AxisY.Maximum.
            If TextBox_Ymin_T1.Text <> "" Then
                ' Unlike in CHA and CHB, an empty box does not reset the minimum to 0.
                T1_y_min_abs = CDbl(TextBox_Ymin_T1.Text)
            End If


            If TextBox_Ymax_T1.Text <> "" Then
                T1_y_max_abs = CDbl(TextBox_Ymax_T1.Text)
            Else
                ' Example: a raw maximum of 30 gives 31, and then 32.55.
                T1_y_max_abs = fmax_value + 1
                T1_y_max_abs = T1_y_max_abs + (T1_y_max_abs * 0.05)
            End If

            If T1_y_min_abs > T1_y_max_abs Then
                temp = T1_y_max_abs
                T1_y_max_abs = T1_y_min_abs
                T1_y_min_abs = temp
            End If

            ' This clears only this channel's series, so any CHA or CHB curve stays on the chart.
            Chart_T1.Series("T1_CHC").Points.Clear()

            ' Only the maximum is set. The minimum stays as CHA, CHB or an earlier run left it on
            ' the chart area.
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.Maximum = Math.Round(T1_y_max_abs, 2)

            Chart_T1.ChartAreas("ChartArea_T1").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MajorGrid.Enabled = True
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MinorGrid.Enabled = True

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MajorGrid.Enabled = True
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MinorGrid.Enabled = True

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.LabelStyle.Enabled = True


            Chart_T1.ChartAreas("ChartArea_T1").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").CursorX.IsUserEnabled = True
            Chart_T1.ChartAreas("ChartArea_T1").CursorX.IsUserSelectionEnabled = True


            Chart_T1.ChartAreas("ChartArea_T1").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            ' This shows the area, which has stayed hidden since the top of the method if CHA and
            ' CHB were unchecked.
            Chart_T1.ChartAreas("ChartArea_T1").Visible = True

            dt_T1_SUMMARY.Clear()

            For i = 15 To 1 Step -1

                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T1.Rows(f_start_position - i).Item(1)) - f_start_time
                    ' The raw value, not an offset from a baseline.
                    y = Double.Parse(dt_T1.Rows(f_start_position - i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHC").Points.AddXY(x, y)


                    Chart_T1.Series("T1_CHC").ToolTip = "#VALX : #VALY"


                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' Here padding before the recording repeats the start sample's value instead
                    ' of zero.
                    x = (-1) * i * (Double.Parse(dt_T1.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position + 0).Item(1)))
                    ' The value of the start row itself.
                    y = Double.Parse(dt_T1.Rows(f_start_position - 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHC").Points.AddXY(x, y)
                    Chart_T1.Series("T1_CHC").ToolTip = "#VALX : #VALY"
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' The marker's lower end uses T1_y_min_abs, which can differ from the axis minimum
            ' until that field is resynced at the end of this section.
            x = Double.Parse(dt_T1.Rows(f_start_position).Item(1)) - f_start_time
            y = T1_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("START").Points.AddXY(x, y)
            x = Double.Parse(dt_T1.Rows(f_start_position).Item(1)) - f_start_time
            y = T1_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("START").Points.AddXY(x, y)

            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                ' Raw samples from start to end, inclusive.
                y = Double.Parse(dt_T1.Rows(i).Item(4))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T1.Series("T1_CHC").Points.AddXY(x, y)


                Chart_T1.Series("T1_CHC").ToolTip = "#VALX : #VALY"

                dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
            Next

            x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            y = T1_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            y = T1_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("END").Points.AddXY(x, y)

            For i = 1 To 15

                If f_end_position + i <= dt_T1.Rows.Count - 1 Then
                    x = Double.Parse(dt_T1.Rows(f_end_position + i).Item(1)) - f_start_time
                    ' The raw value after the end.
                    y = Double.Parse(dt_T1.Rows(f_end_position + i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHC").Points.AddXY(x, y)


                    Chart_T1.Series("T1_CHC").ToolTip = "#VALX : #VALY"

                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' Padding times use the step between the start row and the next one, as for
                    ' the force channels.
                    x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T1.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position + 0).Item(1)))
                    ' Padding past the last row repeats the end sample's value instead of zero.
                    y = Double.Parse(dt_T1.Rows(f_end_position + 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHC").Points.AddXY(x, y)
                    Chart_T1.Series("T1_CHC").ToolTip = "#VALX : #VALY"
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            CheckBox_T1_SUMMARY.Checked = False
            ' This leaves the summary box checked with CHC's curve in the table.
            CheckBox_T1_SUMMARY.Checked = True

            ' Brings T1_y_min_abs back in line with the axis minimum actually in force, since this
            ' section never sets it.
            T1_y_min_abs = Chart_T1.ChartAreas("ChartArea_T1").AxisY.Minimum

        End If
        '---------------------------------------------------------------------------------
        ' CHT
        '---------------------------------------------------------------------------------
        If CheckBox_CHT_T1.Checked = True Then

            ' CHT section: identical to CHC, except that it reads column 5 and labels its maximum
            ' and average in C.
            x_min = 1
            x_max = dt_T1.Rows.Count - 1


            ' Same as CHC but on column 5, and the labels show the unit C.
            If TextBox_Xmin_T1.Text <> "" Then
                ' The start row comes from the box, or from an earlier section or run when the box
                ' is empty.
                f_start_position = Double.Parse(TextBox_Xmin_T1.Text)
                f_start_time = Double.Parse(dt_T1.Rows(f_start_position).Item(1))

                If f_start_position >= 1 Then
                    f_start_value = Double.Parse(dt_T1.Rows(f_start_position - 1).Item(5))
                Else
                    f_start_value = Double.Parse(dt_T1.Rows(f_start_position).Item(5))
                End If
            End If

            If TextBox_Xmax_T1.Text <> "" Then
                f_end_position = Double.Parse(TextBox_Xmax_T1.Text)
                f_end_time = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' This is the last section, so Exit Sub here leaves the earlier sections' results as
            ' they are.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = vbOK Then
                    Exit Sub
                End If
            End If

            ' The same sentinel as before, so any reading replaces it.
            fmax_value = -1.0E+09

            For i As Integer = f_start_position To f_end_position

                ' Raw values again, with no baseline subtraction.
                If Double.Parse((dt_T1.Rows(i).Item(5))) > fmax_value Then
                    fmax_value = Double.Parse((dt_T1.Rows(i).Item(5)))
                    fmax_time = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                End If

            Next

            favg = 0

            For i As Integer = f_start_position To f_end_position
                ' The raw sum of column 5 from start to end.
                favg = favg + Double.Parse(dt_T1.Rows(i).Item(5))
            Next

            ' Example: readings of 20, 22 and 24 over three rows average 22.
            favg = favg / ((f_end_position) - (f_start_position) + 1)


            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' These overwrite the same detail labels that CHC or the force channels used.
            Label_Fmax_T1.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_TFmax_T1.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Favg_T1.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T1.Visible = True
            Label_TFmax_T1.Visible = True
            Label_Favg_T1.Visible = True

            ' The Ito and Tburn summary labels again carry the time of maximum and the average.
            Label_Fmax_T1_SUMMARY.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_Ito_T1_SUMMARY.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T1_SUMMARY.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T1_SUMMARY.Visible = True
            Label_Ito_T1_SUMMARY.Visible = True
            Label_Tburn_T1_SUMMARY.Visible = True

            ' Uses the same TextBox_Ymin_T1 and TextBox_Ymax_T1 boxes as CHC. An empty Ymin box
            ' keeps the previous minimum.
            If TextBox_Ymin_T1.Text <> "" Then
                ' An empty box keeps the minimum left by the previous section.
                T1_y_min_abs = CDbl(TextBox_Ymin_T1.Text)
            End If


            If TextBox_Ymax_T1.Text <> "" Then
                T1_y_max_abs = CDbl(TextBox_Ymax_T1.Text)
            Else
                ' The default maximum again comes from this channel's raw peak and replaces any
                ' earlier channel's maximum.
                T1_y_max_abs = fmax_value + 1
                T1_y_max_abs = T1_y_max_abs + (T1_y_max_abs * 0.05)
            End If

            If T1_y_min_abs > T1_y_max_abs Then
                temp = T1_y_max_abs
                T1_y_max_abs = T1_y_min_abs
                T1_y_min_abs = temp
            End If

            ' Only the CHT series is refilled.
            Chart_T1.Series("T1_CHT").Points.Clear()

            ' Only the maximum is set, as in CHC.
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.Maximum = Math.Round(T1_y_max_abs, 2)

            Chart_T1.ChartAreas("ChartArea_T1").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MajorGrid.Enabled = True
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.MinorGrid.Enabled = True

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MajorGrid.Enabled = True
            Chart_T1.ChartAreas("ChartArea_T1").AxisY.MinorGrid.Enabled = True

            Chart_T1.ChartAreas("ChartArea_T1").AxisY.LabelStyle.Enabled = True


            Chart_T1.ChartAreas("ChartArea_T1").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)

            Chart_T1.ChartAreas("ChartArea_T1").CursorX.IsUserEnabled = True
            Chart_T1.ChartAreas("ChartArea_T1").CursorX.IsUserSelectionEnabled = True


            Chart_T1.ChartAreas("ChartArea_T1").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T1.ChartAreas("ChartArea_T1").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T1.ChartAreas("ChartArea_T1").Visible = True

            dt_T1_SUMMARY.Clear()

            For i = 15 To 1 Step -1

                If f_start_position - i >= 0 Then
                    x = Double.Parse(dt_T1.Rows(f_start_position - i).Item(1)) - f_start_time
                    ' The raw column 5 value.
                    y = Double.Parse(dt_T1.Rows(f_start_position - i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHT").Points.AddXY(x, y)


                    Chart_T1.Series("T1_CHT").ToolTip = "#VALX : #VALY"


                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' Negative times are spaced by the start row's step.
                    x = (-1) * i * (Double.Parse(dt_T1.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position + 0).Item(1)))
                    ' Padding repeats the start sample's value.
                    y = Double.Parse(dt_T1.Rows(f_start_position - 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHT").Points.AddXY(x, y)
                    Chart_T1.Series("T1_CHT").ToolTip = "#VALX : #VALY"
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' The START pair sits at x = 0 and spans the current limits.
            x = Double.Parse(dt_T1.Rows(f_start_position).Item(1)) - f_start_time
            y = T1_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("START").Points.AddXY(x, y)
            x = Double.Parse(dt_T1.Rows(f_start_position).Item(1)) - f_start_time
            y = T1_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("START").Points.AddXY(x, y)

            For i As Integer = f_start_position To f_end_position
                x = Double.Parse(dt_T1.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T1.Rows(i).Item(5))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T1.Series("T1_CHT").Points.AddXY(x, y)


                Chart_T1.Series("T1_CHT").ToolTip = "#VALX : #VALY"

                dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
            Next

            ' The END pair sits at the end row's time, measured from the start.
            x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            y = T1_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time
            y = T1_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T1.Series("END").Points.AddXY(x, y)

            For i = 1 To 15

                If f_end_position + i <= dt_T1.Rows.Count - 1 Then
                    x = Double.Parse(dt_T1.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T1.Rows(f_end_position + i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHT").Points.AddXY(x, y)


                    Chart_T1.Series("T1_CHT").ToolTip = "#VALX : #VALY"

                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    ' The padding step comes from the start pair.
                    x = Double.Parse(dt_T1.Rows(f_end_position).Item(1)) - f_start_time + i * (Double.Parse(dt_T1.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T1.Rows(f_start_position + 0).Item(1)))
                    ' Padding repeats the end sample's value.
                    y = Double.Parse(dt_T1.Rows(f_end_position + 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T1.Series("T1_CHT").Points.AddXY(x, y)
                    Chart_T1.Series("T1_CHT").ToolTip = "#VALX : #VALY"
                    dt_T1_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            CheckBox_T1_SUMMARY.Checked = False
            ' CHT is the last section, so when it is checked the summary table ends up holding its
            ' curve.
            CheckBox_T1_SUMMARY.Checked = True

            ' Keeps T1_y_min_abs matched to the axis minimum in force, since only the maximum was
            ' set here.
            T1_y_min_abs = Chart_T1.ChartAreas("ChartArea_T1").AxisY.Minimum

        End If


    End Sub

End Class
