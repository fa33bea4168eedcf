' Analyses one recorded run held in dt_T7, where column 1 is the sample time and columns 2 to 5
' are four channels, and plots the chosen channels on Chart_T7. Each ticked channel has its own
' block, and the blocks run in a fixed order: CHA, CHB, CHC, CHT. For CHA and CHB the code first
' finds a start row and an end row, then derives Fmax, Favg, Ito, Mgr, Isp and a class from values
' measured against a baseline sample. CHC and CHT only report maximum, average and time of maximum
' over a window taken from the Xmin/Xmax boxes. All blocks share the window variables and the
' Xmin/Xmax boxes, so a window chosen by an earlier block, or by an earlier call, feeds the later
' ones.
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing: every result goes to labels, chart series, the Xmin/Xmax boxes and
    ''' dt_T7_SUMMARY. A failed window check leaves through Exit Sub, so no channel block after the
    ''' failing one runs. Cells are turned into numbers by Double.Parse or by implicit conversion,
    ''' so a non-numeric cell in any row the code touches throws instead of being skipped.
    ''' </summary>
    Public Sub PlotOffLine_T7()

        ' The chart area is hidden here and is shown again only at the end of a channel block that
        ' passes its window check. If no channel is ticked, or the method exits early, the area
        ' stays hidden.
        Chart_T7.ChartAreas("ChartArea_T7").Visible = False
        HideLabels_T7()

        ' clear chart
        Chart_T7.Series("T7_CHA").Points.Clear()
        Chart_T7.Series("T7_CHB").Points.Clear()
        Chart_T7.Series("T7_CHC").Points.Clear()
        Chart_T7.Series("T7_CHT").Points.Clear()
        '.............................................
        Chart_SUMMARY.Series("T7_SUMMARY").Points.Clear()
        ' These summary labels are hidden before any block runs, and each completed block shows
        ' only the ones it fills. After CHC or CHT alone, the Favg, Isp and Mgr summary labels
        ' stay hidden unless CHA or CHB ran earlier in the same call.
        Label_Fmax_T7_SUMMARY.Visible = False
        Label_Favg_T7_SUMMARY.Visible = False
        Label_Ito_T7_SUMMARY.Visible = False
        Label_Isp_T7_SUMMARY.Visible = False
        Label_Tburn_T7_SUMMARY.Visible = False
        Label_Mgr_T7_SUMMARY.Visible = False
        '.............................................
        Chart_T7.Series("START").Points.Clear()
        Chart_T7.Series("END").Points.Clear()


        ' Channel A block. Column 2 holds the readings and column 1 the times. Only this block and
        ' the CHB block detect their own window; CHC and CHT rely on the boxes this block fills.
        If (CheckBox_CHA_T7.Checked = True) Then

            ' x_max is the index of the last row. Every search below begins at x_min - 1, so row 0
            ' is examined. With too few rows an incremental loop runs no iterations: a run of n
            ' samples needs at least n + 1 rows in the table.
            x_min = 1
            x_max = dt_T7.Rows.Count - 1

            ' Incremental start search. The number in TextBox_INCREMENTS_T7 picks at most one of
            ' the blocks below, because the text is compared as a number against 2 to 10. Any
            ' other value runs no search and leaves f_start_position, f_start_time and
            ' f_start_value as they were before.
            If (CheckBox_INCREMENTAL_T7.Checked = True) Then

                ' Two samples means one rise: the start is the first row whose reading is below
                ' the next row's. The loop stops at x_max - 2, so row a + 1 never goes past the
                ' second-to-last row.
                If (TextBox_INCREMENTS_T7.Text = 2) Then
                    ' detect consecutive increment of 2
                    For a = x_min - 1 To x_max - 2
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        If (y1 < y2) Then
                            ' The start row is the first sample of the rising run, and its time
                            ' becomes the zero of every relative time below.
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            ' The baseline is taken from the row before the start, so the first
                            ' risen sample is already measured above it. At row 0 there is no
                            ' earlier row, and the start sample serves as its own baseline.
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Example with 3 selected and readings 5, 5, 5, 6, 7, 8. a = 0 and a = 1 fail on 5
                ' < 5. At a = 2, 5 < 6 < 7 holds, so the start is row 2 and the baseline is row
                ' 1's 5.
                If (TextBox_INCREMENTS_T7.Text = 3) Then
                    ' detect consecutive increment of 3
                    For a = x_min - 1 To x_max - 3
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        y3 = dt_T7.Rows(a + 2).Item(2)
                        ' Every comparison is strict, so a flat step breaks the run: 4, 5, 5, 6
                        ' does not count as a run of three.
                        If (y1 < y2 And y2 < y3) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' A run of n samples needs n - 1 strict rises in a row. The bound x_max - n keeps
                ' the last sample read, a + n - 1, at x_max - 1 or lower, so the final row is
                ' never part of a run.
                If (TextBox_INCREMENTS_T7.Text = 4) Then
                    ' detect consecutive increment of 4
                    For a = x_min - 1 To x_max - 4
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        y3 = dt_T7.Rows(a + 2).Item(2)
                        y4 = dt_T7.Rows(a + 3).Item(2)
                        ' VB's And does not short-circuit, so all the comparisons are evaluated
                        ' even after one has failed; the result is the same as with AndAlso.
                        If (y1 < y2 And y2 < y3 And y3 < y4) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Longer runs make detection less sensitive to single noisy rises but place the
                ' start later, only once a rise has lasted for all n samples.
                If (TextBox_INCREMENTS_T7.Text = 5) Then
                    'detect consecutive increments of 5
                    For a = x_min - 1 To x_max - 5
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        y3 = dt_T7.Rows(a + 2).Item(2)
                        y4 = dt_T7.Rows(a + 3).Item(2)
                        y5 = dt_T7.Rows(a + 4).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' For 6 the loop runs while a <= x_max - 6, so the table needs at least 7 rows for
                ' any candidate to be tested.
                If (TextBox_INCREMENTS_T7.Text = 6) Then
                    'detect consecutive increments of 6
                    For a = x_min - 1 To x_max - 6
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        y3 = dt_T7.Rows(a + 2).Item(2)
                        y4 = dt_T7.Rows(a + 3).Item(2)
                        y5 = dt_T7.Rows(a + 4).Item(2)
                        y6 = dt_T7.Rows(a + 5).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Any match ends the loop with Exit For, so only the earliest qualifying run
                ' counts, even if a steeper one comes later.
                If (TextBox_INCREMENTS_T7.Text = 7) Then
                    ' detect consecutive increments of 7
                    For a = x_min - 1 To x_max - 7
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        y3 = dt_T7.Rows(a + 2).Item(2)
                        y4 = dt_T7.Rows(a + 3).Item(2)
                        y5 = dt_T7.Rows(a + 4).Item(2)
                        y6 = dt_T7.Rows(a + 5).Item(2)
                        y7 = dt_T7.Rows(a + 6).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Same start rule for runs of 8: the start row, its time and the baseline row
                ' before it.
                If (TextBox_INCREMENTS_T7.Text = 8) Then
                    ' detect consecutive increments of 8
                    For a = x_min - 1 To x_max - 8
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        y3 = dt_T7.Rows(a + 2).Item(2)
                        y4 = dt_T7.Rows(a + 3).Item(2)
                        y5 = dt_T7.Rows(a + 4).Item(2)
                        y6 = dt_T7.Rows(a + 5).Item(2)
                        y7 = dt_T7.Rows(a + 6).Item(2)
                        y8 = dt_T7.Rows(a + 7).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' A run of 9 samples needs eight consecutive strict rises.
                If (TextBox_INCREMENTS_T7.Text = 9) Then
                    ' detect consecutive increments of 9
                    For a = x_min - 1 To x_max - 9
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        y3 = dt_T7.Rows(a + 2).Item(2)
                        y4 = dt_T7.Rows(a + 3).Item(2)
                        y5 = dt_T7.Rows(a + 4).Item(2)
                        y6 = dt_T7.Rows(a + 5).Item(2)
                        y7 = dt_T7.Rows(a + 6).Item(2)
                        y8 = dt_T7.Rows(a + 7).Item(2)
                        y9 = dt_T7.Rows(a + 8).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' 10 is the longest run handled. A larger number in the box matches no block and
                ' runs no incremental search.
                If (TextBox_INCREMENTS_T7.Text = 10) Then
                    ' detect consecutive increments of 10
                    For a = x_min - 1 To x_max - 10
                        y1 = dt_T7.Rows(a + 0).Item(2)
                        y2 = dt_T7.Rows(a + 1).Item(2)
                        y3 = dt_T7.Rows(a + 2).Item(2)
                        y4 = dt_T7.Rows(a + 3).Item(2)
                        y5 = dt_T7.Rows(a + 4).Item(2)
                        y6 = dt_T7.Rows(a + 5).Item(2)
                        y7 = dt_T7.Rows(a + 6).Item(2)
                        y8 = dt_T7.Rows(a + 7).Item(2)
                        y9 = dt_T7.Rows(a + 8).Item(2)
                        y10 = dt_T7.Rows(a + 9).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

            End If

            'detect threshold
            If (CheckBox_WAIVER_T7.Checked = True) Then
                ' The threshold search runs after the incremental one, so when both boxes are
                ' ticked a threshold hit replaces the incremental start. The waiver text must
                ' parse as a number, or Double.Parse throws.
                waiver = Double.Parse(TextBox_WAIVER_T7.Text)
                ' This loop includes the last row, unlike the incremental loops. Example: row 0
                ' reads 2.0 and the waiver is 0.5, so the first row reading 2.5 or more becomes
                ' the start, and the row before it becomes the baseline.
                For a = x_min - 1 To x_max
                    y1 = dt_T7.Rows(a + 0).Item(2)
                    'threshold detect value from the 1st point of the collected samples
                    If (y1 - dt_T7.Rows(0).Item(2) >= waiver) Then
                        f_start_position = a
                        f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                        If (f_start_position >= 1) Then
                            f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(2))
                        Else
                            f_start_value = Double.Parse(dt_T7.Rows(a).Item(2))
                        End If
                        Exit For
                    End If
                Next
            End If

            ' A typed Xmin overrides both searches. It is a row index, not a time. Its row
            ' supplies f_start_time, and the row before it supplies the baseline, the same rule
            ' the searches use. A number beyond the last row makes the row lookup throw.
            If (TextBox_Xmin_T7.Text <> "") Then
                f_start_position = Double.Parse(TextBox_Xmin_T7.Text)
                f_start_time = Double.Parse(dt_T7.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then
                    f_start_value = Double.Parse(dt_T7.Rows(f_start_position - 1).Item(2))
                Else
                    f_start_value = Double.Parse(dt_T7.Rows(f_start_position).Item(2))
                End If
            End If

            'get value back to baseline, incremental
            f_end_position = f_start_position
            ' The incremental end search begins at the start row and stops at x_max - 1, so the
            ' last row can never be picked as the end.
            If (CheckBox_INCREMENTAL_T7.Checked = True) Then
                steady_state = Double.Parse(TextBox_STEADY_STATE_T7.Text)
                For a = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T7.Rows(a).Item(2))
                    ' If no sample matches, f_end_position stays at the start, while
                    ' f_end_time is left at the elapsed time of row x_max - 1.
                    f_end_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                    ' A row ends the burn when its raw reading is back at the baseline or below
                    ' and more than the steady-state time has passed since the start. Example:
                    ' start at 1.00 s and steady state 0.5; a row at 1.40 s at the baseline is
                    ' passed over, and one at 1.60 s gives an end with f_end_time = 0.60.
                    If (y1 <= f_start_value And f_end_time > steady_state) Then
                        f_end_position = a
                        f_end_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            'get value back to baseline, threshold
            If (CheckBox_WAIVER_T7.Checked = True) Then
                ' The threshold end search runs after the incremental end search and starts from
                ' the same f_start_position. When it finds a row, it replaces the earlier end;
                ' when it finds none, the earlier end stays.
                waiver = Double.Parse(TextBox_WAIVER_T7.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T7.Text)
                For a = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T7.Rows(a).Item(2)) - f_start_value
                    f_end_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                    ' Here the reading is taken relative to the baseline, so the end is the first
                    ' row past the steady-state time that is within the waiver of the baseline or
                    ' below it.
                    If (y1 <= waiver And f_end_time > steady_state) Then
                        f_end_position = a
                        f_end_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' A typed Xmax replaces any detected end, and f_end_time is measured again from the
            ' current f_start_time.
            If (TextBox_Xmax_T7.Text <> "") Then
                f_end_position = Double.Parse(TextBox_Xmax_T7.Text)
                f_end_time = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            End If


            ' Both tests come down to start >= end. The dialog has only an OK button, so this
            ' branch always ends the method, and the channel blocks after it do not run. Passing
            ' the check guarantees at least two rows in the window, which the divisions and the
            ' step lookups below depend on.
            If (f_start_position = f_end_position Or f_start_position >= f_end_position) Then
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If

            'calculate thrust
            fmax_value = -1000000000
            ' The peak is measured above the baseline over the window, both ends included. The
            ' -1000000000 seed is beaten by the first realistic sample. The strict > keeps the
            ' earliest sample when the peak value repeats, and fmax_time is relative to
            ' f_start_time.
            For a = f_start_position To f_end_position
                If (Double.Parse(dt_T7.Rows(a).Item(2)) - f_start_value > fmax_value) Then
                    fmax_value = Double.Parse(dt_T7.Rows(a).Item(2)) - f_start_value
                    fmax_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                End If
            Next

            ' The sum uses baseline-relative readings from every row in the window. The check
            ' above keeps the divisor f_end_position - f_start_position at 1 or more, so the
            ' division never meets zero.
            favg = 0
            For a = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T7.Rows(a).Item(2)) - f_start_value
            Next
            favg = favg / (f_end_position - f_start_position)

            'calculate total impulse
            ito = 0
            ' Trapezoid rule over each adjacent pair of rows, using baseline-relative readings and
            ' the real time gap between them, so uneven sampling is handled. Example: readings 10
            ' and 20 above the baseline, 0.1 s apart, add (10 + 20) / 2 × 0.1 = 1.5 N·s to ito.
            For a = f_start_position To f_end_position - 1
                ito = ito + ((Double.Parse(dt_T7.Rows(a).Item(2)) - f_start_value + Double.Parse(dt_T7.Rows(a + 1).Item(2)) - f_start_value) / 2) * (Double.Parse(dt_T7.Rows(a + 1).Item(1)) - Double.Parse(dt_T7.Rows(a).Item(1)))
            Next

            'calculate nominal mgr
            If (TextBox_MGR_T7.Text <> "") Then
                ' A typed Mgr is taken from the text by implicit conversion. Otherwise Mgr comes
                ' from the change in this same channel between the baseline sample and a sample
                ' after the end.
                mgr = TextBox_MGR_T7.Text
            Else
                If (f_start_position >= 1) Then
                    mgr_start = Double.Parse(dt_T7.Rows(f_start_position - 1).Item(2))
                Else
                    mgr_start = Double.Parse(dt_T7.Rows(f_start_position).Item(2))
                End If
                ' Each test that fits inside the table overwrites mgr_end, so the last one that
                ' passes wins. That is row end + 10 if it exists, else the furthest of end + 5
                ' down to end + 0. With 100 rows and the end at 95, rows 95 to 99 qualify and row
                ' 99 is used. With the end at 80, row 90 is used.
                If (f_end_position + 0 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 0).Item(2))
                End If
                If (f_end_position + 1 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 1).Item(2))
                End If
                If (f_end_position + 2 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 2).Item(2))
                End If
                If (f_end_position + 3 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 3).Item(2))
                End If
                If (f_end_position + 4 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 4).Item(2))
                End If
                If (f_end_position + 5 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 5).Item(2))
                End If
                If (f_end_position + 10 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 10).Item(2))
                End If
                ' Example: the baseline reads 0.98 more than the later sample, so Mgr is 0.98 /
                ' 0.00980665 ≈ 99.93, shown as 100 after rounding. If the later sample is higher,
                ' Mgr comes out negative.
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If

            ' Isp uses the unrounded ito and mgr; rounding happens further down, only for display.
            ' Example: ito = 10 and mgr = 100 give 10 / 0.980665… ≈ 10.20.
            isp = ito / (mgr * 0.00980665002864)

            'determine motor class
            motor_class = ""
            motor_level = ""
            If (0 < ito And ito <= 0.3125) Then
                ' The bands double from 0.3125 N·s upward, and each upper bound is inclusive, so
                ' exactly 2.5 is class A. An Ito of 0 or less, or above 40960, matches no band,
                ' and class and level stay empty.
                motor_class = "1/8A"
                motor_level = "Micro"
            End If

            ' The bands do not overlap, so at most one of these tests assigns, although every test
            ' is evaluated.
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

            ' Writing the window back into the boxes makes the later blocks of this call, and
            ' every later call, use this window. Their Xmin/Xmax checks find the boxes filled and
            ' override any detection until the user clears them.
            TextBox_Xmin_T7.Text = f_start_position.ToString
            TextBox_Xmax_T7.Text = f_end_position.ToString

            ' Rounding comes after ito, isp and mgr have been used, so it affects only what is
            ' shown and the automatic Y range. tburn is f_end_time, the time from the start row to
            ' the end row.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' ToString follows the current culture, so the decimal separator on the labels matches
            ' the machine's regional settings.
            Label_Fmax_T7.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T7.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T7.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T7.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T7.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T7.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T7.Text = "Mgr=" + mgr.ToString + " gr"
            ' When ito fell outside every band, this label reads just "CLASS " and the level label
            ' is empty.
            Label_CLASS_T7.Text = "CLASS " + motor_class
            Label_M_LEVEL_T7.Text = motor_level

            Label_Fmax_T7.Visible = True
            Label_TFmax_T7.Visible = True
            Label_Favg_T7.Visible = True
            Label_Tburn_T7.Visible = True
            Label_Isp_T7.Visible = True
            Label_Ito_T7.Visible = True
            Label_Mgr_T7.Visible = True
            Label_CLASS_T7.Visible = True
            Label_M_LEVEL_T7.Visible = True

            ' The summary labels repeat the main figures except the time of the peak, the class
            ' and the level.
            Label_Fmax_T7_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T7_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T7_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T7_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T7_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T7_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            Label_Fmax_T7_SUMMARY.Visible = True
            Label_Favg_T7_SUMMARY.Visible = True
            Label_Ito_T7_SUMMARY.Visible = True
            Label_Isp_T7_SUMMARY.Visible = True
            Label_Tburn_T7_SUMMARY.Visible = True
            Label_Mgr_T7_SUMMARY.Visible = True

            ' Y range: a typed Ymin or Ymax is converted from the text. Otherwise Ymin is 0 and
            ' Ymax is the rounded peak plus 1, plus 5 percent. Example: a peak of 20 gives (20 +
            ' 1) × 1.05 = 22.05.
            If (TextBox_Ymin_T7.Text <> "") Then
                T7_y_min_abs = TextBox_Ymin_T7.Text
            Else
                T7_y_min_abs = 0
            End If
            If (TextBox_Ymax_T7.Text <> "") Then
                T7_y_max_abs = TextBox_Ymax_T7.Text
            Else
                T7_y_max_abs = fmax_value + 1
                T7_y_max_abs = T7_y_max_abs + (T7_y_max_abs * 0.05)
            End If

            ' The swap keeps the minimum below the maximum. A typed Ymin of 30 with an automatic
            ' Ymax of 22.05 becomes a range of 22.05 to 30. Equal values are left as they are.
            If (T7_y_min_abs > T7_y_max_abs) Then
                temp = T7_y_max_abs
                T7_y_max_abs = T7_y_min_abs
                T7_y_min_abs = temp
            End If

            ' This clears the series again just before refilling it, so it holds only this block's
            ' points.
            Chart_T7.Series("T7_CHA").Points.Clear()
            ' The axis limits are set to fixed values rather than scaled automatically, so points
            ' outside the range are cut off on the chart.
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.Minimum = Math.Round(T7_y_min_abs, 2)
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.Maximum = Math.Round(T7_y_max_abs, 2)
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MajorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MinorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MajorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MinorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.LabelStyle.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.IntervalAutoMode = True
            ' CursorX with user selection lets the user drag out a time range on the chart.
            Chart_T7.ChartAreas("ChartArea_T7").CursorX.IsUserEnabled = True
            Chart_T7.ChartAreas("ChartArea_T7").CursorX.IsUserSelectionEnabled = True

            Chart_T7.ChartAreas("ChartArea_T7").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

            Chart_T7.ChartAreas("ChartArea_T7").Visible = True

            ' dt_T7_SUMMARY is emptied in each block, so with several channels ticked it ends up
            ' holding only the last completed block's points. Rows go in plot order: 15 points
            ' before the start, the window, then 15 points after the end.
            dt_T7_SUMMARY.Clear()
            ' Adds 15 points before the start, oldest first. Missing rows before row 0 are filled
            ' with points at y = 0, spaced by the time step between the start row and the next
            ' one. Example: start at row 3 with a 0.01 s step gives made-up x values of -0.15 to
            ' -0.04 for i = 15 to 4, then real rows 0 to 2.
            For i = 15 To 1 Step -1
                If (f_start_position - i >= 0) Then
                    x = Double.Parse(dt_T7.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T7.Rows(f_start_position - i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHA").Points.AddXY(x, y)
                    ' The tooltip is a series property, so setting it on every pass has the same
                    ' effect as setting it once: hovering shows each point's X and Y.
                    Chart_T7.Series("T7_CHA").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                Else
                    ' Row f_start_position + 1 always exists here, because the window check
                    ' requires the end to lie after the start.
                    x = -i * ((Double.Parse(dt_T7.Rows(f_start_position + 1).Item(1))) - (Double.Parse(dt_T7.Rows(f_start_position + 0).Item(1))))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHA").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHA").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                End If

            Next

            'START
            x = Double.Parse(dt_T7.Rows(f_start_position).Item(1)) - f_start_time
            ' The START marker is two points at the same x, from the bottom of the Y range to the
            ' top, which draws a vertical line. x is 0, because f_start_time was read from this
            ' same row.
            y = T7_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T7.Rows(f_start_position).Item(1)) - f_start_time
            y = T7_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("START").Points.AddXY(x, y)
            '...............................................................................
            For a = f_start_position To f_end_position
                ' Window body: every row from start to end, both included, with the time relative
                ' to the start and the reading relative to the baseline, rounded to three places.
                x = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                y = Double.Parse(dt_T7.Rows(a).Item(2)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T7.Series("T7_CHA").Points.AddXY(x, y)
                Chart_T7.Series("T7_CHA").ToolTip = "#VALX : #VALY"
                dt_T7_SUMMARY.Rows.Add(x, y)
            Next
            '...............................................................................
            'END
            x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            ' The END marker is a vertical line at the end row's relative time, which equals
            ' f_end_time however the end was chosen.
            y = T7_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            y = T7_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("END").Points.AddXY(x, y)
            '...............................................................................
            For i = 1 To 15
                ' Adds 15 points after the end. Past the last row, the points are made up at y = 0
                ' and spaced after the end time by the step measured at the start rows. Example:
                ' end at the last row, 2.00 s after the start, with a 0.01 s step gives x = 2.01
                ' to 2.15.
                If (f_end_position + i <= dt_T7.Rows.Count - 1) Then
                    x = Double.Parse(dt_T7.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T7.Rows(f_end_position + i).Item(2)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHA").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHA").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time + i * ((Double.Parse(dt_T7.Rows(f_start_position + 1).Item(1))) - (Double.Parse(dt_T7.Rows(f_start_position + 0).Item(1))))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHA").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHA").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' Checked raises CheckedChanged only when the value changes. Unchecking first makes a
            ' handler see a change to True even when the box was already ticked.
            CheckBox_T7_SUMMARY.Checked = False
            CheckBox_T7_SUMMARY.Checked = True

        End If

        ' Channel B block: the same steps as channel A, on column 3, filling series T7_CHB and the
        ' same labels. If A ran in this call, A has already written its window to the Xmin/Xmax
        ' boxes, so those overrides replace B's own detection with A's window, and B's labels
        ' replace A's.
        If (CheckBox_CHB_T7.Checked = True) Then

            ' x_max is measured again from the table, though the table is the same one channel A
            ' read in this call.
            x_min = 1
            x_max = dt_T7.Rows.Count - 1

            ' If no rising run is found here, the start position, time and baseline stay as they
            ' were when this block began.
            If (CheckBox_INCREMENTAL_T7.Checked = True) Then

                If (TextBox_INCREMENTS_T7.Text = 2) Then
                    ' detect consecutive increment of 2
                    For a = x_min - 1 To x_max - 2
                        ' Column 3 this time; two samples means one strict rise.
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        If (y1 < y2) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Example in column 3 with 3 selected: readings 0.1, 0.1, 0.3, 0.4 fail at a = 0
                ' on 0.1 < 0.1. They match at a = 1 (0.1 < 0.3 < 0.4), so the start is row 1 and
                ' the baseline is row 0's 0.1.
                If (TextBox_INCREMENTS_T7.Text = 3) Then
                    ' detect consecutive increment of 3
                    For a = x_min - 1 To x_max - 3
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        y3 = dt_T7.Rows(a + 2).Item(3)
                        If (y1 < y2 And y2 < y3) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' The same search pattern for runs of 4, reading column 3 and taking the baseline
                ' from column 3.
                If (TextBox_INCREMENTS_T7.Text = 4) Then
                    ' detect consecutive increment of 4
                    For a = x_min - 1 To x_max - 4
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        y3 = dt_T7.Rows(a + 2).Item(3)
                        y4 = dt_T7.Rows(a + 3).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' A run of 5 needs four strict rises, and its last sample can be no later than the
                ' second-to-last row.
                If (TextBox_INCREMENTS_T7.Text = 5) Then
                    'detect consecutive increments of 5
                    For a = x_min - 1 To x_max - 5
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        y3 = dt_T7.Rows(a + 2).Item(3)
                        y4 = dt_T7.Rows(a + 3).Item(3)
                        y5 = dt_T7.Rows(a + 4).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Runs of 6 through 10 repeat the pattern. Only the box value picks which one
                ' runs.
                If (TextBox_INCREMENTS_T7.Text = 6) Then
                    'detect consecutive increments of 6
                    For a = x_min - 1 To x_max - 6
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        y3 = dt_T7.Rows(a + 2).Item(3)
                        y4 = dt_T7.Rows(a + 3).Item(3)
                        y5 = dt_T7.Rows(a + 4).Item(3)
                        y6 = dt_T7.Rows(a + 5).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' The first qualifying run ends the loop, so a later and longer rise is never
                ' considered.
                If (TextBox_INCREMENTS_T7.Text = 7) Then
                    ' detect consecutive increments of 7
                    For a = x_min - 1 To x_max - 7
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        y3 = dt_T7.Rows(a + 2).Item(3)
                        y4 = dt_T7.Rows(a + 3).Item(3)
                        y5 = dt_T7.Rows(a + 4).Item(3)
                        y6 = dt_T7.Rows(a + 5).Item(3)
                        y7 = dt_T7.Rows(a + 6).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' Same start rule for runs of 8 in column 3.
                If (TextBox_INCREMENTS_T7.Text = 8) Then
                    ' detect consecutive increments of 8
                    For a = x_min - 1 To x_max - 8
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        y3 = dt_T7.Rows(a + 2).Item(3)
                        y4 = dt_T7.Rows(a + 3).Item(3)
                        y5 = dt_T7.Rows(a + 4).Item(3)
                        y6 = dt_T7.Rows(a + 5).Item(3)
                        y7 = dt_T7.Rows(a + 6).Item(3)
                        y8 = dt_T7.Rows(a + 7).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' A run of 9 samples in column 3 needs eight consecutive rises.
                If (TextBox_INCREMENTS_T7.Text = 9) Then
                    ' detect consecutive increments of 9
                    For a = x_min - 1 To x_max - 9
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        y3 = dt_T7.Rows(a + 2).Item(3)
                        y4 = dt_T7.Rows(a + 3).Item(3)
                        y5 = dt_T7.Rows(a + 4).Item(3)
                        y6 = dt_T7.Rows(a + 5).Item(3)
                        y7 = dt_T7.Rows(a + 6).Item(3)
                        y8 = dt_T7.Rows(a + 7).Item(3)
                        y9 = dt_T7.Rows(a + 8).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                ' The longest run length handled for channel B.
                If (TextBox_INCREMENTS_T7.Text = 10) Then
                    ' detect consecutive increments of 10
                    For a = x_min - 1 To x_max - 10
                        y1 = dt_T7.Rows(a + 0).Item(3)
                        y2 = dt_T7.Rows(a + 1).Item(3)
                        y3 = dt_T7.Rows(a + 2).Item(3)
                        y4 = dt_T7.Rows(a + 3).Item(3)
                        y5 = dt_T7.Rows(a + 4).Item(3)
                        y6 = dt_T7.Rows(a + 5).Item(3)
                        y7 = dt_T7.Rows(a + 6).Item(3)
                        y8 = dt_T7.Rows(a + 7).Item(3)
                        y9 = dt_T7.Rows(a + 8).Item(3)
                        y10 = dt_T7.Rows(a + 9).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10) Then
                            f_start_position = a
                            f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If

            'detect threshold
            If (CheckBox_WAIVER_T7.Checked = True) Then
                ' The threshold in column 3 is measured against row 0 of column 3. When both boxes
                ' are ticked, this search runs after the incremental one and overrides it.
                waiver = Double.Parse(TextBox_WAIVER_T7.Text)
                For a = x_min - 1 To x_max
                    y1 = dt_T7.Rows(a + 0).Item(3)
                    'threshold detect value from the 1st point of the collected samples
                    If (y1 - dt_T7.Rows(0).Item(3) >= waiver) Then
                        f_start_position = a
                        f_start_time = Double.Parse(dt_T7.Rows(a).Item(1))
                        If (f_start_position >= 1) Then
                            f_start_value = Double.Parse(dt_T7.Rows(a - 1).Item(3))
                        Else
                            f_start_value = Double.Parse(dt_T7.Rows(a).Item(3))
                        End If
                        Exit For
                    End If
                Next
            End If

            ' A typed Xmin, including one just written by channel A, sets the start here. The
            ' baseline is read from column 3, one row earlier.
            If (TextBox_Xmin_T7.Text <> "") Then
                f_start_position = Double.Parse(TextBox_Xmin_T7.Text)
                f_start_time = Double.Parse(dt_T7.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then
                    f_start_value = Double.Parse(dt_T7.Rows(f_start_position - 1).Item(3))
                Else
                    f_start_value = Double.Parse(dt_T7.Rows(f_start_position).Item(3))
                End If
            End If

            'get value back to baseline, incremental
            f_end_position = f_start_position
            ' End search on column 3: the first row after the steady-state time whose raw reading
            ' is back at the baseline or below. The last row is not examined.
            If (CheckBox_INCREMENTAL_T7.Checked = True) Then
                steady_state = Double.Parse(TextBox_STEADY_STATE_T7.Text)
                For a = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T7.Rows(a).Item(3))
                    f_end_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                    If (y1 <= f_start_value And f_end_time > steady_state) Then
                        f_end_position = a
                        f_end_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            'get value back to baseline, threshold
            If (CheckBox_WAIVER_T7.Checked = True) Then
                ' The threshold end in column 3 runs after the incremental end and overrides it
                ' only when it finds a row.
                waiver = Double.Parse(TextBox_WAIVER_T7.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T7.Text)
                For a = f_start_position To x_max - 1
                    y1 = Double.Parse(dt_T7.Rows(a).Item(3)) - f_start_value
                    f_end_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                    If (y1 <= waiver And f_end_time > steady_state) Then
                        f_end_position = a
                        f_end_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' A typed Xmax, including one written by channel A, fixes the end and recomputes
            ' f_end_time.
            If (TextBox_Xmax_T7.Text <> "") Then
                f_end_position = Double.Parse(TextBox_Xmax_T7.Text)
                f_end_time = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            End If


            ' Ending the method here also skips the CHC and CHT blocks for this call.
            If (f_start_position = f_end_position Or f_start_position >= f_end_position) Then
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If

            'calculate thrust
            fmax_value = -1000000000
            ' The channel B peak is above the column 3 baseline. Ties keep the earliest row.
            For a = f_start_position To f_end_position
                If (Double.Parse(dt_T7.Rows(a).Item(3)) - f_start_value > fmax_value) Then
                    fmax_value = Double.Parse(dt_T7.Rows(a).Item(3)) - f_start_value
                    fmax_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                End If
            Next

            ' The sum covers the baseline-relative readings of every window row. The window check
            ' keeps the divisor at 1 or more.
            favg = 0
            For a = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T7.Rows(a).Item(3)) - f_start_value
            Next
            favg = favg / (f_end_position - f_start_position)

            'calculate total impulse
            ito = 0
            ' Trapezoid impulse over column 3, using the real time gaps between rows.
            For a = f_start_position To f_end_position - 1
                ito = ito + ((Double.Parse(dt_T7.Rows(a).Item(3)) - f_start_value + Double.Parse(dt_T7.Rows(a + 1).Item(3)) - f_start_value) / 2) * (Double.Parse(dt_T7.Rows(a + 1).Item(1)) - Double.Parse(dt_T7.Rows(a).Item(1)))
            Next

            'calculate nominal mgr
            If (TextBox_MGR_T7.Text <> "") Then
                ' A typed Mgr wins. Otherwise Mgr comes from the column 3 baseline and a column 3
                ' sample after the end.
                mgr = TextBox_MGR_T7.Text
            Else
                If (f_start_position >= 1) Then
                    mgr_start = Double.Parse(dt_T7.Rows(f_start_position - 1).Item(3))
                Else
                    mgr_start = Double.Parse(dt_T7.Rows(f_start_position).Item(3))
                End If
                ' The last offset that fits in the table supplies mgr_end: +10 if it exists, else
                ' the largest of +5 down to +0.
                If (f_end_position + 0 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 0).Item(3))
                End If
                If (f_end_position + 1 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 1).Item(3))
                End If
                If (f_end_position + 2 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 2).Item(3))
                End If
                If (f_end_position + 3 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 3).Item(3))
                End If
                If (f_end_position + 4 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 4).Item(3))
                End If
                If (f_end_position + 5 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 5).Item(3))
                End If
                If (f_end_position + 10 <= dt_T7.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T7.Rows(f_end_position + 10).Item(3))
                End If
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If

            ' Channel B Isp, again from the unrounded ito and mgr.
            isp = ito / (mgr * 0.00980665002864)

            'determine motor class
            motor_class = ""
            motor_level = ""
            ' The same inclusive-upper bands as channel A, applied to channel B's impulse.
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

            ' These become the window for CHC and CHT later in this call, since those blocks take
            ' their window only from the boxes.
            TextBox_Xmin_T7.Text = f_start_position.ToString
            TextBox_Xmax_T7.Text = f_end_position.ToString

            ' Rounding is again for display only, after every derived figure is computed.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            Label_Fmax_T7.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T7.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T7.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T7.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T7.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T7.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T7.Text = "Mgr=" + mgr.ToString + " gr"
            ' These overwrite channel A's text, so with both channels ticked the labels show
            ' channel B.
            Label_CLASS_T7.Text = "CLASS " + motor_class
            Label_M_LEVEL_T7.Text = motor_level

            Label_Fmax_T7.Visible = True
            Label_TFmax_T7.Visible = True
            Label_Favg_T7.Visible = True
            Label_Tburn_T7.Visible = True
            Label_Isp_T7.Visible = True
            Label_Ito_T7.Visible = True
            Label_Mgr_T7.Visible = True
            Label_CLASS_T7.Visible = True
            Label_M_LEVEL_T7.Visible = True

            ' The summary labels likewise end up showing channel B's figures.
            Label_Fmax_T7_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T7_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T7_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T7_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T7_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T7_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            Label_Fmax_T7_SUMMARY.Visible = True
            Label_Favg_T7_SUMMARY.Visible = True
            Label_Ito_T7_SUMMARY.Visible = True
            Label_Isp_T7_SUMMARY.Visible = True
            Label_Tburn_T7_SUMMARY.Visible = True
            Label_Mgr_T7_SUMMARY.Visible = True

            ' The Y range rules match channel A's: typed values first, otherwise 0 and (peak + 1)
            ' × 1.05.
            If (TextBox_Ymin_T7.Text <> "") Then
                T7_y_min_abs = TextBox_Ymin_T7.Text
            Else
                T7_y_min_abs = 0
            End If
            If (TextBox_Ymax_T7.Text <> "") Then
                T7_y_max_abs = TextBox_Ymax_T7.Text
            Else
                T7_y_max_abs = fmax_value + 1
                T7_y_max_abs = T7_y_max_abs + (T7_y_max_abs * 0.05)
            End If

            ' The swap keeps the axis minimum below the maximum.
            If (T7_y_min_abs > T7_y_max_abs) Then
                temp = T7_y_max_abs
                T7_y_max_abs = T7_y_min_abs
                T7_y_min_abs = temp
            End If

            ' Series T7_CHA keeps its points, so with both channels ticked both curves share the
            ' axis range set here.
            Chart_T7.Series("T7_CHB").Points.Clear()
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.Minimum = Math.Round(T7_y_min_abs, 2)
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.Maximum = Math.Round(T7_y_max_abs, 2)
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MajorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MinorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MajorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MinorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.LabelStyle.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").CursorX.IsUserEnabled = True
            Chart_T7.ChartAreas("ChartArea_T7").CursorX.IsUserSelectionEnabled = True

            Chart_T7.ChartAreas("ChartArea_T7").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

            Chart_T7.ChartAreas("ChartArea_T7").Visible = True

            ' This replaces any channel A points in the summary table.
            dt_T7_SUMMARY.Clear()
            ' The 15 points before the start, with the same filler rule as channel A: y = 0 at
            ' negative times, spaced by the first step of the window.
            For i = 15 To 1 Step -1
                If (f_start_position - i >= 0) Then
                    x = Double.Parse(dt_T7.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T7.Rows(f_start_position - i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHB").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHB").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                Else
                    x = -i * ((Double.Parse(dt_T7.Rows(f_start_position + 1).Item(1))) - (Double.Parse(dt_T7.Rows(f_start_position + 0).Item(1))))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHB").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHB").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                End If

            Next

            'START
            x = Double.Parse(dt_T7.Rows(f_start_position).Item(1)) - f_start_time
            y = T7_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T7.Rows(f_start_position).Item(1)) - f_start_time
            y = T7_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("START").Points.AddXY(x, y)
            '...............................................................................
            For a = f_start_position To f_end_position
                ' Column 3 readings relative to the baseline, over the inclusive window.
                x = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                y = Double.Parse(dt_T7.Rows(a).Item(3)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T7.Series("T7_CHB").Points.AddXY(x, y)
                Chart_T7.Series("T7_CHB").ToolTip = "#VALX : #VALY"
                dt_T7_SUMMARY.Rows.Add(x, y)
            Next
            '...............................................................................
            'END
            x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            ' END gets its own vertical line for channel B's end.
            y = T7_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            y = T7_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("END").Points.AddXY(x, y)
            '...............................................................................
            For i = 1 To 15
                ' After the end, real rows are used while they exist, then points at y = 0 spaced
                ' by the step at the start of the window.
                If (f_end_position + i <= dt_T7.Rows.Count - 1) Then
                    x = Double.Parse(dt_T7.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T7.Rows(f_end_position + i).Item(3)) - f_start_value
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHB").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHB").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time + i * ((Double.Parse(dt_T7.Rows(f_start_position + 1).Item(1))) - (Double.Parse(dt_T7.Rows(f_start_position + 0).Item(1))))
                    y = 0
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHB").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHB").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' The same uncheck-then-check toggle, so the summary handler runs for channel B's
            ' data.
            CheckBox_T7_SUMMARY.Checked = False
            CheckBox_T7_SUMMARY.Checked = True

        End If

        ' Channel C block: no detection and no baseline subtraction; column 4 readings are used
        ' raw. The window comes only from the Xmin/Xmax boxes, which A or B may have just filled.
        ' An empty box leaves the matching position and time as they were before.
        If (CheckBox_CHC_T7.Checked = True) Then

            x_min = 1
            x_max = dt_T7.Rows.Count - 1

            ' The start row and its time come from the box. Its earlier-row rule mirrors the other
            ' blocks.
            If (TextBox_Xmin_T7.Text <> "") Then
                f_start_position = Double.Parse(TextBox_Xmin_T7.Text)
                f_start_time = Double.Parse(dt_T7.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then
                    f_start_value = Double.Parse(dt_T7.Rows(f_start_position - 1).Item(4))
                Else
                    f_start_value = Double.Parse(dt_T7.Rows(f_start_position).Item(4))
                End If
            End If

            ' The end row comes from the box, and f_end_time is measured from the current
            ' f_start_time.
            If (TextBox_Xmax_T7.Text <> "") Then
                f_end_position = Double.Parse(TextBox_Xmax_T7.Text)
                f_end_time = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' With both boxes empty and nothing carried over, start and end are equal here and the
            ' method ends.
            If (f_start_position = f_end_position Or f_start_position >= f_end_position) Then
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If

            'calculate thrust
            fmax_value = -1000000000
            ' Raw maximum of column 4. The -1000000000 seed lets negative readings count too.
            For a = f_start_position To f_end_position
                If (Double.Parse(dt_T7.Rows(a).Item(4)) > fmax_value) Then
                    fmax_value = Double.Parse(dt_T7.Rows(a).Item(4))
                    fmax_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                End If
            Next

            favg = 0
            For a = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T7.Rows(a).Item(4))
            Next
            ' Divides by the number of samples in the window. Example: rows 10 to 20 are 11
            ' samples.
            favg = favg / (f_end_position - f_start_position + 1)

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' Channel C reuses the force labels with its own prefixes and no unit.
            Label_Fmax_T7.Text = "CHCmax=" + fmax_value.ToString
            Label_TFmax_T7.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Favg_T7.Text = "CHCavg=" + favg.ToString

            Label_Fmax_T7.Visible = True
            Label_TFmax_T7.Visible = True
            Label_Favg_T7.Visible = True

            ' On the summary, the Ito label carries the time of the maximum and the Tburn label
            ' carries the average.
            Label_Fmax_T7_SUMMARY.Text = "CHCmax=" + fmax_value.ToString
            Label_Ito_T7_SUMMARY.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T7_SUMMARY.Text = "CHCavg=" + favg.ToString

            Label_Fmax_T7_SUMMARY.Visible = True
            Label_Ito_T7_SUMMARY.Visible = True
            Label_Tburn_T7_SUMMARY.Visible = True

            ' This block reads TextBox_Ymin_T7 and TextBox_Ymax_T7. With Ymin empty,
            ' T7_y_min_abs keeps its earlier value, and AxisY.Minimum is not set in this block.
            If (TextBox_Ymin_T7.Text <> "") Then
                T7_y_min_abs = TextBox_Ymin_T7.Text
            Else
            End If
            ' An automatic maximum is built from the raw peak: peak + 1, plus 5 percent.
            If (TextBox_Ymax_T7.Text <> "") Then
                T7_y_max_abs = TextBox_Ymax_T7.Text
            Else
                T7_y_max_abs = fmax_value + 1
                T7_y_max_abs = T7_y_max_abs + (T7_y_max_abs * 0.05)
            End If

            ' The comparison may use a Ymin carried over from before, so the swap still keeps the
            ' limits in order.
            If (T7_y_min_abs > T7_y_max_abs) Then
                temp = T7_y_max_abs
                T7_y_max_abs = T7_y_min_abs
                T7_y_min_abs = temp
            End If

            ' Series T7_CHC is cleared just before refilling; the other channels' series are left
            ' in place.
            Chart_T7.Series("T7_CHC").Points.Clear()
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.Maximum = Math.Round(T7_y_max_abs, 2)
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MajorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MinorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MajorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MinorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.LabelStyle.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").CursorX.IsUserEnabled = True
            Chart_T7.ChartAreas("ChartArea_T7").CursorX.IsUserSelectionEnabled = True

            Chart_T7.ChartAreas("ChartArea_T7").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

            Chart_T7.ChartAreas("ChartArea_T7").Visible = True

            ' This replaces any CHA or CHB data in the summary table.
            dt_T7_SUMMARY.Clear()
            ' Because the values are raw, the points made up before row 0 repeat the start row's
            ' reading instead of 0, so the curve runs flat into the window. Example: start at row
            ' 2 gives 13 flat points, then rows 0 and 1.
            For i = 15 To 1 Step -1
                If (f_start_position - i >= 0) Then
                    x = Double.Parse(dt_T7.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T7.Rows(f_start_position - i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHC").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHC").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                Else
                    x = -i * ((Double.Parse(dt_T7.Rows(f_start_position + 1).Item(1))) - (Double.Parse(dt_T7.Rows(f_start_position + 0).Item(1))))
                    y = Double.Parse(dt_T7.Rows(f_start_position - 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHC").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHC").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                End If

            Next

            'START
            x = Double.Parse(dt_T7.Rows(f_start_position).Item(1)) - f_start_time
            ' START is a vertical line at x = 0, from the current lower Y limit to the upper one.
            y = T7_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T7.Rows(f_start_position).Item(1)) - f_start_time
            y = T7_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("START").Points.AddXY(x, y)
            '...............................................................................
            For a = f_start_position To f_end_position
                ' Column 4 readings, unshifted, over the inclusive window.
                x = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                y = Double.Parse(dt_T7.Rows(a).Item(4))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T7.Series("T7_CHC").Points.AddXY(x, y)
                Chart_T7.Series("T7_CHC").ToolTip = "#VALX : #VALY"
                dt_T7_SUMMARY.Rows.Add(x, y)
            Next
            '...............................................................................
            'END
            x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            ' END marks the end row's relative time.
            y = T7_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            y = T7_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("END").Points.AddXY(x, y)
            '...............................................................................
            For i = 1 To 15
                ' Points made up past the last row repeat the end row's reading, keeping the curve
                ' flat to the right.
                If (f_end_position + i <= dt_T7.Rows.Count - 1) Then
                    x = Double.Parse(dt_T7.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T7.Rows(f_end_position + i).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHC").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHC").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time + i * ((Double.Parse(dt_T7.Rows(f_start_position + 1).Item(1))) - (Double.Parse(dt_T7.Rows(f_start_position + 0).Item(1))))
                    y = Double.Parse(dt_T7.Rows(f_end_position + 0).Item(4))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHC").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHC").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' This toggle has the summary handler process channel C's points.
            CheckBox_T7_SUMMARY.Checked = False
            CheckBox_T7_SUMMARY.Checked = True

            ' This resets T7_y_min_abs to the axis minimum. The axis minimum already reflects any
            ' typed Ymin.
            T7_y_min_abs = Chart_T7.ChartAreas("ChartArea_T7").AxisY.Minimum

        End If

        ' Channel T block: the same steps as channel C on column 5, with " C" as the unit on the
        ' labels. Its window likewise comes only from the boxes or from values already held.
        If (CheckBox_CHT_T7.Checked = True) Then

            x_min = 1
            x_max = dt_T7.Rows.Count - 1

            ' The start row and its time come from the typed or carried-over Xmin. The column 5
            ' baseline read here is not subtracted from any reading in this block.
            If (TextBox_Xmin_T7.Text <> "") Then
                f_start_position = Double.Parse(TextBox_Xmin_T7.Text)
                f_start_time = Double.Parse(dt_T7.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then
                    f_start_value = Double.Parse(dt_T7.Rows(f_start_position - 1).Item(5))
                Else
                    f_start_value = Double.Parse(dt_T7.Rows(f_start_position).Item(5))
                End If
            End If

            ' The end row comes from Xmax. A number beyond the table makes the row lookup throw.
            If (TextBox_Xmax_T7.Text <> "") Then
                f_end_position = Double.Parse(TextBox_Xmax_T7.Text)
                f_end_time = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' An unusable window ends the method, leaving CHT's series empty.
            If (f_start_position = f_end_position Or f_start_position >= f_end_position) Then
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If

            'calculate thrust
            fmax_value = -1000000000
            ' Raw maximum of column 5. Ties keep the earliest row.
            For a = f_start_position To f_end_position
                If (Double.Parse(dt_T7.Rows(a).Item(5)) > fmax_value) Then
                    fmax_value = Double.Parse(dt_T7.Rows(a).Item(5))
                    fmax_time = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                End If
            Next

            favg = 0
            For a = f_start_position To f_end_position
                favg = favg + Double.Parse(dt_T7.Rows(a).Item(5))
            Next
            ' The mean divides the sum by the sample count: end - start + 1.
            favg = favg / (f_end_position - f_start_position + 1)

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' These labels overwrite whatever an earlier block wrote there in this call.
            Label_Fmax_T7.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_TFmax_T7.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Favg_T7.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T7.Visible = True
            Label_TFmax_T7.Visible = True
            Label_Favg_T7.Visible = True

            ' Summary reuse as in channel C: the Ito label shows the time of the maximum and the
            ' Tburn label shows the average.
            Label_Fmax_T7_SUMMARY.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_Ito_T7_SUMMARY.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T7_SUMMARY.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T7_SUMMARY.Visible = True
            Label_Ito_T7_SUMMARY.Visible = True
            Label_Tburn_T7_SUMMARY.Visible = True

            ' An empty Ymin keeps T7_y_min_abs as it was, which after a CHC block is the axis
            ' minimum that block read back.
            If (TextBox_Ymin_T7.Text <> "") Then
                T7_y_min_abs = TextBox_Ymin_T7.Text
            Else
            End If
            ' Without a typed Ymax, the top of the range follows column 5's peak: (peak + 1) ×
            ' 1.05.
            If (TextBox_Ymax_T7.Text <> "") Then
                T7_y_max_abs = TextBox_Ymax_T7.Text
            Else
                T7_y_max_abs = fmax_value + 1
                T7_y_max_abs = T7_y_max_abs + (T7_y_max_abs * 0.05)
            End If

            ' The swap keeps the limits ordered when a carried-over or typed Ymin exceeds the
            ' computed maximum.
            If (T7_y_min_abs > T7_y_max_abs) Then
                temp = T7_y_max_abs
                T7_y_max_abs = T7_y_min_abs
                T7_y_min_abs = temp
            End If

            ' Only T7_CHT is cleared; earlier channels' curves remain and share the new upper
            ' limit.
            Chart_T7.Series("T7_CHT").Points.Clear()
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.Maximum = Math.Round(T7_y_max_abs, 2)
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MajorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MinorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MajorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MinorGrid.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.LabelStyle.Enabled = True
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.IntervalAutoMode = True
            Chart_T7.ChartAreas("ChartArea_T7").CursorX.IsUserEnabled = True
            Chart_T7.ChartAreas("ChartArea_T7").CursorX.IsUserSelectionEnabled = True

            Chart_T7.ChartAreas("ChartArea_T7").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All

            Chart_T7.ChartAreas("ChartArea_T7").Visible = True

            ' This replaces any earlier channel's data in the summary table.
            dt_T7_SUMMARY.Clear()
            ' Points made up before row 0 repeat the start row's column 5 reading.
            For i = 15 To 1 Step -1
                If (f_start_position - i >= 0) Then
                    x = Double.Parse(dt_T7.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T7.Rows(f_start_position - i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHT").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHT").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                Else
                    x = -i * ((Double.Parse(dt_T7.Rows(f_start_position + 1).Item(1))) - (Double.Parse(dt_T7.Rows(f_start_position + 0).Item(1))))
                    y = Double.Parse(dt_T7.Rows(f_start_position - 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHT").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHT").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                End If

            Next

            'START
            x = Double.Parse(dt_T7.Rows(f_start_position).Item(1)) - f_start_time
            ' START marks x = 0 from the lower Y limit to the upper one.
            y = T7_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T7.Rows(f_start_position).Item(1)) - f_start_time
            y = T7_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("START").Points.AddXY(x, y)
            '...............................................................................
            For a = f_start_position To f_end_position
                ' Column 5 readings, unshifted, over the inclusive window.
                x = Double.Parse(dt_T7.Rows(a).Item(1)) - f_start_time
                y = Double.Parse(dt_T7.Rows(a).Item(5))
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)
                Chart_T7.Series("T7_CHT").Points.AddXY(x, y)
                Chart_T7.Series("T7_CHT").ToolTip = "#VALX : #VALY"
                dt_T7_SUMMARY.Rows.Add(x, y)
            Next
            '...............................................................................
            'END
            x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            ' END marks the end row's relative time across the Y range.
            y = T7_y_min_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time
            y = T7_y_max_abs
            x = Math.Round(x, 3)
            y = Math.Round(y, 3)
            Chart_T7.Series("END").Points.AddXY(x, y)
            '...............................................................................
            For i = 1 To 15
                ' Past the last row, points repeat the end row's column 5 reading, spaced by the
                ' start step.
                If (f_end_position + i <= dt_T7.Rows.Count - 1) Then
                    x = Double.Parse(dt_T7.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T7.Rows(f_end_position + i).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHT").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHT").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                Else
                    x = Double.Parse(dt_T7.Rows(f_end_position).Item(1)) - f_start_time + i * ((Double.Parse(dt_T7.Rows(f_start_position + 1).Item(1))) - (Double.Parse(dt_T7.Rows(f_start_position + 0).Item(1))))
                    y = Double.Parse(dt_T7.Rows(f_end_position + 0).Item(5))
                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)
                    Chart_T7.Series("T7_CHT").Points.AddXY(x, y)
                    Chart_T7.Series("T7_CHT").ToolTip = "#VALX : #VALY"
                    dt_T7_SUMMARY.Rows.Add(x, y)
                End If
            Next

            ' This toggle triggers the summary handler for channel T's points.
            CheckBox_T7_SUMMARY.Checked = False
            CheckBox_T7_SUMMARY.Checked = True

            ' This leaves T7_y_min_abs equal to the lower limit the chart actually uses, so a
            ' later call that starts with an empty Ymin begins from it.
            T7_y_min_abs = Chart_T7.ChartAreas("ChartArea_T7").AxisY.Minimum

        End If

    End Sub

End Class
