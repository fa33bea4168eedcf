' Analyses one recorded run held in dt_T8, with time in column 1 and four channels in columns 2 to
' 5, and draws each ticked channel on Chart_T8 with its figures in labels. For channels A and B it
' finds a burn window, either automatically from a run of rising samples or a waiver threshold, or
' from positions typed into TextBox_Xmin_T8 and TextBox_Xmax_T8. It then computes peak, mean,
' trapezoid impulse, mass, Isp and a class from the baseline-subtracted samples. Channels C and T
' take their window only from those boxes, or from positions left by an earlier block, and report
' raw peak and mean. All blocks share the position, time, baseline and axis-limit fields, and each
' writes or reads the window through the text boxes, so the order of the blocks matters. Each
' block also refills dt_T8_SUMMARY with its plotted points and toggles CheckBox_T8_SUMMARY.
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    Sub PlotOffLine_T8()

        Chart_T8.ChartAreas("ChartArea_T8").Visible = False

        HideLabels_T8()

        ' Every channel series is emptied whether or not its box is ticked, so an unticked channel
        ' disappears from the chart on each redraw.
        Chart_T8.Series("T8_CHA").Points.Clear()
        Chart_T8.Series("T8_CHB").Points.Clear()
        Chart_T8.Series("T8_CHC").Points.Clear()
        Chart_T8.Series("T8_CHT").Points.Clear()

        ' The summary labels are hidden before any block runs; if a block leaves at the position
        ' check below, they stay hidden, so no stale figures remain on show.
        Chart_SUMMARY.Series("T8_SUMMARY").Points.Clear()

        Label_Fmax_T8_SUMMARY.Visible = False
        Label_Favg_T8_SUMMARY.Visible = False
        Label_Ito_T8_SUMMARY.Visible = False
        Label_Isp_T8_SUMMARY.Visible = False
        Label_Tburn_T8_SUMMARY.Visible = False
        Label_Mgr_T8_SUMMARY.Visible = False

        ' START and END are cleared only here, once per call; each channel block appends its own
        ' two-point markers, so ticking several channels leaves several marker lines in these two
        ' series.
        Chart_T8.Series("START").Points.Clear()
        Chart_T8.Series("END").Points.Clear()

        ' Channel A works on column 2 of dt_T8, with column 1 as the time base for every channel.
        If CheckBox_CHA_T8.Checked = True Then

            ' x_min is fixed at 1, so every scan starts at row 0; x_max is the last row index,
            ' e.g. 500 rows give x_max = 499.
            x_min = 1
            x_max = (dt_T8.Rows.Count) - 1

            ' Incremental start detection: the first run of N strictly rising samples marks the
            ' start, with N read from TextBox_INCREMENTS_T8. The text is compared as a number, so
            ' only 2 to 10 match a branch; any other number leaves the start fields with the
            ' values they already held, and non-numeric text raises a conversion error at the
            ' first comparison.
            If CheckBox_INCREMENTAL_T8.Checked = True Then

                If TextBox_INCREMENTS_T8.Text = 2 Then

                    ' The window reads rows i and i+1, and the upper bound x_max - 2 keeps the
                    ' last window inside the table, ending at row x_max - 1.
                    For i As Integer = (x_min - 1) To (x_max - 2)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)

                        If y1 < y2 Then

                            ' The start is the first sample of the rising run and its time becomes
                            ' the zero of the time axis; Exit For keeps the earliest match.
                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            ' The baseline f_start_value is the sample one row before the start,
                            ' which is subtracted from every plotted and measured value; at row 0
                            ' there is no earlier row, so the start sample itself is used.
                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

                ' Worked case for N = 3 with column values 5, 5, 6, 7, 8: at i = 0 the test 5 < 5
                ' fails, and at i = 1 the test 5 < 6 and 6 < 7 passes, so the start position is 1
                ' and the baseline is row 0's value, 5.
                If TextBox_INCREMENTS_T8.Text = 3 Then

                    For i As Integer = (x_min - 1) To (x_max - 3)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)
                        y3 = dt_T8.Rows(i + 2)(2)

                        If y1 < y2 And y2 < y3 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

                ' Each larger N demands a longer unbroken rise, so noisy data matches later or not
                ' at all; when nothing matches, the start keeps its previous value.
                If TextBox_INCREMENTS_T8.Text = 4 Then

                    For i As Integer = (x_min - 1) To (x_max - 4)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)
                        y3 = dt_T8.Rows(i + 2)(2)
                        y4 = dt_T8.Rows(i + 3)(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 5 Then

                    For i As Integer = (x_min - 1) To (x_max - 5)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)
                        y3 = dt_T8.Rows(i + 2)(2)
                        y4 = dt_T8.Rows(i + 3)(2)
                        y5 = dt_T8.Rows(i + 4)(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 6 Then

                    For i As Integer = (x_min - 1) To (x_max - 6)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)
                        y3 = dt_T8.Rows(i + 2)(2)
                        y4 = dt_T8.Rows(i + 3)(2)
                        y5 = dt_T8.Rows(i + 4)(2)
                        y6 = dt_T8.Rows(i + 5)(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 7 Then

                    For i As Integer = (x_min - 1) To (x_max - 7)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)
                        y3 = dt_T8.Rows(i + 2)(2)
                        y4 = dt_T8.Rows(i + 3)(2)
                        y5 = dt_T8.Rows(i + 4)(2)
                        y6 = dt_T8.Rows(i + 5)(2)
                        y7 = dt_T8.Rows(i + 6)(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 8 Then

                    For i As Integer = (x_min - 1) To (x_max - 8)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)
                        y3 = dt_T8.Rows(i + 2)(2)
                        y4 = dt_T8.Rows(i + 3)(2)
                        y5 = dt_T8.Rows(i + 4)(2)
                        y6 = dt_T8.Rows(i + 5)(2)
                        y7 = dt_T8.Rows(i + 6)(2)
                        y8 = dt_T8.Rows(i + 7)(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 9 Then

                    For i As Integer = (x_min - 1) To (x_max - 9)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)
                        y3 = dt_T8.Rows(i + 2)(2)
                        y4 = dt_T8.Rows(i + 3)(2)
                        y5 = dt_T8.Rows(i + 4)(2)
                        y6 = dt_T8.Rows(i + 5)(2)
                        y7 = dt_T8.Rows(i + 6)(2)
                        y8 = dt_T8.Rows(i + 7)(2)
                        y9 = dt_T8.Rows(i + 8)(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

                ' With N = 10 the window spans rows i to i+9, so the bound x_max - 10 makes row
                ' x_max - 1 the last row read.
                If TextBox_INCREMENTS_T8.Text = 10 Then

                    For i As Integer = (x_min - 1) To (x_max - 10)

                        y1 = dt_T8.Rows(i + 0)(2)
                        y2 = dt_T8.Rows(i + 1)(2)
                        y3 = dt_T8.Rows(i + 2)(2)
                        y4 = dt_T8.Rows(i + 3)(2)
                        y5 = dt_T8.Rows(i + 4)(2)
                        y6 = dt_T8.Rows(i + 5)(2)
                        y7 = dt_T8.Rows(i + 6)(2)
                        y8 = dt_T8.Rows(i + 7)(2)
                        y9 = dt_T8.Rows(i + 8)(2)
                        y10 = dt_T8.Rows(i + 9)(2)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                            End If

                            Exit For

                        End If

                    Next

                End If

            End If

            ' Waiver start detection: the first row whose value exceeds row 0's value by at least
            ' the waiver. It runs after the incremental scan, so when both boxes are ticked a
            ' waiver match replaces the incremental one. Example: row 0 reads 0.2 and the waiver
            ' is 1.5, so the start is the first row reading 1.7 or more.
            If CheckBox_WAIVER_T8.Checked = True Then

                waiver = Double.Parse(TextBox_WAIVER_T8.Text)

                ' The window here is the single row i, so the bound can go up to x_max and the
                ' last row is included.
                For i As Integer = (x_min - 1) To (x_max)

                    y1 = dt_T8.Rows(i + 0)(2)

                    If (y1 - dt_T8.Rows(0)(2)) >= waiver Then

                        f_start_position = i
                        f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                        If f_start_position >= 1 Then

                            f_start_value = Double.Parse(dt_T8.Rows(i - 1)(2))

                        Else

                            f_start_value = Double.Parse(dt_T8.Rows(i)(2))

                        End If

                        Exit For

                    End If

                Next

            End If

            ' A non-empty Xmin overrides both detectors. Because the chosen start is written back
            ' into this box after a successful run, a later call with the box still filled reuses
            ' that position instead of detecting again. The baseline follows the same
            ' one-row-earlier rule.
            If TextBox_Xmin_T8.Text <> "" Then

                f_start_position = Double.Parse(TextBox_Xmin_T8.Text)
                f_start_time = Double.Parse(dt_T8.Rows(f_start_position)(1))

                If f_start_position >= 1 Then

                    f_start_value = Double.Parse(dt_T8.Rows(f_start_position - 1)(2))

                Else

                    f_start_value = Double.Parse(dt_T8.Rows(f_start_position)(2))

                End If

            End If

            ' The end starts equal to the start, so an end search that finds nothing leaves the
            ' two equal and the position check below stops the method.
            f_end_position = f_start_position
            ' Incremental end detection: scanning from the start, the end is the first row whose
            ' raw value has fallen to the baseline or below and that lies more than steady_state
            ' seconds after the start. Example: start time 2.0 and steady_state 0.5: a low reading
            ' at 2.3 is ignored, and the first low reading at 2.6 or later is the end. The bound
            ' x_max - 1 means the last row can never be chosen.
            If CheckBox_INCREMENTAL_T8.Checked = True Then

                steady_state = Double.Parse(TextBox_STEADY_STATE_T8.Text)

                For i As Integer = f_start_position To (x_max - 1)

                    y1 = Double.Parse(dt_T8.Rows(i)(2))
                    f_end_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time

                    If y1 <= f_start_value And f_end_time > steady_state Then

                        f_end_position = i
                        ' If no row qualifies, f_end_time is left holding the offset of the last
                        ' row checked, while f_end_position stays at the start.
                        f_end_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time
                        Exit For

                    End If
                Next

            End If

            ' Waiver end detection compares the baseline-subtracted value with the waiver under
            ' the same steady_state delay. It rescans from the start after the incremental search,
            ' so its match replaces the incremental end when both boxes are ticked.
            If CheckBox_WAIVER_T8.Checked = True Then

                waiver = Double.Parse(TextBox_WAIVER_T8.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T8.Text)

                For i As Integer = f_start_position To (x_max - 1)
                    y1 = Double.Parse(dt_T8.Rows(i)(2)) - f_start_value
                    f_end_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time

                    If y1 <= waiver And f_end_time > steady_state Then
                        f_end_position = i
                        f_end_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time
                        Exit For
                    End If

                Next

            End If

            ' A non-empty Xmax overrides the detected end, and f_end_time is measured from
            ' whichever f_start_time the steps above left.
            If TextBox_Xmax_T8.Text <> "" Then

                f_end_position = Double.Parse(TextBox_Xmax_T8.Text)
                f_end_time = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time

            End If

            ' This also catches the case where no end was found. f_end_position then stays at
            ' the start. Exit Sub leaves the whole
            ' method, so the remaining channel blocks are skipped and the chart area stays hidden.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then

                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", 48 + 0, "ERROR") = 1 Then

                    Exit Sub
                End If

            End If

            ' The large negative sentinel is replaced by the first sample, and the strict
            ' comparison keeps the earliest of equal peaks; fmax_time is measured from the start
            ' time.
            fmax_value = -1000000000

            For i As Integer = f_start_position To f_end_position

                If Double.Parse(dt_T8.Rows(i)(2)) - f_start_value > fmax_value Then

                    fmax_value = Double.Parse(dt_T8.Rows(i)(2)) - f_start_value
                    fmax_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time

                End If

            Next

            ' The mean sums every sample from start to end inclusive, all baseline-subtracted.
            favg = 0

            For i As Integer = f_start_position To f_end_position

                favg = favg + (Double.Parse(dt_T8.Rows(i)(2)) - f_start_value)

            Next

            ' The divisor is end minus start, not the sample count: start 10 and end 20 sum 11
            ' samples and divide by 10. The position check above keeps this divisor at 1 or more.
            favg = favg / (f_end_position - f_start_position)

            ' Total impulse by the trapezoid rule: each pair of neighbouring samples contributes
            ' their mean baseline-subtracted value times their actual time gap, so uneven sampling
            ' is handled.
            ito = 0

            For i As Integer = f_start_position To f_end_position - 1

                ' Example: zeroed readings 0, 10, 10, 0 spaced 0.1 s apart give 0.5 + 1.0 + 0.5 =
                ' 2.0 N·s, which falls in class A below.
                ito = ito + (((Double.Parse(dt_T8.Rows(i)(2)) - f_start_value) + Double.Parse(dt_T8.Rows(i + 1)(2)) - f_start_value) / 2) * (Double.Parse(dt_T8.Rows(i + 1)(1)) - Double.Parse(dt_T8.Rows(i)(1)))

            Next

            ' A mass typed in TextBox_MGR_T8 is taken as grams; otherwise it is derived from the
            ' channel readings before the start and after the end.
            If TextBox_MGR_T8.Text <> "" Then

                mgr = CDbl(TextBox_MGR_T8.Text) 'grams

            Else

                ' The reading before the burn comes from the same row that supplies the baseline.
                If f_start_position >= 1 Then

                    mgr_start = Double.Parse(dt_T8.Rows(f_start_position - 1)(2))

                Else

                    mgr_start = Double.Parse(dt_T8.Rows(f_start_position)(2))

                End If

                ' Each following test overwrites mgr_end when its row exists, so the reading comes
                ' from the farthest of rows end, end+1 to end+5, or end+10 that is in the table.
                ' With 100 rows: an end of 85 reads row 95, an end of 92 reads row 97, and an end
                ' of 97 reads row 99.
                If (f_end_position + 0) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 0)(2))

                End If
                If (f_end_position + 1) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 1)(2))

                End If
                If (f_end_position + 2) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 2)(2))

                End If
                If (f_end_position + 3) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 3)(2))

                End If
                If (f_end_position + 4) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 4)(2))

                End If
                If (f_end_position + 5) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 5)(2))

                End If
                If (f_end_position + 10) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 10)(2))

                End If

                ' The drop between the two readings is divided by 0.00980665 to give grams: a drop
                ' of 0.49 gives about 49.97. Equal readings give a mass of 0, and the Isp division
                ' below then yields Infinity or NaN under Double rules instead of raising an
                ' error.
                mgr = (mgr_start - mgr_end) / 0.00980665 'grams

            End If

            ' Isp is the unrounded impulse divided by the mass scaled by this constant: ito 10 and
            ' mgr 50 give 10 / (50 × 0.00980665) ≈ 20.39 sec.
            isp = ((ito) / (mgr * 0.00980665002864)) 'sec

            ' The class bounds double at each step and the upper bounds are inclusive, so exactly
            ' 2.5 N·s is class A. An impulse of zero or less, or above 40960, matches no range,
            ' and motor_class and motor_level stay empty. Classification uses the
            ' unrounded impulse.
            motor_class = ""
            motor_level = ""
            ' The ranges are tested as separate Ifs rather than ElseIf, but they do not overlap,
            ' so at most one assigns the class and level.
            If 0.0 < ito And ito <= 0.3125 Then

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

            If 640.0 < ito And ito <= 1280 Then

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

            ' The window is written back to the boxes. The manual-override steps of the next call
            ' read it from there, as do later blocks in this same call.
            TextBox_Xmin_T8.Text = (f_start_position).ToString
            TextBox_Xmax_T8.Text = (f_end_position).ToString

            ' Rounding happens only after the class and Isp are computed, so it affects only what
            ' is displayed; the mass is shown in whole grams.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' ToString uses the current culture, so the decimal separator in the labels follows
            ' the system settings.
            Label_Fmax_T8.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T8.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T8.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T8.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T8.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T8.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T8.Text = "Mgr=" + mgr.ToString + " gr"

            Label_CLASS_T8.Text = "CLASS " + motor_class
            Label_M_LEVEL_T8.Text = motor_level

            Label_Fmax_T8.Visible = True
            Label_TFmax_T8.Visible = True
            Label_Favg_T8.Visible = True
            Label_Tburn_T8.Visible = True
            Label_Isp_T8.Visible = True
            Label_Ito_T8.Visible = True
            Label_Mgr_T8.Visible = True
            Label_CLASS_T8.Visible = True
            Label_M_LEVEL_T8.Visible = True

            ' The summary labels repeat the same figures without peak time or class; a later
            ' ticked channel overwrites them.
            Label_Fmax_T8_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T8_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T8_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T8_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T8_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T8_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            Label_Fmax_T8_SUMMARY.Visible = True
            Label_Favg_T8_SUMMARY.Visible = True
            Label_Ito_T8_SUMMARY.Visible = True
            Label_Isp_T8_SUMMARY.Visible = True
            Label_Tburn_T8_SUMMARY.Visible = True
            Label_Mgr_T8_SUMMARY.Visible = True

            ' Empty limit boxes fall back to 0 for the bottom, and to the peak plus 1 with 5%
            ' headroom for the top: a peak of 20 gives 21 × 1.05 = 22.05.
            If TextBox_Ymin_T8.Text <> "" Then

                T8_y_min_abs = CDbl(TextBox_Ymin_T8.Text)

            Else

                T8_y_min_abs = 0

            End If


            If TextBox_Ymax_T8.Text <> "" Then

                T8_y_max_abs = CDbl(TextBox_Ymax_T8.Text)

            Else

                T8_y_max_abs = fmax_value + 1.0
                T8_y_max_abs = T8_y_max_abs + (T8_y_max_abs * (5.0 / 100))

            End If

            ' Reversed limits are swapped, so a Ymin above Ymax still produces a valid axis.
            If T8_y_min_abs > T8_y_max_abs Then

                temp = T8_y_max_abs
                T8_y_max_abs = T8_y_min_abs
                T8_y_min_abs = temp

            End If

            Chart_T8.Series("T8_CHA").Points.Clear()

            ' The axis range is rounded to two decimals, while the marker points below use the
            ' limits rounded to three.
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.Minimum = Math.Round(T8_y_min_abs, 2)
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.Maximum = Math.Round(T8_y_max_abs, 2)
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.IntervalAutoMode = -1
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MajorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MinorGrid.Enabled = True


            Chart_T8.ChartAreas("ChartArea_T8").AxisY.IntervalAutoMode = -1
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MajorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MinorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.LabelStyle.Enabled = True

            Chart_T8.ChartAreas("ChartArea_T8").AxisX.IntervalAutoMode = -1

            ' These settings let the user place an X cursor and drag-select a time range on the
            ' chart.
            Chart_T8.ChartAreas("ChartArea_T8").CursorX.IsUserEnabled = True
            Chart_T8.ChartAreas("ChartArea_T8").CursorX.IsUserSelectionEnabled = True

            Chart_T8.ChartAreas("ChartArea_T8").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T8.ChartAreas("ChartArea_T8").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            ' The chart area is shown again only after its limits are set, at the point where this
            ' block is committed to drawing.
            Chart_T8.ChartAreas("ChartArea_T8").Visible = True

            ' The summary table is cleared per block, so when several channels are ticked it holds
            ' only the points of the last block drawn.
            dt_T8_SUMMARY.Clear()

            'draw thrust prelude (zero thrust)
            For i = 15 To 1 Step -1

                ' The prelude adds 15 points before the start, counting i down so the x values
                ' rise. Real rows are used while they exist; earlier points are made up at zero
                ' thrust, spaced by the time gap between the start row and the next row. Example:
                ' start position 3 with a 0.01 s gap gives made-up points at -0.15 to -0.04, then
                ' rows 0 to 2. The made-up points need a row after the start.
                If (f_start_position - i) >= 0 Then

                    'create and display virtual series (reset zero)

                    x = Double.Parse(dt_T8.Rows(f_start_position - i)(1)) - f_start_time
                    y = Double.Parse(dt_T8.Rows(f_start_position - i)(2)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHA").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHA").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                Else

                    'create and display virtual series (no zero reset)

                    x = (-i) * (Double.Parse(dt_T8.Rows(f_start_position + 1)(1)) - Double.Parse(dt_T8.Rows(f_start_position + 0)(1)))
                    y = 0.0

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHA").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHA").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                End If

            Next

            ' START marker: two points at the start sample's time offset, one at each Y limit,
            ' forming a vertical line across the plot.
            x = Double.Parse(dt_T8.Rows(f_start_position)(1)) - f_start_time
            y = T8_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T8.Rows(f_start_position)(1)) - f_start_time
            y = T8_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("START").Points.AddXY(x, y)

            'draw thrust burn curve

            For i As Integer = f_start_position To f_end_position

                'create and display virtual series (reset zero)

                x = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time
                ' The burn points are baseline-subtracted and shifted to the start time, exactly
                ' as they were measured above, and each is also stored in the summary table.
                y = Double.Parse(dt_T8.Rows(i)(2)) - f_start_value

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T8.Series("T8_CHA").Points.AddXY(x, y)
                Chart_T8.Series("T8_CHA").ToolTip = "#VALX : #VALY"
                dt_T8_SUMMARY.Rows.Add(x, y)

            Next

            ' END marker: a vertical line at the end sample's time offset, built the same way as
            ' START.
            x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time
            y = T8_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time
            y = T8_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("END").Points.AddXY(x, y)

            'draw thrust postlude (zero thrust)

            For i = 1 To 15

                ' The postlude adds 15 points after the end. Rows that exist are plotted zeroed;
                ' beyond the table, zero-thrust points continue at the start row's time gap.
                ' Example: with 100 rows and an end of 95, i = 1 to 4 use rows 96 to 99, and i = 5
                ' to 15 are made up at the end time plus i gaps.
                If (f_end_position + i) <= (dt_T8.Rows.Count - 1) Then

                    'create and display virtual series (end time)

                    x = Double.Parse(dt_T8.Rows(f_end_position + i)(1)) - f_start_time
                    y = Double.Parse(dt_T8.Rows(f_end_position + i)(2)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHA").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHA").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                Else

                    'create and display virtual series

                    x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time + (i) * (Double.Parse(dt_T8.Rows(f_start_position + 1)(1)) - Double.Parse(dt_T8.Rows(f_start_position + 0)(1)))
                    y = 0.0

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHA").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHA").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                End If

            Next

            ' Setting Checked to False and then True makes CheckedChanged fire even when the box
            ' was already ticked, so its handler always runs after the summary table is refilled.
            CheckBox_T8_SUMMARY.Checked = False
            CheckBox_T8_SUMMARY.Checked = True

        End If

        ' Channel B repeats channel A's steps on column 3. Because channel A has just written its
        ' window into the Xmin and Xmax boxes, ticking both means B's override steps take A's
        ' positions, while the baseline is read from B's own column.
        If CheckBox_CHB_T8.Checked = True Then

            x_min = 1
            x_max = (dt_T8.Rows.Count) - 1

            If CheckBox_INCREMENTAL_T8.Checked = True Then

                ' The same N-rising-samples scan as for channel A, applied to column 3.
                If TextBox_INCREMENTS_T8.Text = 2 Then

                    For i As Integer = (x_min - 1) To (x_max - 2)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)

                        If y1 < y2 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 3 Then

                    For i As Integer = (x_min - 1) To (x_max - 3)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)
                        y3 = dt_T8.Rows(i + 2)(3)

                        If y1 < y2 And y2 < y3 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 4 Then

                    For i As Integer = (x_min - 1) To (x_max - 4)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)
                        y3 = dt_T8.Rows(i + 2)(3)
                        y4 = dt_T8.Rows(i + 3)(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 5 Then

                    For i As Integer = (x_min - 1) To (x_max - 5)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)
                        y3 = dt_T8.Rows(i + 2)(3)
                        y4 = dt_T8.Rows(i + 3)(3)
                        y5 = dt_T8.Rows(i + 4)(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 6 Then

                    For i As Integer = (x_min - 1) To (x_max - 6)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)
                        y3 = dt_T8.Rows(i + 2)(3)
                        y4 = dt_T8.Rows(i + 3)(3)
                        y5 = dt_T8.Rows(i + 4)(3)
                        y6 = dt_T8.Rows(i + 5)(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 7 Then

                    For i As Integer = (x_min - 1) To (x_max - 7)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)
                        y3 = dt_T8.Rows(i + 2)(3)
                        y4 = dt_T8.Rows(i + 3)(3)
                        y5 = dt_T8.Rows(i + 4)(3)
                        y6 = dt_T8.Rows(i + 5)(3)
                        y7 = dt_T8.Rows(i + 6)(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 8 Then

                    For i As Integer = (x_min - 1) To (x_max - 8)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)
                        y3 = dt_T8.Rows(i + 2)(3)
                        y4 = dt_T8.Rows(i + 3)(3)
                        y5 = dt_T8.Rows(i + 4)(3)
                        y6 = dt_T8.Rows(i + 5)(3)
                        y7 = dt_T8.Rows(i + 6)(3)
                        y8 = dt_T8.Rows(i + 7)(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 9 Then

                    For i As Integer = (x_min - 1) To (x_max - 9)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)
                        y3 = dt_T8.Rows(i + 2)(3)
                        y4 = dt_T8.Rows(i + 3)(3)
                        y5 = dt_T8.Rows(i + 4)(3)
                        y6 = dt_T8.Rows(i + 5)(3)
                        y7 = dt_T8.Rows(i + 6)(3)
                        y8 = dt_T8.Rows(i + 7)(3)
                        y9 = dt_T8.Rows(i + 8)(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T8.Text = 10 Then

                    For i As Integer = (x_min - 1) To (x_max - 10)

                        y1 = dt_T8.Rows(i + 0)(3)
                        y2 = dt_T8.Rows(i + 1)(3)
                        y3 = dt_T8.Rows(i + 2)(3)
                        y4 = dt_T8.Rows(i + 3)(3)
                        y5 = dt_T8.Rows(i + 4)(3)
                        y6 = dt_T8.Rows(i + 5)(3)
                        y7 = dt_T8.Rows(i + 6)(3)
                        y8 = dt_T8.Rows(i + 7)(3)
                        y9 = dt_T8.Rows(i + 8)(3)
                        y10 = dt_T8.Rows(i + 9)(3)

                        If y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10 Then

                            f_start_position = i
                            f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                            If f_start_position >= 1 Then

                                f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                            Else

                                f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                            End If

                            Exit For

                        End If

                    Next

                End If

            End If

            ' The waiver threshold is measured against row 0 of column 3 and, as for A, replaces
            ' an incremental match when both boxes are ticked.
            If CheckBox_WAIVER_T8.Checked = True Then

                waiver = Double.Parse(TextBox_WAIVER_T8.Text)

                For i As Integer = (x_min - 1) To (x_max)

                    y1 = dt_T8.Rows(i + 0)(3)

                    If (y1 - dt_T8.Rows(0)(3)) >= waiver Then

                        f_start_position = i
                        f_start_time = Double.Parse(dt_T8.Rows(i)(1))

                        If f_start_position >= 1 Then

                            f_start_value = Double.Parse(dt_T8.Rows(i - 1)(3))

                        Else

                            f_start_value = Double.Parse(dt_T8.Rows(i)(3))

                        End If

                        Exit For

                    End If

                Next

            End If

            ' After channel A ran in the same call this box is never empty, so B's detected start
            ' is replaced here.
            If TextBox_Xmin_T8.Text <> "" Then

                f_start_position = Double.Parse(TextBox_Xmin_T8.Text)
                f_start_time = Double.Parse(dt_T8.Rows(f_start_position)(1))

                If f_start_position >= 1 Then

                    f_start_value = Double.Parse(dt_T8.Rows(f_start_position - 1)(3))

                Else

                    f_start_value = Double.Parse(dt_T8.Rows(f_start_position)(3))

                End If

            End If


            ' Resetting the end to the start lets the position check catch a failed end search.
            f_end_position = f_start_position
            If CheckBox_INCREMENTAL_T8.Checked = True Then

                steady_state = Double.Parse(TextBox_STEADY_STATE_T8.Text)

                For i As Integer = f_start_position To (x_max - 1)

                    y1 = Double.Parse(dt_T8.Rows(i)(3))
                    f_end_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time

                    If y1 <= f_start_value And f_end_time > steady_state Then

                        f_end_position = i
                        f_end_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time
                        Exit For

                    End If
                Next

            End If

            If CheckBox_WAIVER_T8.Checked = True Then

                waiver = Double.Parse(TextBox_WAIVER_T8.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T8.Text)

                For i As Integer = f_start_position To (x_max - 1)
                    y1 = Double.Parse(dt_T8.Rows(i)(3)) - f_start_value
                    f_end_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time

                    If y1 <= waiver And f_end_time > steady_state Then

                        f_end_position = i
                        f_end_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time
                        Exit For
                    End If

                Next

            End If

            If TextBox_Xmax_T8.Text <> "" Then

                f_end_position = Double.Parse(TextBox_Xmax_T8.Text)
                f_end_time = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time

            End If


            ' A failed window check ends the whole method, so channels C and T are not drawn in
            ' that call.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then

                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", 48 + 0, "ERROR") = 1 Then

                    Exit Sub
                End If

            End If


            fmax_value = -1000000000

            For i As Integer = f_start_position To f_end_position

                If Double.Parse(dt_T8.Rows(i)(3)) - f_start_value > fmax_value Then

                    fmax_value = Double.Parse(dt_T8.Rows(i)(3)) - f_start_value
                    fmax_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time

                End If

            Next

            favg = 0.0

            For i As Integer = f_start_position To f_end_position

                favg = favg + (Double.Parse(dt_T8.Rows(i)(3)) - f_start_value)

            Next

            ' As for channel A, the divisor is end minus start while start to end inclusive is
            ' summed.
            favg = favg / (f_end_position - f_start_position)

            ito = 0

            For i As Integer = f_start_position To f_end_position - 1

                ' This is the same trapezoid impulse, computed from column 3 minus B's baseline.
                ito = ito + (((Double.Parse(dt_T8.Rows(i)(3)) - f_start_value) + Double.Parse(dt_T8.Rows(i + 1)(3)) - f_start_value) / 2) * (Double.Parse(dt_T8.Rows(i + 1)(1)) - Double.Parse(dt_T8.Rows(i)(1)))

            Next

            ' When the mass is derived, it is read from column 3 before the start and at the
            ' farthest available row after the end.
            If TextBox_MGR_T8.Text <> "" Then

                mgr = CDbl(TextBox_MGR_T8.Text) 'grams

            Else

                If f_start_position >= 1 Then

                    mgr_start = Double.Parse(dt_T8.Rows(f_start_position - 1)(3))

                Else

                    mgr_start = Double.Parse(dt_T8.Rows(f_start_position)(3))

                End If

                If (f_end_position + 0) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 0)(3))

                End If
                If (f_end_position + 1) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 1)(3))

                End If
                If (f_end_position + 2) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 2)(3))

                End If
                If (f_end_position + 3) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 3)(3))

                End If
                If (f_end_position + 4) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 4)(3))

                End If
                If (f_end_position + 5) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 5)(3))

                End If
                If (f_end_position + 10) <= (dt_T8.Rows.Count - 1) Then

                    mgr_end = Double.Parse(dt_T8.Rows(f_end_position + 10)(3))

                End If

                mgr = (mgr_start - mgr_end) / 0.00980665 'grams

            End If

            ' If the derived mass is zero, Isp becomes Infinity or NaN here, as for channel A.
            isp = ((ito) / (mgr * 0.00980665002864)) 'sec

            ' Same class table as channel A. Out-of-range impulses leave class and level empty.
            motor_class = ""
            motor_level = ""
            If 0.0 < ito And ito <= 0.3125 Then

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

            If 640.0 < ito And ito <= 1280 Then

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

            ' B's window is written back to the boxes, replacing A's values if they differed.
            TextBox_Xmin_T8.Text = (f_start_position).ToString
            TextBox_Xmax_T8.Text = (f_end_position).ToString

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            Label_Fmax_T8.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T8.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T8.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T8.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T8.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T8.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T8.Text = "Mgr=" + mgr.ToString + " gr"

            Label_CLASS_T8.Text = "CLASS " + motor_class
            Label_M_LEVEL_T8.Text = motor_level

            Label_Fmax_T8.Visible = True
            Label_TFmax_T8.Visible = True
            Label_Favg_T8.Visible = True
            Label_Tburn_T8.Visible = True
            Label_Isp_T8.Visible = True
            Label_Ito_T8.Visible = True
            Label_Mgr_T8.Visible = True
            Label_CLASS_T8.Visible = True
            Label_M_LEVEL_T8.Visible = True

            Label_Fmax_T8_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T8_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T8_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T8_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T8_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T8_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            Label_Fmax_T8_SUMMARY.Visible = True
            Label_Favg_T8_SUMMARY.Visible = True
            Label_Ito_T8_SUMMARY.Visible = True
            Label_Isp_T8_SUMMARY.Visible = True
            Label_Tburn_T8_SUMMARY.Visible = True
            Label_Mgr_T8_SUMMARY.Visible = True

            ' An empty Ymin resets the bottom limit to 0 for this channel, as for A.
            If TextBox_Ymin_T8.Text <> "" Then

                T8_y_min_abs = CDbl(TextBox_Ymin_T8.Text)

            Else

                T8_y_min_abs = 0

            End If

            If TextBox_Ymax_T8.Text <> "" Then

                T8_y_max_abs = CDbl(TextBox_Ymax_T8.Text)

            Else

                T8_y_max_abs = fmax_value + 1.0
                T8_y_max_abs = T8_y_max_abs + (T8_y_max_abs * (5.0 / 100))

            End If

            If T8_y_min_abs > T8_y_max_abs Then

                temp = T8_y_max_abs
                T8_y_max_abs = T8_y_min_abs
                T8_y_min_abs = temp

            End If

            ' Only B's series is cleared here, so A's curve drawn earlier in this call stays on
            ' the chart with the new axis limits.
            Chart_T8.Series("T8_CHB").Points.Clear()

            Chart_T8.ChartAreas("ChartArea_T8").AxisY.Minimum = Math.Round(T8_y_min_abs, 2)
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.Maximum = Math.Round(T8_y_max_abs, 2)
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.IntervalAutoMode = -1
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MajorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MinorGrid.Enabled = True


            Chart_T8.ChartAreas("ChartArea_T8").AxisY.IntervalAutoMode = -1
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MajorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MinorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.LabelStyle.Enabled = True

            Chart_T8.ChartAreas("ChartArea_T8").AxisX.IntervalAutoMode = -1

            Chart_T8.ChartAreas("ChartArea_T8").CursorX.IsUserEnabled = True
            Chart_T8.ChartAreas("ChartArea_T8").CursorX.IsUserSelectionEnabled = True

            Chart_T8.ChartAreas("ChartArea_T8").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T8.ChartAreas("ChartArea_T8").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T8.ChartAreas("ChartArea_T8").Visible = True

            ' Clearing the summary table discards A's points, so the summary then shows B.
            dt_T8_SUMMARY.Clear()

            'draw thrust prelude (zero thrust)

            For i = 15 To 1 Step -1

                ' B's prelude uses the same rules as A's, with values taken from column 3.
                If (f_start_position - i) >= 0 Then

                    'create and display virtual series (reset zero)

                    x = Double.Parse(dt_T8.Rows(f_start_position - i)(1)) - f_start_time
                    y = Double.Parse(dt_T8.Rows(f_start_position - i)(3)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHB").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHB").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                Else

                    'create and display virtual series (no zero reset)

                    x = (-i) * (Double.Parse(dt_T8.Rows(f_start_position + 1)(1)) - Double.Parse(dt_T8.Rows(f_start_position + 0)(1)))
                    y = 0.0

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHB").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHB").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                End If

            Next

            x = Double.Parse(dt_T8.Rows(f_start_position)(1)) - f_start_time
            y = T8_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T8.Rows(f_start_position)(1)) - f_start_time
            y = T8_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("START").Points.AddXY(x, y)

            'draw thrust burn curve

            For i As Integer = f_start_position To f_end_position 'TO END POS

                'create and display virtual series (reset zero)

                x = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time
                y = Double.Parse(dt_T8.Rows(i)(3)) - f_start_value

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T8.Series("T8_CHB").Points.AddXY(x, y)
                Chart_T8.Series("T8_CHB").ToolTip = "#VALX : #VALY"
                dt_T8_SUMMARY.Rows.Add(x, y)

            Next

            x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time
            y = T8_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time
            y = T8_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("END").Points.AddXY(x, y)

            'draw thrust postlude (zero thrust)

            For i = 1 To 15

                ' B's postlude uses the same rules as A's: real rows while they exist, then
                ' made-up zero points.
                If (f_end_position + i) <= (dt_T8.Rows.Count - 1) Then

                    'create and display virtual series (end time)

                    x = Double.Parse(dt_T8.Rows(f_end_position + i)(1)) - f_start_time
                    y = Double.Parse(dt_T8.Rows(f_end_position + i)(3)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHB").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHB").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                Else

                    'create and display virtual series

                    x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time + (i) * (Double.Parse(dt_T8.Rows(f_start_position + 1)(1)) - Double.Parse(dt_T8.Rows(f_start_position + 0)(1)))
                    y = 0.0

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHB").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHB").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                End If

            Next

            ' The toggle again forces the summary handler to run with B's data.
            CheckBox_T8_SUMMARY.Checked = False
            CheckBox_T8_SUMMARY.Checked = True

        End If

        ' Channel C (column 4) has no detection of its own: its window comes only from the Xmin
        ' and Xmax boxes, or else from the position fields left by an earlier block or call. Its
        ' values are measured and plotted as read, with no baseline taken off.
        If CheckBox_CHC_T8.Checked = True Then

            x_min = 1
            x_max = (dt_T8.Rows.Count) - 1

            If TextBox_Xmin_T8.Text <> "" Then

                f_start_position = Double.Parse(TextBox_Xmin_T8.Text)
                f_start_time = Double.Parse(dt_T8.Rows(f_start_position)(1))

                If f_start_position >= 1 Then

                    f_start_value = Double.Parse(dt_T8.Rows(f_start_position - 1)(4))

                Else

                    f_start_value = Double.Parse(dt_T8.Rows(f_start_position)(4))

                End If

            End If

            If TextBox_Xmax_T8.Text <> "" Then

                f_end_position = Double.Parse(TextBox_Xmax_T8.Text)
                f_end_time = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time

            End If


            ' With both boxes empty and no earlier block run, the positions are whatever the
            ' fields last held, and this check decides whether drawing goes ahead.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then

                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", 48 + 0, "ERROR") = 1 Then

                    Exit Sub
                End If

            End If

            fmax_value = -1000000000

            ' The peak is taken from the raw column 4 values; its time is still measured from
            ' f_start_time.
            For i As Integer = f_start_position To f_end_position

                If Double.Parse(dt_T8.Rows(i)(4)) > fmax_value Then

                    fmax_value = Double.Parse(dt_T8.Rows(i)(4))
                    fmax_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time

                End If

            Next

            favg = 0

            For i As Integer = f_start_position To f_end_position

                favg = favg + Double.Parse(dt_T8.Rows(i)(4))

            Next

            ' Unlike channels A and B, this mean divides by the true sample count: start 10 and
            ' end 20 give 11 samples and a divisor of 11.
            favg = favg / (f_end_position - f_start_position + 1)

            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' These labels carry no unit and no impulse, mass or class, so the Isp, Mgr and class
            ' labels keep whatever an earlier block wrote.
            Label_Fmax_T8.Text = "CHCmax=" + fmax_value.ToString
            Label_TFmax_T8.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Favg_T8.Text = "CHCavg=" + favg.ToString

            Label_Fmax_T8.Visible = True
            Label_TFmax_T8.Visible = True
            Label_Favg_T8.Visible = True

            ' The Ito and Tburn summary labels are reused to show the peak time and the mean, and
            ' the Isp and Mgr summary labels are left as they were.
            Label_Fmax_T8_SUMMARY.Text = "CHCmax=" + fmax_value.ToString
            Label_Ito_T8_SUMMARY.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T8_SUMMARY.Text = "CHCavg=" + favg.ToString

            Label_Fmax_T8_SUMMARY.Visible = True
            Label_Ito_T8_SUMMARY.Visible = True
            Label_Tburn_T8_SUMMARY.Visible = True

            ' Limits here come from TextBox_Ymin_T8 and TextBox_Ymax_T8. With Ymin empty, T8_y_min_abs
            ' keeps the value left by an earlier block or call.
            If TextBox_Ymin_T8.Text <> "" Then

                T8_y_min_abs = CDbl(TextBox_Ymin_T8.Text)

            Else

            End If

            ' An empty Ymax gives the peak plus 1 with 5% headroom, taken from the raw peak.
            If TextBox_Ymax_T8.Text <> "" Then

                T8_y_max_abs = CDbl(TextBox_Ymax_T8.Text)

            Else

                T8_y_max_abs = fmax_value + 1.0
                T8_y_max_abs = T8_y_max_abs + (T8_y_max_abs * (5.0 / 100))

            End If

            If T8_y_min_abs > T8_y_max_abs Then

                temp = T8_y_max_abs
                T8_y_max_abs = T8_y_min_abs
                T8_y_min_abs = temp

            End If

            Chart_T8.Series("T8_CHC").Points.Clear()

            ' Only the axis maximum is set here; the minimum keeps whatever an earlier block or
            ' the designer set, even though T8_y_min_abs may differ from it.
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.Maximum = Math.Round(T8_y_max_abs, 2)
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.IntervalAutoMode = -1
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MajorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MinorGrid.Enabled = True


            Chart_T8.ChartAreas("ChartArea_T8").AxisY.IntervalAutoMode = -1
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MajorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MinorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.LabelStyle.Enabled = True

            Chart_T8.ChartAreas("ChartArea_T8").AxisX.IntervalAutoMode = -1

            Chart_T8.ChartAreas("ChartArea_T8").CursorX.IsUserEnabled = True
            Chart_T8.ChartAreas("ChartArea_T8").CursorX.IsUserSelectionEnabled = True

            Chart_T8.ChartAreas("ChartArea_T8").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T8.ChartAreas("ChartArea_T8").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T8.ChartAreas("ChartArea_T8").Visible = True

            ' The summary table now holds only channel C's points.
            dt_T8_SUMMARY.Clear()

            'draw prelude

            For i = 15 To 1 Step -1

                ' Before the first row, made-up prelude points hold the start row's value rather
                ' than zero, so the line stays flat at the starting level.
                If (f_start_position - i) >= 0 Then

                    'create and display virtual series

                    x = Double.Parse(dt_T8.Rows(f_start_position - i)(1)) - f_start_time
                    y = Double.Parse(dt_T8.Rows(f_start_position - i)(4))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHC").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHC").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                Else

                    'create and display virtual series (no zero reset)

                    x = (-i) * (Double.Parse(dt_T8.Rows(f_start_position + 1)(1)) - Double.Parse(dt_T8.Rows(f_start_position + 0)(1)))
                    y = Double.Parse(dt_T8.Rows(f_start_position - 0)(4))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHC").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHC").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                End If

            Next

            ' The START marker spans from T8_y_min_abs, which can differ from the axis minimum in
            ' this block.
            x = Double.Parse(dt_T8.Rows(f_start_position)(1)) - f_start_time
            y = T8_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T8.Rows(f_start_position)(1)) - f_start_time
            y = T8_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("START").Points.AddXY(x, y)

            'draw temp curve

            For i As Integer = f_start_position To f_end_position

                'create and display virtual series

                x = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time
                y = Double.Parse(dt_T8.Rows(i)(4))

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T8.Series("T8_CHC").Points.AddXY(x, y)
                Chart_T8.Series("T8_CHC").ToolTip = "#VALX : #VALY"
                dt_T8_SUMMARY.Rows.Add(x, y)

            Next

            x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time
            y = T8_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time
            y = T8_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("END").Points.AddXY(x, y)

            'draw temp postlude

            For i = 1 To 15

                ' Made-up postlude points past the table hold the end row's value, continuing the
                ' line flat at the final level.
                If (f_end_position + i) <= (dt_T8.Rows.Count - 1) Then

                    'create and display virtual series (end time)

                    x = Double.Parse(dt_T8.Rows(f_end_position + i)(1)) - f_start_time
                    y = Double.Parse(dt_T8.Rows(f_end_position + i)(4))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHC").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHC").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                Else

                    'create and display virtual series

                    x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time + (i) * (Double.Parse(dt_T8.Rows(f_start_position + 1)(1)) - Double.Parse(dt_T8.Rows(f_start_position + 0)(1)))
                    y = Double.Parse(dt_T8.Rows(f_end_position + 0)(4))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHC").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHC").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                End If

            Next

            ' The toggle forces the summary handler to run with channel C's points.
            CheckBox_T8_SUMMARY.Checked = False
            CheckBox_T8_SUMMARY.Checked = True

            ' Copying the axis minimum back keeps T8_y_min_abs equal to the minimum actually
            ' shown, for the next block or call that reads it with Ymin empty.
            T8_y_min_abs = Chart_T8.ChartAreas("ChartArea_T8").AxisY.Minimum

        End If

        ' The temperature channel (column 5) follows channel C's steps exactly, labelled with a C
        ' unit, and reuses the same shared window fields and boxes.
        If CheckBox_CHT_T8.Checked = True Then

            x_min = 1
            x_max = (dt_T8.Rows.Count) - 1

            If TextBox_Xmin_T8.Text <> "" Then

                f_start_position = Double.Parse(TextBox_Xmin_T8.Text)
                f_start_time = Double.Parse(dt_T8.Rows(f_start_position)(1))

                If f_start_position >= 1 Then

                    f_start_value = Double.Parse(dt_T8.Rows(f_start_position - 1)(5))

                Else

                    f_start_value = Double.Parse(dt_T8.Rows(f_start_position)(5))

                End If

            End If

            If TextBox_Xmax_T8.Text <> "" Then

                f_end_position = Double.Parse(TextBox_Xmax_T8.Text)
                f_end_time = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time

            End If

            ' As elsewhere, a failed check leaves the method, and the chart area stays hidden.
            If f_start_position = f_end_position Or f_start_position >= f_end_position Then

                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", 48 + 0, "ERROR") = 1 Then

                    Exit Sub
                End If

            End If

            fmax_value = -1000000000

            For i As Integer = f_start_position To f_end_position

                ' The raw maximum of column 5 and its time offset from f_start_time.
                If Double.Parse(dt_T8.Rows(i)(5)) > fmax_value Then

                    fmax_value = Double.Parse(dt_T8.Rows(i)(5))
                    fmax_time = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time

                End If

            Next


            favg = 0

            For i As Integer = f_start_position To f_end_position

                favg = favg + Double.Parse(dt_T8.Rows(i)(5))

            Next


            ' The divisor is the inclusive sample count, as for channel C.
            favg = favg / (f_end_position - f_start_position + 1)


            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            Label_Fmax_T8.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_TFmax_T8.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Favg_T8.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T8.Visible = True
            Label_TFmax_T8.Visible = True
            Label_Favg_T8.Visible = True

            ' As for channel C, the Ito and Tburn summary labels are reused to show the time of
            ' the peak and the mean.
            Label_Fmax_T8_SUMMARY.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_Ito_T8_SUMMARY.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T8_SUMMARY.Text = "Tavg=" + favg.ToString + " C"

            Label_Fmax_T8_SUMMARY.Visible = True
            Label_Ito_T8_SUMMARY.Visible = True
            Label_Tburn_T8_SUMMARY.Visible = True

            ' With Ymin empty, the bottom limit keeps the value copied from the axis by the
            ' channel C block or an earlier call.
            If TextBox_Ymin_T8.Text <> "" Then

                T8_y_min_abs = CDbl(TextBox_Ymin_T8.Text)

            Else

            End If

            If TextBox_Ymax_T8.Text <> "" Then

                T8_y_max_abs = CDbl(TextBox_Ymax_T8.Text)

            Else

                T8_y_max_abs = fmax_value + 1.0
                T8_y_max_abs = T8_y_max_abs + (T8_y_max_abs * (5.0 / 100))

            End If

            If T8_y_min_abs > T8_y_max_abs Then

                temp = T8_y_max_abs
                T8_y_max_abs = T8_y_min_abs
                T8_y_min_abs = temp

            End If

            Chart_T8.Series("T8_CHT").Points.Clear()

            ' Only the maximum is applied to the axis; the minimum is left as it was.
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.Maximum = Math.Round(T8_y_max_abs, 2)
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.IntervalAutoMode = -1
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MajorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisX.MinorGrid.Enabled = True


            Chart_T8.ChartAreas("ChartArea_T8").AxisY.IntervalAutoMode = -1
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MajorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.MinorGrid.Enabled = True
            Chart_T8.ChartAreas("ChartArea_T8").AxisY.LabelStyle.Enabled = True

            Chart_T8.ChartAreas("ChartArea_T8").AxisX.IntervalAutoMode = -1

            Chart_T8.ChartAreas("ChartArea_T8").CursorX.IsUserEnabled = True
            Chart_T8.ChartAreas("ChartArea_T8").CursorX.IsUserSelectionEnabled = True

            Chart_T8.ChartAreas("ChartArea_T8").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T8.ChartAreas("ChartArea_T8").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All

            Chart_T8.ChartAreas("ChartArea_T8").Visible = True

            dt_T8_SUMMARY.Clear()

            'draw temperature prelude

            For i = 15 To 1 Step -1

                If (f_start_position - i) >= 0 Then

                    'create and display virtual series

                    x = Double.Parse(dt_T8.Rows(f_start_position - i)(1)) - f_start_time
                    y = Double.Parse(dt_T8.Rows(f_start_position - i)(5))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHT").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHT").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                Else

                    'create and display virtual series (no zero reset)

                    x = (-i) * (Double.Parse(dt_T8.Rows(f_start_position + 1)(1)) - Double.Parse(dt_T8.Rows(f_start_position + 0)(1)))
                    ' Made-up prelude points repeat the start row's temperature.
                    y = Double.Parse(dt_T8.Rows(f_start_position - 0)(5))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHT").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHT").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                End If

            Next

            x = Double.Parse(dt_T8.Rows(f_start_position)(1)) - f_start_time
            y = T8_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T8.Rows(f_start_position)(1)) - f_start_time
            y = T8_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("START").Points.AddXY(x, y)

            'draw temperature curve

            For i As Integer = f_start_position To f_end_position

                'create and display virtual series

                x = Double.Parse(dt_T8.Rows(i)(1)) - f_start_time
                y = Double.Parse(dt_T8.Rows(i)(5))

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T8.Series("T8_CHT").Points.AddXY(x, y)
                Chart_T8.Series("T8_CHT").ToolTip = "#VALX : #VALY"
                dt_T8_SUMMARY.Rows.Add(x, y)

            Next

            x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time
            y = T8_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time
            y = T8_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T8.Series("END").Points.AddXY(x, y)

            'draw temperature postlude

            For i = 1 To 15

                If (f_end_position + i) <= (dt_T8.Rows.Count - 1) Then

                    'create and display virtual series (end time)

                    x = Double.Parse(dt_T8.Rows(f_end_position + i)(1)) - f_start_time
                    y = Double.Parse(dt_T8.Rows(f_end_position + i)(5))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHT").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHT").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                Else

                    'create and display virtual series

                    x = Double.Parse(dt_T8.Rows(f_end_position)(1)) - f_start_time + (i) * (Double.Parse(dt_T8.Rows(f_start_position + 1)(1)) - Double.Parse(dt_T8.Rows(f_start_position + 0)(1)))
                    ' Made-up postlude points repeat the end row's temperature.
                    y = Double.Parse(dt_T8.Rows(f_end_position + 0)(5))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T8.Series("T8_CHT").Points.AddXY(x, y)
                    Chart_T8.Series("T8_CHT").ToolTip = "#VALX : #VALY"
                    dt_T8_SUMMARY.Rows.Add(x, y)

                End If

            Next

            ' The toggle forces the summary handler to run with the temperature points.
            CheckBox_T8_SUMMARY.Checked = False
            CheckBox_T8_SUMMARY.Checked = True

            ' The axis minimum is copied back into T8_y_min_abs so the next call starts from the
            ' limit actually shown.
            T8_y_min_abs = Chart_T8.ChartAreas("ChartArea_T8").AxisY.Minimum

        End If

    End Sub

End Class
