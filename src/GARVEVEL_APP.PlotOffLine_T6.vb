' Analyses a recorded test held in dt_T6 and shows the results on Chart_T6, the _T6 labels and the
' summary labels; column 1 serves as time and columns 2 to 5 feed channels A, B, C and
' temperature. For channels A and B it finds a window either from a run of rising samples or from
' a rise above a threshold, unless the Xmin and Xmax boxes give the rows. It then works out peak,
' mean, trapezoid impulse, mass, specific impulse and an impulse class. Channel C and temperature
' take the window only from the boxes or from fields left by an earlier block, and report the raw
' peak and mean. The blocks run in the order A, B, C, temperature and share form fields such as
' f_start_position, f_end_position, f_start_time and T6_y_min_abs; each window is written back
' into the range boxes, so later blocks and later calls reuse it. Each block that completes
' refills dt_T6_SUMMARY with the points it plots and toggles CheckBox_T6_SUMMARY.
Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Windows.Forms.DataVisualization.Charting
Imports DSPLib
Imports System.Math
Imports System.Threading.Thread

Partial Public Class GARVEVEL_APP
    Inherits Form


    ''' <summary>
    ''' Runs every checked channel block in turn: A, B, C, then temperature. Any block can end the
    ''' whole method early through the error box, which skips the blocks after it. One block's
    ''' results stay in the shared fields and range boxes that the next block reads, so the set of
    ''' channels checked changes what C and temperature show.
    ''' </summary>
    Public Sub PlotOffLine_T6()

        ' The chart area is hidden first and made visible again only at the end of a channel block
        ' that gets past its checks. With no channel checked, or after an early exit, the chart
        ' stays hidden.
        Chart_T6.ChartAreas("ChartArea_T6").Visible = False
        HideLabels_T6()

        ' All four channel series are emptied here, so a channel left unchecked shows nothing
        ' after the call rather than its old curve.
        Chart_T6.Series("T6_CHA").Points.Clear()
        Chart_T6.Series("T6_CHB").Points.Clear()
        Chart_T6.Series("T6_CHC").Points.Clear()
        Chart_T6.Series("T6_CHT").Points.Clear()



        ' The T6_SUMMARY series on Chart_SUMMARY is emptied and the six summary labels are hidden.
        ' The labels come back only in a channel block that completes.
        Chart_SUMMARY.Series("T6_SUMMARY").Points.Clear()


        'LABEL SUMMARY VISIBLE FALSE
        Label_Fmax_T6_SUMMARY.Visible = False
        Label_Favg_T6_SUMMARY.Visible = False
        Label_Ito_T6_SUMMARY.Visible = False
        Label_Isp_T6_SUMMARY.Visible = False
        Label_Tburn_T6_SUMMARY.Visible = False
        Label_Mgr_T6_SUMMARY.Visible = False


        ' START and END are cleared once for the whole call. Each channel block that completes
        ' adds two points to each, so with several channels checked they collect points from every
        ' one of them.
        Chart_T6.Series("START").Points.Clear()
        Chart_T6.Series("END").Points.Clear()


        ' Channel A works on column 2. Its start is found in three steps, and each later step that
        ' succeeds overwrites the earlier result: rising run, then waiver threshold, then a row
        ' typed in TextBox_Xmin_T6.
        If (CheckBox_CHA_T6.Checked = True) Then

            ' x_max is the last row index, so an empty table gives -1 and none of the search loops
            ' below run. The start and end then keep the values left by the previous block or
            ' call.
            x_min = 1
            x_max = dt_T6.Rows.Count - 1

            If (CheckBox_INCREMENTAL_T6.Checked = True) Then

                ' Each increments block, for N from 2 to 10, looks for the first row j where the
                ' next N readings strictly increase, N being the number in TextBox_INCREMENTS_T6.
                ' The box text is turned into a number for each comparison, and a value outside 2
                ' to 10 matches no block, which leaves the start as it was. With N = 3 and
                ' readings 0.1, 0.1, 0.3, 0.7, 1.5, row 0 fails because 0.1 < 0.1 is false, and
                ' row 1 wins.
                If TextBox_INCREMENTS_T6.Text = 2 Then

                    ' The upper bound keeps j + 1 at most x_max - 1, so the search never reads the
                    ' last row. Each larger N lowers the bound by one, which keeps its window
                    ' inside the table the same way.
                    For j = x_min - 1 To x_max - 2

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)


                        If (y1 < y2) Then
                            f_start_position = j
                            ' f_start_time is the time of the start row. All plotted x values and
                            ' the burn, peak and end times are measured from it.
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            ' The baseline f_start_value, later subtracted from every reading, is
                            ' the reading one row before the rise. At row 0 there is no earlier
                            ' row, so the start reading itself is used.
                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 3 Then

                    For j = x_min - 1 To x_max - 3

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)
                        y3 = dt_T6.Rows(j + 2).Item(2)

                        If (y1 < y2 And y2 < y3) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If

                            Exit For
                        End If

                    Next

                End If


                If TextBox_INCREMENTS_T6.Text = 4 Then

                    For j = x_min - 1 To x_max - 4

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)
                        y3 = dt_T6.Rows(j + 2).Item(2)
                        y4 = dt_T6.Rows(j + 3).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 5 Then

                    For j = x_min - 1 To x_max - 5

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)
                        y3 = dt_T6.Rows(j + 2).Item(2)
                        y4 = dt_T6.Rows(j + 3).Item(2)
                        y5 = dt_T6.Rows(j + 4).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 6 Then

                    For j = x_min - 1 To x_max - 6

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)
                        y3 = dt_T6.Rows(j + 2).Item(2)
                        y4 = dt_T6.Rows(j + 3).Item(2)
                        y5 = dt_T6.Rows(j + 4).Item(2)
                        y6 = dt_T6.Rows(j + 5).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 7 Then

                    For j = x_min - 1 To x_max - 7

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)
                        y3 = dt_T6.Rows(j + 2).Item(2)
                        y4 = dt_T6.Rows(j + 3).Item(2)
                        y5 = dt_T6.Rows(j + 4).Item(2)
                        y6 = dt_T6.Rows(j + 5).Item(2)
                        y7 = dt_T6.Rows(j + 6).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 8 Then

                    For j = x_min - 1 To x_max - 8

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)
                        y3 = dt_T6.Rows(j + 2).Item(2)
                        y4 = dt_T6.Rows(j + 3).Item(2)
                        y5 = dt_T6.Rows(j + 4).Item(2)
                        y6 = dt_T6.Rows(j + 5).Item(2)
                        y7 = dt_T6.Rows(j + 6).Item(2)
                        y8 = dt_T6.Rows(j + 7).Item(2)

                        ' The same pattern is written out once for each N up to 10. Changing the
                        ' rising test means editing every copy here and the matching copies in the
                        ' channel B block, which reads column 3.
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And
                           y5 < y6 And y6 < y7 And y7 < y8) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T6.Text = 9 Then

                    For j = x_min - 1 To x_max - 9

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)
                        y3 = dt_T6.Rows(j + 2).Item(2)
                        y4 = dt_T6.Rows(j + 3).Item(2)
                        y5 = dt_T6.Rows(j + 4).Item(2)
                        y6 = dt_T6.Rows(j + 5).Item(2)
                        y7 = dt_T6.Rows(j + 6).Item(2)
                        y8 = dt_T6.Rows(j + 7).Item(2)
                        y9 = dt_T6.Rows(j + 8).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And
                             y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 10 Then

                    For j = x_min - 1 To x_max - 10

                        y1 = dt_T6.Rows(j + 0).Item(2)
                        y2 = dt_T6.Rows(j + 1).Item(2)
                        y3 = dt_T6.Rows(j + 2).Item(2)
                        y4 = dt_T6.Rows(j + 3).Item(2)
                        y5 = dt_T6.Rows(j + 4).Item(2)
                        y6 = dt_T6.Rows(j + 5).Item(2)
                        y7 = dt_T6.Rows(j + 6).Item(2)
                        y8 = dt_T6.Rows(j + 7).Item(2)
                        y9 = dt_T6.Rows(j + 8).Item(2)
                        y10 = dt_T6.Rows(j + 9).Item(2)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And
                            y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                            End If
                            Exit For
                        End If

                    Next

                End If


            End If

            ' When both checkboxes are set, the waiver mode replaces any rising-run result,
            ' because it runs afterwards and overwrites the start fields on a match.
            If (CheckBox_WAIVER_T6.Checked = True) Then

                waiver = Double.Parse(TextBox_WAIVER_T6.Text)

                ' This loop runs up to x_max inclusive, so unlike the rising search it may pick
                ' the last row. It compares each reading with the reading of row 0, not with the
                ' row before. With row 0 at 0.2 and a waiver of 0.5, the first row reading 0.7 or
                ' more becomes the start.
                For j = x_min - 1 To x_max

                    y1 = dt_T6.Rows(j + 0).Item(2)

                    If (y1 - dt_T6.Rows(0).Item(2) >= waiver) Then
                        f_start_position = j
                        f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                        If (f_start_position >= 1) Then
                            f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(2))
                        Else
                            f_start_value = Double.Parse(dt_T6.Rows(j).Item(2))
                        End If

                        Exit For
                    End If

                Next


            End If

            ' A non-empty TextBox_Xmin_T6 overrides both searches. The box is refilled with the
            ' chosen start at the end of this block, so after one successful run that start is
            ' reused by channel B's block and by the next call unless the box is cleared. A number
            ' past the last row makes the row lookup fail.
            If (TextBox_Xmin_T6.Text <> "") Then
                f_start_position = Double.Parse(TextBox_Xmin_T6.Text)
                f_start_time = Double.Parse(dt_T6.Rows(f_start_position).Item(1))

                If (f_start_position >= 1) Then
                    f_start_value = Double.Parse(dt_T6.Rows(f_start_position - 1).Item(2))
                Else
                    f_start_value = Double.Parse(dt_T6.Rows(f_start_position).Item(2))
                End If

            End If


            'Search F_END

            f_end_position = f_start_position
            If (CheckBox_INCREMENTAL_T6.Checked = True) Then

                ' steady_state is a time in seconds after the start. It is parsed only when one of
                ' the two search modes is on.
                steady_state = Double.Parse(TextBox_STEADY_STATE_T6.Text)


                ' The end is the first row at or after the start whose raw reading is back at or
                ' below the baseline and that lies more than steady_state seconds after the start.
                ' The time condition keeps a dip during ignition from ending the burn early. The
                ' loop stops at x_max - 1, so the last row is never picked, and without a match
                ' f_end_position stays at the start.
                For j = f_start_position To x_max - 1

                    y1 = Double.Parse(dt_T6.Rows(j).Item(2))
                    f_end_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time

                    If (y1 <= f_start_value And f_end_time > steady_state) Then

                        f_end_position = j
                        f_end_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                        Exit For
                    End If

                Next

            End If

            ' In waiver mode, the end is the first row more than steady_state seconds after the
            ' start whose reading is no more than waiver above the baseline. With a baseline of
            ' 0.2 and a waiver of 0.5, a reading of 0.7 or less ends the burn once the time
            ' condition holds. When both modes are on this result replaces the incremental one;
            ' without a match, f_end_position keeps whatever the incremental loop left.
            If (CheckBox_WAIVER_T6.Checked = True) Then

                waiver = Double.Parse(TextBox_WAIVER_T6.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T6.Text)

                For j = f_start_position To x_max - 1

                    y1 = Double.Parse(dt_T6.Rows(j).Item(2)) - f_start_value
                    f_end_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                    If (y1 <= waiver And f_end_time > steady_state) Then

                        f_end_position = j
                        f_end_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                        Exit For
                    End If

                Next

            End If

            ' A typed end row overrides both searches. f_end_time is rebuilt from that row so the
            ' burn time matches it, and like the start box this box is refilled at the end of the
            ' block.
            If (TextBox_Xmax_T6.Text <> "") Then
                f_end_position = Double.Parse(TextBox_Xmax_T6.Text)
                f_end_time = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' The test reduces to start >= end. Letting such a window through would make the
            ' average below divide by zero or a negative count, and the window loops would not
            ' run.
            If (f_start_position = f_end_position Or f_start_position >= f_end_position) Then

                ' MsgBox with only the Exclamation style shows a single OK button, so closing it
                ' returns Ok and the method ends here. That skips any later channel blocks and
                ' leaves the chart area hidden.
                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If

            ' The peak starts at -10^9, so the first row normally replaces it. Because the test is
            ' strictly greater, equal peaks keep the earliest row, and fmax_time is that row's
            ' time after the start.
            fmax_value = -1 * 10 ^ 9

            For j = f_start_position To f_end_position
                If (Double.Parse(dt_T6.Rows(j).Item(2)) - f_start_value) > fmax_value Then
                    fmax_value = Double.Parse(dt_T6.Rows(j).Item(2)) - f_start_value
                    fmax_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                End If
            Next

            favg = 0.0

            For j = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T6.Rows(j).Item(2)) - f_start_value)
            Next

            ' favg adds the baseline-subtracted readings from the start row through the end row
            ' inclusive, then divides by end - start. For rows 10 to 14 with values 2, 4, 6, 4, 2,
            ' the sum 18 is divided by 4, giving 4.5.
            favg = favg / (f_end_position - f_start_position)

            ito = 0.0

            For j = f_start_position To f_end_position - 1
                ' Impulse uses the trapezoid rule over the window: each step adds the mean of two
                ' neighbouring baseline-subtracted readings times their time gap, so uneven
                ' sampling is handled. Readings of 2 and 4 N taken 0.01 s apart add (2 + 4) / 2 ×
                ' 0.01 = 0.03 N·s. The loop stops at end - 1 because it reads row j + 1.
                ito = ito + ((((Double.Parse(dt_T6.Rows(j).Item(2)) - f_start_value) + (Double.Parse(dt_T6.Rows(j + 1).Item(2)) - f_start_value)) / 2.0) * (Double.Parse(dt_T6.Rows(j + 1).Item(1)) - Double.Parse(dt_T6.Rows(j).Item(1))))
            Next

            ' A mass typed in TextBox_MGR_T6 is used as it stands, as grams. Otherwise the mass
            ' comes from the drop in this channel's reading between the row before the start and a
            ' row after the end.
            If (TextBox_MGR_T6.Text <> "") Then
                mgr = CDbl(TextBox_MGR_T6.Text)
            Else

                ' The starting mass reading uses the same before-the-start row and column as the
                ' baseline, so here mgr_start equals f_start_value.
                If (f_start_position >= 1) Then
                    mgr_start = Double.Parse(dt_T6.Rows(f_start_position - 1).Item(2))
                Else
                    mgr_start = Double.Parse(dt_T6.Rows(f_start_position).Item(2))
                End If

                ' These checks run in order, and each later one that fits overwrites mgr_end. It
                ' ends up as the furthest of rows end to end + 5, or end + 10, that still lies
                ' inside the table. With 100 rows and an end at 92, rows up to 97 exist and 102
                ' does not, so row 97 is used.
                If (f_end_position + 0 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 0).Item(2))
                End If
                If (f_end_position + 1 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 1).Item(2))
                End If
                If (f_end_position + 2 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 2).Item(2))
                End If
                If (f_end_position + 3 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 3).Item(2))
                End If
                If (f_end_position + 4 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 4).Item(2))
                End If
                If (f_end_position + 5 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 5).Item(2))
                End If
                If (f_end_position + 10 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 10).Item(2))
                End If


                ' Dividing by 0.00980665, the weight in newtons of one gram under standard
                ' gravity, turns the reading drop into grams, taking the channel's readings as
                ' newtons as its labels show. A drop from 1.47 to 0.49 gives 0.98 / 0.00980665 ≈
                ' 99.93, shown as 100 gr after rounding.
                mgr = (mgr_start - mgr_end) / 0.00980665

            End If


            ' Specific impulse in seconds is the impulse divided by the weight of the mass: grams
            ' times 0.00980665002864 N per gram. For 10 N·s and 100 g this gives 10 / 0.980665 ≈
            ' 10.2 s. A mass of zero gives an infinite or NaN Double rather than an exception.
            isp = ito / (mgr * 0.00980665002864)


            ' Classes follow total impulse in bands that double at each step, open at the lower
            ' bound and closed at the upper. 2.5 N·s is class A, and 2.51 N·s is class B. An
            ' impulse of 0 or less, or above 40960, matches no band, and motor_class and
            ' motor_level stay empty.
            motor_class = ""
            motor_level = ""
            If (0.0 < ito And ito <= 0.3125) Then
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

            If (2.5 < ito And ito <= 5.0) Then
                motor_class = "B"
                motor_level = "Low Power"
            End If

            If (5.0 < ito And ito <= 10.0) Then
                motor_class = "C"
                motor_level = "Low Power"
            End If

            If (10.0 < ito And ito <= 20.0) Then
                motor_class = "D"
                motor_level = "Low Power"
            End If

            If (20.0 < ito And ito <= 40.0) Then
                motor_class = "E"
                motor_level = "Mid Power"
            End If

            If (40.0 < ito And ito <= 80.0) Then
                motor_class = "F"
                motor_level = "Mid Power"
            End If

            If (80.0 < ito And ito <= 160.0) Then
                motor_class = "G"
                motor_level = "Mid Power"
            End If

            If (160.0 < ito And ito <= 320.0) Then
                motor_class = "H"
                motor_level = "Level 1"
            End If

            If (320.0 < ito And ito <= 640.0) Then
                motor_class = "I"
                motor_level = "Level 1"
            End If

            If (640.0 < ito And ito <= 1280.0) Then
                motor_class = "J"
                motor_level = "Level 2"
            End If

            If (1280.0 < ito And ito <= 2560.0) Then
                motor_class = "K"
                motor_level = "Level 2"
            End If

            If (2560.0 < ito And ito <= 5120.0) Then
                motor_class = "L"
                motor_level = "Level 2"
            End If

            If (5120.0 < ito And ito <= 10240.0) Then
                motor_class = "M"
                motor_level = "Level 3"
            End If

            If (10240.0 < ito And ito <= 20480.0) Then
                motor_class = "N"
                motor_level = "Level 3"
            End If

            If (20480.0 < ito And ito <= 40960.0) Then
                motor_class = "O"
                motor_level = "Level 3"
            End If

            ' Writing the window back into the range boxes makes the manual branches of the
            ' following channel blocks, and of the next call, pick up this start and end row.
            TextBox_Xmin_T6.Text = f_start_position.ToString
            TextBox_Xmax_T6.Text = f_end_position.ToString


            ' Rounding happens only after isp and the class are worked out, so both use unrounded
            ' values. An impulse of 2.504 N·s is class B even though its label reads 2.5.
            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            ' Each label carries its unit inside the string. ToString follows the current culture,
            ' so the decimal separator depends on system settings.
            Label_Fmax_T6.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T6.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T6.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T6.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T6.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T6.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T6.Text = "Mgr=" + mgr.ToString + " gr"
            Label_CLASS_T6.Text = "CLASS " + motor_class
            Label_M_LEVEL_T6.Text = motor_level


            Label_Fmax_T6.Visible = True
            Label_TFmax_T6.Visible = True
            Label_Favg_T6.Visible = True
            Label_Tburn_T6.Visible = True
            Label_Isp_T6.Visible = True
            Label_Ito_T6.Visible = True
            Label_Mgr_T6.Visible = True
            Label_CLASS_T6.Visible = True
            Label_M_LEVEL_T6.Visible = True

            ' The summary labels repeat six of the values. Peak time, class and level go only to
            ' the per-test labels.
            Label_Fmax_T6_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T6_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T6_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T6_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T6_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T6_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            'LABEL SUMMARY VISIBLE TRUE
            Label_Fmax_T6_SUMMARY.Visible = True
            Label_Favg_T6_SUMMARY.Visible = True
            Label_Ito_T6_SUMMARY.Visible = True
            Label_Isp_T6_SUMMARY.Visible = True
            Label_Tburn_T6_SUMMARY.Visible = True
            Label_Mgr_T6_SUMMARY.Visible = True

            'Plot START POSITION

            If (TextBox_Ymin_T6.Text <> "") Then
                T6_y_min_abs = CDbl(TextBox_Ymin_T6.Text)
            Else
                T6_y_min_abs = 0.0
            End If

            If (TextBox_Ymax_T6.Text <> "") Then
                T6_y_max_abs = CDbl(TextBox_Ymax_T6.Text)
            Else
                ' With no typed maximum, the axis top is 5% above the peak plus one: a peak of 50
                ' N gives (50 + 1) × 1.05 = 53.55. The minimum defaults to 0, which sits at the
                ' baseline of the subtracted curve.
                T6_y_max_abs = fmax_value + 1.0
                T6_y_max_abs = T6_y_max_abs + (T6_y_max_abs * 0.05)
            End If

            ' The swap keeps the axis minimum below the maximum when the typed values are
            ' reversed, or when a typed minimum is above the computed maximum.
            If (T6_y_min_abs > T6_y_max_abs) Then
                temp = T6_y_max_abs
                T6_y_max_abs = T6_y_min_abs
                T6_y_min_abs = temp
            End If

            ' T6_CHA was already cleared at the top. Clearing it again right before filling keeps
            ' the series holding only the points added below.
            Chart_T6.Series("T6_CHA").Points.Clear()
            ' The axis limits are rounded to two decimals. The START and END markers use the same
            ' two values, rounded to three.
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.Minimum = Math.Round(T6_y_min_abs, 2)
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.Maximum = Math.Round(T6_y_max_abs, 2)
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MajorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MinorGrid.Enabled = True

            Chart_T6.ChartAreas("ChartArea_T6").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MajorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MinorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.LabelStyle.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            ' The user cursor and selection on X let a range be picked on the chart with the
            ' mouse; nothing in this method reads that selection.
            Chart_T6.ChartAreas("ChartArea_T6").CursorX.IsUserEnabled = True
            Chart_T6.ChartAreas("ChartArea_T6").CursorX.IsUserSelectionEnabled = True

            'Show scroll bar
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T6.ChartAreas("ChartArea_T6").Visible = True

            'Save graph data

            dt_T6_SUMMARY.Clear()

            ' Fifteen points before the start are written to the plot and to dt_T6_SUMMARY, oldest
            ' first. Existing rows are placed relative to the start time and baseline. Where fewer
            ' than i rows precede the start, a zero point is made at -i times the sampling step
            ' after the start row. With the start at row 3 and a 0.01 s step, i = 15 to 4 give x =
            ' -0.15 to -0.04 at y = 0, and i = 3 to 1 use rows 0 to 2.
            For i = 15 To 1 Step -1


                If (f_start_position - i >= 0) Then

                    x = Double.Parse(dt_T6.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T6.Rows(f_start_position - i).Item(2)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHA").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHA").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    ' The step comes from the start row and the row after it, so this branch needs
                    ' a row after the start. The end check above ensures one, because the end lies
                    ' later.
                    x = (-i * (Double.Parse(dt_T6.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T6.Rows(f_start_position + 0).Item(1))))
                    y = 0.0

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHA").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHA").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})

                End If

            Next

            ' The START marker is a two-point vertical segment from the axis minimum to the axis
            ' maximum. Its x is 0 whenever f_start_time came from the start row, as it does in
            ' each start branch above.
            x = Double.Parse(dt_T6.Rows(f_start_position).Item(1)) - f_start_time
            y = T6_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T6.Rows(f_start_position).Item(1)) - f_start_time
            y = T6_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("START").Points.AddXY(x, y)

            ' The window itself, start and end rows included, is plotted and stored with the same
            ' time and baseline offsets used for the statistics.
            For j = f_start_position To f_end_position

                x = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                y = Double.Parse(dt_T6.Rows(j).Item(2)) - f_start_value

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T6.Series("T6_CHA").Points.AddXY(x, y)
                Chart_T6.Series("T6_CHA").ToolTip = "#VALX : #VALY"
                dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
            Next

            ' The END marker sits at the burn time, the same f_end_time shown as Tburn.
            x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            y = T6_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            y = T6_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("END").Points.AddXY(x, y)

            'Save graph data

            For i = 1 To 15

                ' Fifteen points follow the end. Rows past the table are replaced by zero points
                ' placed after the end time at the start-row sampling step. With 100 rows and an
                ' end at 95, i = 1 to 4 use rows 96 to 99 and i = 5 to 15 are made up.
                If (f_end_position + i <= dt_T6.Rows.Count - 1) Then
                    x = Double.Parse(dt_T6.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T6.Rows(f_end_position + i).Item(2)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHA").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHA").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time + (i * (Double.Parse(dt_T6.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T6.Rows(f_start_position + 0).Item(1))))
                    y = 0.0

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHA").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHA").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' Setting the box to False and then True means the True transition always takes place,
            ' so its CheckedChanged handlers run even when the box was already checked.
            CheckBox_T6_SUMMARY.Checked = False
            CheckBox_T6_SUMMARY.Checked = True

        End If

        ' Channel B repeats channel A's steps on column 3, with its own series T6_CHB. When
        ' channel A also ran, the range boxes already hold A's window, so the manual branches
        ' below replace B's own search with A's start and end rows.
        If (CheckBox_CHB_T6.Checked = True) Then

            x_min = 1
            x_max = dt_T6.Rows.Count - 1

            If (CheckBox_INCREMENTAL_T6.Checked = True) Then

                ' The same rising-run search as channel A, on column 3, for N from 2 to 10.
                If TextBox_INCREMENTS_T6.Text = 2 Then

                    For j = x_min - 1 To x_max - 2

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)


                        If (y1 < y2) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 3 Then

                    For j = x_min - 1 To x_max - 3

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)
                        y3 = dt_T6.Rows(j + 2).Item(3)

                        If (y1 < y2 And y2 < y3) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 4 Then

                    For j = x_min - 1 To x_max - 4

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)
                        y3 = dt_T6.Rows(j + 2).Item(3)
                        y4 = dt_T6.Rows(j + 3).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 5 Then

                    For j = x_min - 1 To x_max - 5

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)
                        y3 = dt_T6.Rows(j + 2).Item(3)
                        y4 = dt_T6.Rows(j + 3).Item(3)
                        y5 = dt_T6.Rows(j + 4).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 6 Then

                    For j = x_min - 1 To x_max - 6

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)
                        y3 = dt_T6.Rows(j + 2).Item(3)
                        y4 = dt_T6.Rows(j + 3).Item(3)
                        y5 = dt_T6.Rows(j + 4).Item(3)
                        y6 = dt_T6.Rows(j + 5).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 7 Then

                    For j = x_min - 1 To x_max - 7

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)
                        y3 = dt_T6.Rows(j + 2).Item(3)
                        y4 = dt_T6.Rows(j + 3).Item(3)
                        y5 = dt_T6.Rows(j + 4).Item(3)
                        y6 = dt_T6.Rows(j + 5).Item(3)
                        y7 = dt_T6.Rows(j + 6).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 8 Then

                    For j = x_min - 1 To x_max - 8

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)
                        y3 = dt_T6.Rows(j + 2).Item(3)
                        y4 = dt_T6.Rows(j + 3).Item(3)
                        y5 = dt_T6.Rows(j + 4).Item(3)
                        y6 = dt_T6.Rows(j + 5).Item(3)
                        y7 = dt_T6.Rows(j + 6).Item(3)
                        y8 = dt_T6.Rows(j + 7).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And
                           y5 < y6 And y6 < y7 And y7 < y8) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                If TextBox_INCREMENTS_T6.Text = 9 Then

                    For j = x_min - 1 To x_max - 9

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)
                        y3 = dt_T6.Rows(j + 2).Item(3)
                        y4 = dt_T6.Rows(j + 3).Item(3)
                        y5 = dt_T6.Rows(j + 4).Item(3)
                        y6 = dt_T6.Rows(j + 5).Item(3)
                        y7 = dt_T6.Rows(j + 6).Item(3)
                        y8 = dt_T6.Rows(j + 7).Item(3)
                        y9 = dt_T6.Rows(j + 8).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And
                             y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If

                            Exit For
                        End If

                    Next

                End If

                If TextBox_INCREMENTS_T6.Text = 10 Then

                    For j = x_min - 1 To x_max - 10

                        y1 = dt_T6.Rows(j + 0).Item(3)
                        y2 = dt_T6.Rows(j + 1).Item(3)
                        y3 = dt_T6.Rows(j + 2).Item(3)
                        y4 = dt_T6.Rows(j + 3).Item(3)
                        y5 = dt_T6.Rows(j + 4).Item(3)
                        y6 = dt_T6.Rows(j + 5).Item(3)
                        y7 = dt_T6.Rows(j + 6).Item(3)
                        y8 = dt_T6.Rows(j + 7).Item(3)
                        y9 = dt_T6.Rows(j + 8).Item(3)
                        y10 = dt_T6.Rows(j + 9).Item(3)

                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And
                            y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10) Then
                            f_start_position = j
                            f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                            If (f_start_position >= 1) Then
                                f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                            Else
                                f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                            End If
                            Exit For
                        End If

                    Next

                End If


            End If

            ' The waiver start search on column 3, measured against row 0 of the same column.
            If (CheckBox_WAIVER_T6.Checked = True) Then

                waiver = Double.Parse(TextBox_WAIVER_T6.Text)

                For j = x_min - 1 To x_max

                    y1 = dt_T6.Rows(j + 0).Item(3)

                    If (y1 - dt_T6.Rows(0).Item(3) >= waiver) Then
                        f_start_position = j
                        f_start_time = Double.Parse(dt_T6.Rows(j).Item(1))

                        If (f_start_position >= 1) Then
                            f_start_value = Double.Parse(dt_T6.Rows(j - 1).Item(3))
                        Else
                            f_start_value = Double.Parse(dt_T6.Rows(j).Item(3))
                        End If

                        Exit For
                    End If

                Next


            End If

            If (TextBox_Xmin_T6.Text <> "") Then
                f_start_position = Double.Parse(TextBox_Xmin_T6.Text)
                f_start_time = Double.Parse(dt_T6.Rows(f_start_position).Item(1))

                If (f_start_position >= 1) Then
                    f_start_value = Double.Parse(dt_T6.Rows(f_start_position - 1).Item(3))
                Else
                    f_start_value = Double.Parse(dt_T6.Rows(f_start_position).Item(3))
                End If

            End If

            ' The end starts at the start row, so a failed end search leaves start equal to end
            ' and brings up the error box below.
            f_end_position = f_start_position
            If (CheckBox_INCREMENTAL_T6.Checked = True) Then

                steady_state = Double.Parse(TextBox_STEADY_STATE_T6.Text)

                For j = f_start_position To x_max - 1

                    y1 = Double.Parse(dt_T6.Rows(j).Item(3))
                    f_end_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time

                    If (y1 <= f_start_value And f_end_time > steady_state) Then

                        f_end_position = j
                        f_end_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                        Exit For
                    End If

                Next

            End If

            If (CheckBox_WAIVER_T6.Checked = True) Then

                waiver = Double.Parse(TextBox_WAIVER_T6.Text)
                steady_state = Double.Parse(TextBox_STEADY_STATE_T6.Text)

                For j = f_start_position To x_max - 1

                    y1 = Double.Parse(dt_T6.Rows(j).Item(3)) - f_start_value
                    f_end_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                    If (y1 <= waiver And f_end_time > steady_state) Then

                        f_end_position = j
                        f_end_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                        Exit For
                    End If

                Next

            End If

            If (TextBox_Xmax_T6.Text <> "") Then
                f_end_position = Double.Parse(TextBox_Xmax_T6.Text)
                f_end_time = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            End If

            If (f_start_position = f_end_position Or f_start_position >= f_end_position) Then

                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If

            fmax_value = -1 * 10 ^ 9

            For j = f_start_position To f_end_position
                If (Double.Parse(dt_T6.Rows(j).Item(3)) - f_start_value) > fmax_value Then
                    fmax_value = Double.Parse(dt_T6.Rows(j).Item(3)) - f_start_value
                    fmax_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                End If
            Next

            favg = 0.0

            For j = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T6.Rows(j).Item(3)) - f_start_value)
            Next

            favg = favg / (f_end_position - f_start_position)

            ito = 0.0

            For j = f_start_position To f_end_position - 1
                ito = ito + ((((Double.Parse(dt_T6.Rows(j).Item(3)) - f_start_value) + (Double.Parse(dt_T6.Rows(j + 1).Item(3)) - f_start_value)) / 2.0) * (Double.Parse(dt_T6.Rows(j + 1).Item(1)) - Double.Parse(dt_T6.Rows(j).Item(1))))
            Next

            ' Mass and specific impulse use channel B's own readings, while a typed TextBox_MGR_T6
            ' value applies to both channels alike.
            If (TextBox_MGR_T6.Text <> "") Then
                mgr = CDbl(TextBox_MGR_T6.Text)
            Else

                If (f_start_position >= 1) Then
                    mgr_start = Double.Parse(dt_T6.Rows(f_start_position - 1).Item(3))
                Else
                    mgr_start = Double.Parse(dt_T6.Rows(f_start_position).Item(3))
                End If

                If (f_end_position + 0 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 0).Item(3))
                End If
                If (f_end_position + 1 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 1).Item(3))
                End If
                If (f_end_position + 2 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 2).Item(3))
                End If
                If (f_end_position + 3 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 3).Item(3))
                End If
                If (f_end_position + 4 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 4).Item(3))
                End If
                If (f_end_position + 5 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 5).Item(3))
                End If
                If (f_end_position + 10 <= dt_T6.Rows.Count - 1) Then
                    mgr_end = Double.Parse(dt_T6.Rows(f_end_position + 10).Item(3))
                End If


                mgr = (mgr_start - mgr_end) / 0.00980665

            End If

            isp = ito / (mgr * 0.00980665002864)


            ' Channel B classifies its impulse with the same bands as channel A and overwrites the
            ' class and level labels. With both channels checked, the labels show B's result.
            motor_class = ""
            motor_level = ""
            If (0.0 < ito And ito <= 0.3125) Then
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

            If (2.5 < ito And ito <= 5.0) Then
                motor_class = "B"
                motor_level = "Low Power"
            End If

            If (5.0 < ito And ito <= 10.0) Then
                motor_class = "C"
                motor_level = "Low Power"
            End If

            If (10.0 < ito And ito <= 20.0) Then
                motor_class = "D"
                motor_level = "Low Power"
            End If

            If (20.0 < ito And ito <= 40.0) Then
                motor_class = "E"
                motor_level = "Mid Power"
            End If

            If (40.0 < ito And ito <= 80.0) Then
                motor_class = "F"
                motor_level = "Mid Power"
            End If

            If (80.0 < ito And ito <= 160.0) Then
                motor_class = "G"
                motor_level = "Mid Power"
            End If

            If (160.0 < ito And ito <= 320.0) Then
                motor_class = "H"
                motor_level = "Level 1"
            End If

            If (320.0 < ito And ito <= 640.0) Then
                motor_class = "I"
                motor_level = "Level 1"
            End If

            If (640.0 < ito And ito <= 1280.0) Then
                motor_class = "J"
                motor_level = "Level 2"
            End If

            If (1280.0 < ito And ito <= 2560.0) Then
                motor_class = "K"
                motor_level = "Level 2"
            End If

            If (2560.0 < ito And ito <= 5120.0) Then
                motor_class = "L"
                motor_level = "Level 2"
            End If

            If (5120.0 < ito And ito <= 10240.0) Then
                motor_class = "M"
                motor_level = "Level 3"
            End If

            If (10240.0 < ito And ito <= 20480.0) Then
                motor_class = "N"
                motor_level = "Level 3"
            End If

            If (20480.0 < ito And ito <= 40960.0) Then
                motor_class = "O"
                motor_level = "Level 3"
            End If

            TextBox_Xmin_T6.Text = f_start_position.ToString
            TextBox_Xmax_T6.Text = f_end_position.ToString


            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)
            tburn = Math.Round(f_end_time, 2)
            isp = Math.Round(isp, 2)
            ito = Math.Round(ito, 2)
            mgr = Math.Round(mgr, 0)

            Label_Fmax_T6.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_TFmax_T6.Text = "Tfmax=" + fmax_time.ToString + " sec"
            Label_Favg_T6.Text = "Favg=" + favg.ToString + " N"
            Label_Tburn_T6.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Isp_T6.Text = "Isp=" + isp.ToString + " sec"
            Label_Ito_T6.Text = "Ito=" + ito.ToString + " N·s"
            Label_Mgr_T6.Text = "Mgr=" + mgr.ToString + " gr"
            Label_CLASS_T6.Text = "CLASS " + motor_class
            Label_M_LEVEL_T6.Text = motor_level


            Label_Fmax_T6.Visible = True
            Label_TFmax_T6.Visible = True
            Label_Favg_T6.Visible = True
            Label_Tburn_T6.Visible = True
            Label_Isp_T6.Visible = True
            Label_Ito_T6.Visible = True
            Label_Mgr_T6.Visible = True
            Label_CLASS_T6.Visible = True
            Label_M_LEVEL_T6.Visible = True

            Label_Fmax_T6_SUMMARY.Text = "Fmax=" + fmax_value.ToString + " N"
            Label_Favg_T6_SUMMARY.Text = "Favg=" + favg.ToString + " N"
            Label_Ito_T6_SUMMARY.Text = "Ito=" + ito.ToString + " N·s"
            Label_Isp_T6_SUMMARY.Text = "Isp=" + isp.ToString + " sec"
            Label_Tburn_T6_SUMMARY.Text = "Tburn=" + tburn.ToString + " sec"
            Label_Mgr_T6_SUMMARY.Text = "Mgr=" + mgr.ToString + " gr"

            'LABEL SUMMARY VISIBLE TRUE
            Label_Fmax_T6_SUMMARY.Visible = True
            Label_Favg_T6_SUMMARY.Visible = True
            Label_Ito_T6_SUMMARY.Visible = True
            Label_Isp_T6_SUMMARY.Visible = True
            Label_Tburn_T6_SUMMARY.Visible = True
            Label_Mgr_T6_SUMMARY.Visible = True

            'Plot START POSITION

            If (TextBox_Ymin_T6.Text <> "") Then
                T6_y_min_abs = CDbl(TextBox_Ymin_T6.Text)
            Else
                T6_y_min_abs = 0.0
            End If

            If (TextBox_Ymax_T6.Text <> "") Then
                T6_y_max_abs = CDbl(TextBox_Ymax_T6.Text)
            Else
                T6_y_max_abs = fmax_value + 1.0
                T6_y_max_abs = T6_y_max_abs + (T6_y_max_abs * 0.05)
            End If

            If (T6_y_min_abs > T6_y_max_abs) Then
                temp = T6_y_max_abs
                T6_y_max_abs = T6_y_min_abs
                T6_y_min_abs = temp
            End If

            ' Only T6_CHB is refilled. Channel A's series keeps the points drawn by its own block,
            ' and both now share the axis limits set here.
            Chart_T6.Series("T6_CHB").Points.Clear()
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.Minimum = Math.Round(T6_y_min_abs, 2)
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.Maximum = Math.Round(T6_y_max_abs, 2)
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MajorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MinorGrid.Enabled = True

            Chart_T6.ChartAreas("ChartArea_T6").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MajorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MinorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.LabelStyle.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").CursorX.IsUserEnabled = True
            Chart_T6.ChartAreas("ChartArea_T6").CursorX.IsUserSelectionEnabled = True

            'Show scroll bar
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T6.ChartAreas("ChartArea_T6").Visible = True

            'Save graph data

            dt_T6_SUMMARY.Clear()

            For i = 15 To 1 Step -1


                If (f_start_position - i >= 0) Then

                    x = Double.Parse(dt_T6.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T6.Rows(f_start_position - i).Item(3)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHB").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHB").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    x = (-i * (Double.Parse(dt_T6.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T6.Rows(f_start_position + 0).Item(1))))
                    y = 0.0

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHB").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHB").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})

                End If

            Next

            x = Double.Parse(dt_T6.Rows(f_start_position).Item(1)) - f_start_time
            y = T6_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T6.Rows(f_start_position).Item(1)) - f_start_time
            y = T6_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("START").Points.AddXY(x, y)

            For j = f_start_position To f_end_position

                x = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                y = Double.Parse(dt_T6.Rows(j).Item(3)) - f_start_value

                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T6.Series("T6_CHB").Points.AddXY(x, y)
                Chart_T6.Series("T6_CHB").ToolTip = "#VALX : #VALY"
                dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
            Next

            x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            y = T6_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            y = T6_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("END").Points.AddXY(x, y)

            'Save graph data

            For i = 1 To 15

                If (f_end_position + i <= dt_T6.Rows.Count - 1) Then
                    x = Double.Parse(dt_T6.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T6.Rows(f_end_position + i).Item(3)) - f_start_value

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHB").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHB").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time + (i * (Double.Parse(dt_T6.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T6.Rows(f_start_position + 0).Item(1))))
                    y = 0.0

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHB").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHB").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next


            ' The summary table now holds channel B's points, replacing those written by channel
            ' A's block.
            CheckBox_T6_SUMMARY.Checked = False
            CheckBox_T6_SUMMARY.Checked = True


        End If

        ' Channel C, column 4, has no start or end search. Its window comes only from the range
        ' boxes, or from f_start_position and f_end_position as an earlier block or call left
        ' them. Its peak and mean use raw readings, with no baseline taken off.
        If (CheckBox_CHC_T6.Checked = True) Then

            x_min = 1
            x_max = dt_T6.Rows.Count - 1

            If (TextBox_Xmin_T6.Text <> "") Then
                f_start_position = Double.Parse(TextBox_Xmin_T6.Text)
                f_start_time = Double.Parse(dt_T6.Rows(f_start_position).Item(1))

                If (f_start_position >= 1) Then
                    f_start_value = Double.Parse(dt_T6.Rows(f_start_position - 1).Item(4))
                Else
                    f_start_value = Double.Parse(dt_T6.Rows(f_start_position).Item(4))
                End If

            End If

            If (TextBox_Xmax_T6.Text <> "") Then
                f_end_position = Double.Parse(TextBox_Xmax_T6.Text)
                f_end_time = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            End If

            If (f_start_position = f_end_position Or f_start_position >= f_end_position) Then

                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If

            ' The peak is searched over raw column 4 readings. Ties keep the first row, and
            ' TCHCmax is that row's time after the start.
            fmax_value = -1 * 10 ^ 9

            For j = f_start_position To f_end_position
                If (Double.Parse(dt_T6.Rows(j).Item(4))) > fmax_value Then
                    fmax_value = Double.Parse(dt_T6.Rows(j).Item(4))
                    fmax_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                End If
            Next

            favg = 0.0

            For j = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T6.Rows(j).Item(4)))
            Next

            ' The divisor is the number of rows in the window, end - start + 1. Rows 10 to 14
            ' reading 20, 22, 24, 26, 28 sum to 120, which gives 120 / 5 = 24.
            favg = favg / (f_end_position - f_start_position + 1)



            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            ' Channel C reuses the peak, peak-time and mean labels under CHC names with no unit,
            ' and leaves the other per-test labels untouched.
            Label_Fmax_T6.Text = "CHCmax=" + fmax_value.ToString
            Label_TFmax_T6.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Favg_T6.Text = "CHCavg=" + favg.ToString


            Label_Fmax_T6.Visible = True
            Label_TFmax_T6.Visible = True
            Label_Favg_T6.Visible = True

            ' On the summary, the peak time goes into the Ito label and the mean into the Tburn
            ' label. The Favg, Isp and Mgr summary labels are not changed here.
            Label_Fmax_T6_SUMMARY.Text = "CHCmax=" + fmax_value.ToString
            Label_Ito_T6_SUMMARY.Text = "TCHCmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T6_SUMMARY.Text = "CHCavg=" + favg.ToString

            'LABEL SUMMARY VISIBLE TRUE
            Label_Fmax_T6_SUMMARY.Visible = True
            Label_Ito_T6_SUMMARY.Visible = True
            Label_Tburn_T6_SUMMARY.Visible = True


            'Plot START POSITION

            If (TextBox_Ymin_T6.Text <> "") Then
                T6_y_min_abs = CDbl(TextBox_Ymin_T6.Text)
            Else

            End If

            ' This block reads the same _T6 Ymin and Ymax boxes as the thrust channels. With the
            ' minimum box empty, T6_y_min_abs keeps the value it got in an earlier block or run.
            If (TextBox_Ymax_T6.Text <> "") Then
                T6_y_max_abs = CDbl(TextBox_Ymax_T6.Text)
            Else
                T6_y_max_abs = fmax_value + 1.0
                T6_y_max_abs = T6_y_max_abs + (T6_y_max_abs * 0.05)
            End If

            If (T6_y_min_abs > T6_y_max_abs) Then
                temp = T6_y_max_abs
                T6_y_max_abs = T6_y_min_abs
                T6_y_min_abs = temp
            End If

            Chart_T6.Series("T6_CHC").Points.Clear()
            ' Only AxisY.Maximum is set in this block, so the axis minimum stays at whatever an
            ' earlier block or call gave it, even when TextBox_Ymin_T6 holds a value.
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.Maximum = Math.Round(T6_y_max_abs, 2)
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MajorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MinorGrid.Enabled = True

            Chart_T6.ChartAreas("ChartArea_T6").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MajorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MinorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.LabelStyle.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").CursorX.IsUserEnabled = True
            Chart_T6.ChartAreas("ChartArea_T6").CursorX.IsUserSelectionEnabled = True

            'Show scroll bar
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T6.ChartAreas("ChartArea_T6").Visible = True

            'Save graph data

            dt_T6_SUMMARY.Clear()

            For i = 15 To 1 Step -1


                If (f_start_position - i >= 0) Then

                    x = Double.Parse(dt_T6.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T6.Rows(f_start_position - i).Item(4))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHC").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHC").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    x = (-i * (Double.Parse(dt_T6.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T6.Rows(f_start_position + 0).Item(1))))
                    ' Padding before the start repeats the raw start reading instead of zero, so
                    ' the curve stays flat at the level where the window begins.
                    y = Double.Parse(dt_T6.Rows(f_start_position - 0).Item(4))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHC").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHC").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})

                End If

            Next

            x = Double.Parse(dt_T6.Rows(f_start_position).Item(1)) - f_start_time
            y = T6_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T6.Rows(f_start_position).Item(1)) - f_start_time
            y = T6_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("START").Points.AddXY(x, y)

            For j = f_start_position To f_end_position

                x = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                ' The plotted values are raw readings, in line with CHCmax and CHCavg.
                y = Double.Parse(dt_T6.Rows(j).Item(4))


                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T6.Series("T6_CHC").Points.AddXY(x, y)
                Chart_T6.Series("T6_CHC").ToolTip = "#VALX : #VALY"
                dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
            Next

            x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            y = T6_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            y = T6_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("END").Points.AddXY(x, y)

            'Save graph data

            For i = 1 To 15

                If (f_end_position + i <= dt_T6.Rows.Count - 1) Then
                    x = Double.Parse(dt_T6.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T6.Rows(f_end_position + i).Item(4))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHC").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHC").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time + (i * (Double.Parse(dt_T6.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T6.Rows(f_start_position + 0).Item(1))))
                    ' Padding past the table repeats the reading of the end row, not that of the
                    ' table's last row.
                    y = Double.Parse(dt_T6.Rows(f_end_position + 0).Item(4))


                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHC").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHC").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            CheckBox_T6_SUMMARY.Checked = False
            CheckBox_T6_SUMMARY.Checked = True

            ' Copying the axis minimum back into T6_y_min_abs makes the field match the chart,
            ' whatever TextBox_Ymin_T6 held. The temperature block starts from this value when its
            ' minimum box is empty.
            T6_y_min_abs = Chart_T6.ChartAreas("ChartArea_T6").AxisY.Minimum


        End If

        'TEMPERATURE T6

        If (CheckBox_CHT_T6.Checked = True) Then

            ' The temperature channel, column 5, follows channel C step by step. It takes its
            ' window from the range boxes or earlier fields, reports the raw maximum and mean,
            ' pads flat at the start and end readings, and sets only the axis maximum.
            x_min = 1
            x_max = dt_T6.Rows.Count - 1

            If (TextBox_Xmin_T6.Text <> "") Then
                f_start_position = Double.Parse(TextBox_Xmin_T6.Text)
                ' f_start_time comes from the typed start row. With the box empty, the start time
                ' and position stay as whichever block or call last set them.
                f_start_time = Double.Parse(dt_T6.Rows(f_start_position).Item(1))

                If (f_start_position >= 1) Then
                    f_start_value = Double.Parse(dt_T6.Rows(f_start_position - 1).Item(5))
                Else
                    f_start_value = Double.Parse(dt_T6.Rows(f_start_position).Item(5))
                End If

            End If

            If (TextBox_Xmax_T6.Text <> "") Then
                f_end_position = Double.Parse(TextBox_Xmax_T6.Text)
                f_end_time = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            End If

            If (f_start_position = f_end_position Or f_start_position >= f_end_position) Then

                If (MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If

            fmax_value = -1 * 10 ^ 9

            For j = f_start_position To f_end_position
                If (Double.Parse(dt_T6.Rows(j).Item(5))) > fmax_value Then
                    fmax_value = Double.Parse(dt_T6.Rows(j).Item(5))
                    fmax_time = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                End If
            Next

            favg = 0.0

            For j = f_start_position To f_end_position
                favg = favg + (Double.Parse(dt_T6.Rows(j).Item(5)))
            Next

            ' The mean covers every row in the window, end - start + 1 of them, and the labels
            ' below show it in degrees C.
            favg = favg / (f_end_position - f_start_position + 1)


            fmax_value = Math.Round(fmax_value, 2)
            fmax_time = Math.Round(fmax_time, 2)
            favg = Math.Round(favg, 2)

            Label_Fmax_T6.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_TFmax_T6.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Favg_T6.Text = "Tavg=" + favg.ToString + " C"


            Label_Fmax_T6.Visible = True
            Label_TFmax_T6.Visible = True
            Label_Favg_T6.Visible = True

            ' As with channel C, the Ito and Tburn summary labels carry the peak time and mean.
            ' With C and temperature both checked, the summary shows the temperature values.
            Label_Fmax_T6_SUMMARY.Text = "Tmax=" + fmax_value.ToString + " C"
            Label_Ito_T6_SUMMARY.Text = "TTmax=" + fmax_time.ToString + " sec"
            Label_Tburn_T6_SUMMARY.Text = "Tavg=" + favg.ToString + " C"

            'LABEL SUMMARY VISIBLE TRUE
            Label_Fmax_T6_SUMMARY.Visible = True
            Label_Ito_T6_SUMMARY.Visible = True
            Label_Tburn_T6_SUMMARY.Visible = True


            'Plot START POSITION

            If (TextBox_Ymin_T6.Text <> "") Then
                T6_y_min_abs = CDbl(TextBox_Ymin_T6.Text)
            Else

            End If

            ' The temperature block uses the same TextBox_Ymin_T6 and TextBox_Ymax_T6 pair as channel C.
            ' Only the axis maximum is recomputed from the temperature peak.
            If (TextBox_Ymax_T6.Text <> "") Then
                T6_y_max_abs = CDbl(TextBox_Ymax_T6.Text)
            Else
                T6_y_max_abs = fmax_value + 1.0
                T6_y_max_abs = T6_y_max_abs + (T6_y_max_abs * 0.05)
            End If

            If (T6_y_min_abs > T6_y_max_abs) Then
                temp = T6_y_max_abs
                T6_y_max_abs = T6_y_min_abs
                T6_y_min_abs = temp
            End If

            ' Only T6_CHT is cleared. The other channel series keep their points and now share the
            ' axis maximum worked out from the temperature peak.
            Chart_T6.Series("T6_CHT").Points.Clear()
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.Maximum = Math.Round(T6_y_max_abs, 2)
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MajorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.MinorGrid.Enabled = True

            Chart_T6.ChartAreas("ChartArea_T6").AxisY.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MajorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.MinorGrid.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.LabelStyle.Enabled = True
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.IntervalAutoMode = CType(-1, DataVisualization.Charting.IntervalAutoMode)
            Chart_T6.ChartAreas("ChartArea_T6").CursorX.IsUserEnabled = True
            Chart_T6.ChartAreas("ChartArea_T6").CursorX.IsUserSelectionEnabled = True

            'Show scroll bar
            Chart_T6.ChartAreas("ChartArea_T6").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T6.ChartAreas("ChartArea_T6").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart_T6.ChartAreas("ChartArea_T6").Visible = True

            'Save graph data

            dt_T6_SUMMARY.Clear()

            For i = 15 To 1 Step -1


                If (f_start_position - i >= 0) Then

                    x = Double.Parse(dt_T6.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T6.Rows(f_start_position - i).Item(5))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHT").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHT").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})

                Else
                    x = (-i * (Double.Parse(dt_T6.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T6.Rows(f_start_position + 0).Item(1))))
                    y = Double.Parse(dt_T6.Rows(f_start_position - 0).Item(5))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHT").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHT").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})

                End If

            Next

            x = Double.Parse(dt_T6.Rows(f_start_position).Item(1)) - f_start_time
            y = T6_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("START").Points.AddXY(x, y)

            x = Double.Parse(dt_T6.Rows(f_start_position).Item(1)) - f_start_time
            y = T6_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("START").Points.AddXY(x, y)

            For j = f_start_position To f_end_position

                x = Double.Parse(dt_T6.Rows(j).Item(1)) - f_start_time
                y = Double.Parse(dt_T6.Rows(j).Item(5))


                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                Chart_T6.Series("T6_CHT").Points.AddXY(x, y)
                Chart_T6.Series("T6_CHT").ToolTip = "#VALX : #VALY"
                dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
            Next

            x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            y = T6_y_min_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("END").Points.AddXY(x, y)

            x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time
            y = T6_y_max_abs

            x = Math.Round(x, 3)
            y = Math.Round(y, 3)

            Chart_T6.Series("END").Points.AddXY(x, y)

            'Save graph data

            For i = 1 To 15

                If (f_end_position + i <= dt_T6.Rows.Count - 1) Then
                    x = Double.Parse(dt_T6.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = Double.Parse(dt_T6.Rows(f_end_position + i).Item(5))

                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHT").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHT").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
                Else
                    x = Double.Parse(dt_T6.Rows(f_end_position).Item(1)) - f_start_time + (i * (Double.Parse(dt_T6.Rows(f_start_position + 1).Item(1)) - Double.Parse(dt_T6.Rows(f_start_position + 0).Item(1))))
                    y = Double.Parse(dt_T6.Rows(f_end_position + 0).Item(5))


                    x = Math.Round(x, 3)
                    y = Math.Round(y, 3)

                    Chart_T6.Series("T6_CHT").Points.AddXY(x, y)
                    Chart_T6.Series("T6_CHT").ToolTip = "#VALX : #VALY"
                    dt_T6_SUMMARY.Rows.Add(New Object() {x, y})
                End If
            Next

            ' When temperature is checked this is the last summary toggle of the call, and
            ' dt_T6_SUMMARY then holds the temperature points.
            CheckBox_T6_SUMMARY.Checked = False
            CheckBox_T6_SUMMARY.Checked = True

            ' Leaves T6_y_min_abs equal to the chart's axis minimum for the next call.
            T6_y_min_abs = Chart_T6.ChartAreas("ChartArea_T6").AxisY.Minimum


        End If

    End Sub

End Class
