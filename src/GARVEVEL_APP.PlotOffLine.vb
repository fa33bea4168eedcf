' Analyses a recording held in the table dt and draws it on Chart1, with one block for each
' checked channel: CHA and CHB read columns 2 and 3, CHC reads column 4 and CHT reads column 5,
' and column 1 is the time throughout. For CHA and CHB the code finds a start row and an end row,
' unless TextBox_Xmin and TextBox_Xmax supply them, and then computes the peak, the mean, a
' trapezoid integral (Ito), Mgr, Isp and a class letter for the result labels. CHC and CHT take
' their window only from those text boxes or from the position fields left by an earlier block or
' call, and they report the peak and mean of raw readings. The blocks run in the order CHA, CHB,
' CHC, CHT and share the f_* fields, the result labels and the text boxes, so a later block sees
' and overwrites what an earlier one left. Each series shows the window plus up to 15 points on
' either side, padded with synthetic points where the table runs out, between vertical start and
' end markers.
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Media
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.PowerPacks
Imports DSPLib


Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole analysis from the current contents of dt and the form's inputs. It works on
    ''' class fields rather than locals, so values such as f_start_position, f_end_position and
    ''' f_start_time survive between the channel blocks and between calls. Any early Exit Sub also
    ''' leaves the later blocks unrun and Button_DFT disabled.
    ''' </summary>
    Public Sub PlotOffLine()
        ' a walks row indices of dt; b is used only as the write index into dft_data in the CHA
        ' block.
        Dim a, b As Integer

        ' Every area starts hidden and only the blocks that run make theirs visible again, so
        ' unchecked channels disappear from the chart on each call.
        Chart1.ChartAreas("CHA").Visible = False
        Chart1.ChartAreas("CHB").Visible = False
        Chart1.ChartAreas("CHC").Visible = False
        Chart1.ChartAreas("CHT").Visible = False

        ' Stays disabled unless the CHA block runs to its end and fills dft_data; an unchecked CHA
        ' or an early exit leaves it off.
        Button_DFT.Enabled = False

        '-----------------------------CHA
        If CheckBox_CHA.Checked = True Then

            ' Only the marker series are cleared here; THRUST is cleared later, just before it is
            ' refilled.
            Chart1.Series("START_CHA").Points.Clear() 'Begin with a blank chart
            Chart1.Series("END_CHA").Points.Clear()

            x_min = 1 '1 instead of 0 is used to overcome AVR problem when transfering the time to PC
            ' Index of the last row. With an empty table this is -1, so the scan loops below have
            ' no range to run over.
            x_max = dt.Rows.Count - 1

            ' Incremental start detection: for the N typed in TextBox_increments (2 to 10), the
            ' start is the first row a where N consecutive column-2 readings rise strictly. The
            ' text is compared as a number, and text that cannot convert raises an exception. For
            ' any other N no loop runs and f_start_position keeps whatever it held before.
            If CheckBox_incremental.Checked = True Then
                '2 increments
                If (TextBox_increments.Text = 2) Then
                    ' Example with N = 2 and readings 4, 4, 5: a = 0 fails because 4 is not below
                    ' 4, a = 1 passes because 4 < 5, so the start is row 1 and the baseline
                    ' f_start_value is row 0's reading, 4.
                    For a = (x_min - 1) To (x_max - 2)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        If (y1 < y2) Then
                            f_start_position = a
                            ' Every time reported later is measured from this start time.
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            ' The baseline is the reading one row before the start, so the first
                            ' rising sample already counts above it. At row 0 there is no earlier
                            ' row, so the start row itself serves as the baseline.
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            ' Exit For keeps the first qualifying row, and any later rise is
                            ' ignored.
                            Exit For
                        End If
                    Next
                End If

                '3 increments
                If (TextBox_increments.Text = 3) Then
                    ' Same test as the 2-increment case with one more comparison. The bound x_max
                    ' - N keeps the highest row read, a + N - 1, inside the table.
                    For a = (x_min - 1) To (x_max - 3)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        y3 = dt.Rows(a + 2).Item(2)
                        ' VB's And evaluates every comparison, but the result is still true only
                        ' for an unbroken strict rise.
                        If (y1 < y2 And y2 < y3) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '4 increments
                If (TextBox_increments.Text = 4) Then
                    For a = (x_min - 1) To (x_max - 4)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        y3 = dt.Rows(a + 2).Item(2)
                        y4 = dt.Rows(a + 3).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '5 increments
                If (TextBox_increments.Text = 5) Then
                    For a = (x_min - 1) To (x_max - 5)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        y3 = dt.Rows(a + 2).Item(2)
                        y4 = dt.Rows(a + 3).Item(2)
                        y5 = dt.Rows(a + 4).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '6 increments
                If (TextBox_increments.Text = 6) Then
                    For a = (x_min - 1) To (x_max - 6)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        y3 = dt.Rows(a + 2).Item(2)
                        y4 = dt.Rows(a + 3).Item(2)
                        y5 = dt.Rows(a + 4).Item(2)
                        y6 = dt.Rows(a + 5).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '7 increments
                If (TextBox_increments.Text = 7) Then
                    For a = (x_min - 1) To (x_max - 7)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        y3 = dt.Rows(a + 2).Item(2)
                        y4 = dt.Rows(a + 3).Item(2)
                        y5 = dt.Rows(a + 4).Item(2)
                        y6 = dt.Rows(a + 5).Item(2)
                        y7 = dt.Rows(a + 6).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '8 increments
                If (TextBox_increments.Text = 8) Then
                    For a = (x_min - 1) To (x_max - 8)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        y3 = dt.Rows(a + 2).Item(2)
                        y4 = dt.Rows(a + 3).Item(2)
                        y5 = dt.Rows(a + 4).Item(2)
                        y6 = dt.Rows(a + 5).Item(2)
                        y7 = dt.Rows(a + 6).Item(2)
                        y8 = dt.Rows(a + 7).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '9 increments
                If (TextBox_increments.Text = 9) Then
                    For a = (x_min - 1) To (x_max - 9)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        y3 = dt.Rows(a + 2).Item(2)
                        y4 = dt.Rows(a + 3).Item(2)
                        y5 = dt.Rows(a + 4).Item(2)
                        y6 = dt.Rows(a + 5).Item(2)
                        y7 = dt.Rows(a + 6).Item(2)
                        y8 = dt.Rows(a + 7).Item(2)
                        y9 = dt.Rows(a + 8).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '10 increments
                If (TextBox_increments.Text = 10) Then
                    ' With N = 10 this loop runs only when x_max - 10 >= 0, that is, when the
                    ' table has at least 11 rows.
                    For a = (x_min - 1) To (x_max - 10)
                        y1 = dt.Rows(a + 0).Item(2)
                        y2 = dt.Rows(a + 1).Item(2)
                        y3 = dt.Rows(a + 2).Item(2)
                        y4 = dt.Rows(a + 3).Item(2)
                        y5 = dt.Rows(a + 4).Item(2)
                        y6 = dt.Rows(a + 5).Item(2)
                        y7 = dt.Rows(a + 6).Item(2)
                        y8 = dt.Rows(a + 7).Item(2)
                        y9 = dt.Rows(a + 8).Item(2)
                        y10 = dt.Rows(a + 9).Item(2)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Threshold start detection runs after the incremental one and replaces its result
            ' when it finds a row. The start is the first row whose column-2 reading exceeds row
            ' 0's reading by at least the waiver value. If both boxes are checked and no row
            ' qualifies here, the incremental start stands.
            If CheckBox_waiver.Checked = True Then
                waiver = System.Double.Parse(TextBox_waiver.Text)
                ' This loop reaches x_max itself, so unlike the incremental scan the last row can
                ' be chosen.
                For a = (x_min - 1) To x_max
                    y1 = dt.Rows(a + 0).Item(2)
                    ' Example: waiver 0.5, row 0 reading 2.0, then 2.1, 2.4 and 2.6 at rows 1 to
                    ' 3. Row 3 is the first with a rise of 0.5 or more (0.6), so it becomes the
                    ' start, and row 2's 2.4 becomes the baseline.
                    If (y1 - dt.Rows(0).Item(2) >= waiver) Then
                        f_start_position = a
                        f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                        If (f_start_position >= 1) Then
                            f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(2))
                        Else
                            f_start_value = System.Double.Parse(dt.Rows(a).Item(2))
                        End If
                        Exit For
                    End If
                Next
            End If

            ' A non-empty TextBox_Xmin overrides both detections. The start found by this call is
            ' written back into this box further down, so a later call reuses it unless the box is
            ' cleared first.
            If (TextBox_Xmin.Text <> "") Then
                ' Math.Round rounds halves to even, so 12.5 gives 12 and 13.5 gives 14. An index
                ' past the last row makes the dt.Rows lookup throw.
                f_start_position = Math.Round(System.Double.Parse(TextBox_Xmin.Text))
                f_start_time = System.Double.Parse(dt.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then
                    f_start_value = System.Double.Parse(dt.Rows(f_start_position - 1).Item(2))
                Else
                    f_start_value = System.Double.Parse(dt.Rows(f_start_position).Item(2))
                End If
            End If

            ' The end is the first row at or below the baseline once more than steady_state
            ' seconds have passed since the start. Rows inside that time are ignored even if they
            ' fall to the baseline. The last row is never checked. With no match, f_end_position
            ' stays at the start while f_end_time holds the elapsed time at the last row
            ' checked.
            f_end_position = f_start_position
            If CheckBox_incremental.Checked = True Then
                steady_state = System.Double.Parse(TextBox_steady_state.Text)
                ' The scan begins at the start row itself. With steady_state at zero or more the
                ' start row cannot match, because its elapsed time is 0.
                For a = f_start_position To (x_max - 1)
                    y1 = System.Double.Parse(dt.Rows(a).Item(2))
                    f_end_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                    If (y1 <= f_start_value And f_end_time > steady_state) Then
                        f_end_position = a
                        f_end_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' Threshold end detection runs after the incremental one and replaces its result when
            ' it matches. The end is the first row past steady_state seconds whose reading is no
            ' more than waiver above the baseline. Example: baseline 2.0, waiver 0.5, steady_state
            ' 1: a reading of 2.4 at 1.5 s matches, but the same reading at 0.8 s does not.
            If CheckBox_waiver.Checked = True Then
                waiver = System.Double.Parse(TextBox_waiver.Text)
                steady_state = System.Double.Parse(TextBox_steady_state.Text)
                For a = f_start_position To (x_max - 1)
                    ' Here readings are measured against the baseline, not against row 0 as in the
                    ' threshold start test.
                    y1 = System.Double.Parse(dt.Rows(a).Item(2)) - f_start_value
                    f_end_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                    If (y1 <= waiver And f_end_time > steady_state) Then
                        f_end_position = a
                        f_end_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If

            ' A non-empty TextBox_Xmax overrides the detected end. The burn time then becomes that
            ' row's time minus f_start_time, and a row before the start is rejected by the check
            ' that follows.
            If (TextBox_Xmax.Text <> "") Then
                f_end_position = Math.Round(System.Double.Parse(TextBox_Xmax.Text))
                f_end_time = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Rejects any window whose end is not after its start, including the no-match case
            ' where f_end_position was left equal to f_start_position. The box offers only OK, so
            ' Exit Sub always follows, which also skips the CHB, CHC and CHT blocks.
            If ((f_start_position = f_end_position) Or (f_start_position >= f_end_position)) Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' The starting value is low enough that the first row replaces it. The peak is
            ' baseline-corrected and its time is relative to the start; because the test is a
            ' strict >, a tie keeps the earliest row.
            fmax_value = -1000000000
            For a = f_start_position To f_end_position
                If (System.Double.Parse(dt.Rows(a).Item(2)) - f_start_value > fmax_value) Then
                    fmax_value = System.Double.Parse(dt.Rows(a).Item(2)) - f_start_value
                    fmax_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                End If
            Next

            ' Sums the baseline-corrected readings of every row from start to end inclusive.
            favg = 0
            For a = f_start_position To f_end_position
                favg += (System.Double.Parse(dt.Rows(a).Item(2)) - f_start_value)
            Next
            favg /= (f_end_position - f_start_position)

            ' Trapezoid integral of the baseline-corrected readings over the window: each pair of
            ' neighbouring rows adds their mean times their time gap. Example: readings 0, 10 and
            ' 20 above baseline at 0.0, 0.1 and 0.2 s give (0+10)/2*0.1 + (10+20)/2*0.1 = 0.5 +
            ' 1.5 = 2.0, shown as Ito in N·s.
            ito = 0
            For a = f_start_position To (f_end_position - 1)
                ito += ((((System.Double.Parse(dt.Rows(a).Item(2))) - f_start_value + (System.Double.Parse(dt.Rows(a + 1).Item(2))) - f_start_value) / 2) * (System.Double.Parse(dt.Rows(a + 1).Item(1)) - System.Double.Parse(dt.Rows(a).Item(1))))
            Next

            ' A non-empty TextBox_Mgr is used as Mgr directly. CDbl follows the current culture
            ' and throws on text it cannot convert.
            If (TextBox_Mgr.Text <> "") Then
                mgr = CDbl(TextBox_Mgr.Text)
            Else
                ' Otherwise Mgr comes from the drop in the same column, between the row before the
                ' start and a row after the end.
                If (f_start_position >= 1) Then
                    mgr_start = System.Double.Parse(dt.Rows(f_start_position - 1).Item(2))
                Else
                    mgr_start = System.Double.Parse(dt.Rows(f_start_position).Item(2))
                End If

                ' Each test overwrites mgr_end, so the furthest of the offsets 0, 1, 2, 3, 4, 5
                ' and 10 that still lies inside the table wins. Example: with 100 rows (last index
                ' 99) and end 92, offsets up to 5 fit but 10 does not, so row 97 is used; with end
                ' 80, row 90 is used.
                If ((f_end_position + 0) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 0).Item(2))
                End If
                If ((f_end_position + 1) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 1).Item(2))
                End If
                If ((f_end_position + 2) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 2).Item(2))
                End If
                If ((f_end_position + 3) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 3).Item(2))
                End If
                If ((f_end_position + 4) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 4).Item(2))
                End If
                If ((f_end_position + 5) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 5).Item(2))
                End If
                If ((f_end_position + 10) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 10).Item(2))
                End If
                ' The drop is divided by a fixed constant, so a reading that rises rather than
                ' drops gives a negative Mgr.
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If

            ' When Mgr comes from the branch above, this constant and the one in the Mgr formula
            ' nearly cancel, so Isp is close to Ito divided by the raw drop: Ito 10 with a drop of
            ' 0.5 gives about 20. A Mgr of zero yields a non-finite Double, not an exception.
            isp = (ito) / (mgr * 0.00980665002864)

            ' Each class spans twice the impulse of the one before, with the upper bound
            ' inclusive: above 1.25 up to 2.5 N·s is A, above 2.5 up to 5 is B. An impulse of zero
            ' or less, or above 40960, matches no range, and motor_class and motor_level then stay
            ' empty. The unrounded ito is tested here, because rounding happens
            ' later and only for display.
            motor_class = ""
            motor_level = ""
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

            ' HideLabels is called before the result labels are refilled and made visible below.
            Call HideLabels()

            ' Writes the window back into the text boxes. The later CHB, CHC and CHT blocks in
            ' this call, and later calls, read these boxes as overrides.
            TextBox_Xmin.Text = System.Convert.ToString(f_start_position)
            TextBox_Xmax.Text = System.Convert.ToString(f_end_position)

            ' Rounding happens only after classification and the Mgr and Isp arithmetic, and only
            ' for display; Mgr is rounded to a whole number. The rounded peak does feed the
            ' default Y maximum below.
            fmax_value = System.Math.Round(fmax_value, 2)
            fmax_time = System.Math.Round(fmax_time, 2)
            favg = System.Math.Round(favg, 2)
            tburn = System.Math.Round(f_end_time, 2)
            isp = System.Math.Round(isp, 2)
            ito = System.Math.Round(ito, 2)
            mgr = System.Math.Round(mgr, 0)

            ' Double.ToString follows the current culture, so the decimal separator in these
            ' labels depends on system settings.
            Label_R1.Text = "Fmax=" + (fmax_value).ToString + " N"
            Label_R5.Text = "Tfmax=" + (fmax_time).ToString + " sec"
            Label_R9.Text = "Favg=" + (favg).ToString + " N"

            Label_R2.Text = "Tburn=" + (tburn).ToString + " sec"
            Label_R6.Text = "Isp=" + (isp).ToString + " sec"
            Label_R10.Text = "Ito=" + (ito).ToString + " N·s"

            Label_R3.Text = "Mgr=" + (mgr).ToString + " gr"
            Label_R7.Text = "CLASS " + motor_class
            Label_R11.Text = motor_level

            Label_R1.Visible = True
            Label_R5.Visible = True
            Label_R9.Visible = True

            Label_R2.Visible = True
            Label_R6.Visible = True
            Label_R10.Visible = True

            Label_R3.Visible = True
            Label_R7.Visible = True
            Label_R11.Visible = True

            ' A typed Ymin or Ymax wins. Otherwise the range runs from 0 to the rounded peak plus
            ' 1, plus 5 %. Example: Fmax 20 gives 21 * 1.05 = 22.05.
            If TextBox_Ymin.Text <> "" Then
                CH2_y_min_abs = CDbl(TextBox_Ymin.Text)
            Else
                CH2_y_min_abs = 0
            End If
            If TextBox_Ymax.Text <> "" Then
                CH2_y_max_abs = CDbl(TextBox_Ymax.Text)
            Else
                CH2_y_max_abs = fmax_value + 1
                CH2_y_max_abs = CH2_y_max_abs + CH2_y_max_abs * 0.05
            End If
            ' The swap keeps Minimum below Maximum when typed limits are reversed or when the peak
            ' is low enough to push the default maximum under 0. For instance, Fmax -5 gives a
            ' default maximum of -4.2, which is swapped with the minimum of 0.
            If CH2_y_min_abs > CH2_y_max_abs Then
                temp = CH2_y_max_abs
                CH2_y_max_abs = CH2_y_min_abs
                CH2_y_min_abs = temp
            End If

            Chart1.Series("THRUST").Points.Clear() 'Begin with a blank chart
            Chart1.ChartAreas("CHA").AxisY.Minimum = System.Math.Round(CH2_y_min_abs, 2)
            Chart1.ChartAreas("CHA").AxisY.Maximum = System.Math.Round(CH2_y_max_abs, 2)
            ' Five Y intervals span the range, so 0 to 22.05 gives a step of 4.41.
            Chart1.ChartAreas("CHA").AxisY.Interval = System.Math.Round(((CH2_y_max_abs - CH2_y_min_abs) / 5), 3)
            Chart1.ChartAreas("CHA").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHA").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHA").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHA").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHA").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHA").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHA").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHA").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            ' Lets the user place an X cursor and drag a selection in this area.
            Chart1.ChartAreas("CHA").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHA").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHA").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHA").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHA").Visible = True

            ' Draws up to 15 points before the start so the rise is shown in context. i counts
            ' down so the points are added in time order, and slots before row 0 get synthetic
            ' points at y = 0.
            For i = 15 To 1 Step -1
                If (f_start_position - i) >= 0 Then
                    x = System.Double.Parse(dt.Rows(f_start_position - i).Item(1)) - f_start_time
                    ' Points before the start are baseline-corrected in the same way as the
                    ' window.
                    y = System.Double.Parse(dt.Rows(f_start_position - i).Item(2)) - f_start_value
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("THRUST").Points.AddXY(x, y)
                    Chart1.Series("THRUST").ToolTip = "#VALX : #VALY"
                Else
                    ' Synthetic X spacing uses the gap between the start row and the next row.
                    ' Example: start at row 2 with a gap of 0.01 s: i = 15 down to 3 give x =
                    ' -0.15 to -0.03 at y = 0, then i = 2 and 1 plot rows 0 and 1 at their real
                    ' relative times.
                    x = -i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("THRUST").Points.AddXY(x, y)
                    Chart1.Series("THRUST").ToolTip = "#VALX : #VALY"
                End If
            Next


            ' START_CHA gets two points at the start, one at the Y minimum and one at the Y
            ' maximum, drawing a vertical marker. The x here is always 0, since it is the start
            ' row's own time minus f_start_time.
            x = System.Double.Parse(dt.Rows(f_start_position).Item(1)) - f_start_time
            y = CH2_y_min_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("START_CHA").Points.AddXY(x, y)
            x = System.Double.Parse(dt.Rows(f_start_position).Item(1)) - f_start_time
            y = CH2_y_max_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("START_CHA").Points.AddXY(x, y)

            ' The window itself, with both ends included, baseline-corrected and rounded to three
            ' decimals. ToolTip is reassigned for every point but holds one template for the whole
            ' series.
            For a = f_start_position To f_end_position 'Add the range of visible points
                x = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                y = System.Double.Parse(dt.Rows(a).Item(2)) - f_start_value
                x = System.Math.Round(x, 3)
                y = System.Math.Round(y, 3)
                Chart1.Series("THRUST").Points.AddXY(x, y)
                Chart1.Series("THRUST").ToolTip = "#VALX : #VALY"
            Next

            ' END_CHA is the matching vertical marker at the end row's time relative to the start.
            x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            y = CH2_y_min_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("END_CHA").Points.AddXY(x, y)
            x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            y = CH2_y_max_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("END_CHA").Points.AddXY(x, y)

            ' Up to 15 points after the end. Past the last row they become synthetic points at y =
            ' 0, spaced by the start-row gap. Example: last index 99 and end 95: i = 1 to 4 plot
            ' rows 96 to 99, and i = 5 to 15 sit at the end time plus i gaps.
            For i = 1 To 15
                If (f_end_position + i) <= (dt.Rows.Count - 1) Then
                    x = System.Double.Parse(dt.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_end_position + i).Item(2)) - f_start_value
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("THRUST").Points.AddXY(x, y)
                    Chart1.Series("THRUST").ToolTip = "#VALX : #VALY"
                Else
                    x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time + i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("THRUST").Points.AddXY(x, y)
                    Chart1.Series("THRUST").ToolTip = "#VALX : #VALY"
                End If
            Next

            ' The CHA block also draws column 4 as PRESSURE in area CHC over the same window, with
            ' no baseline subtracted. If CHC is checked as well, its block clears and redraws this
            ' series later in the same call.
            Chart1.Series("PRESSURE").Points.Clear() 'Begin with a blank chart
            Chart1.ChartAreas("CHC").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHC").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHC").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHC").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHC").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHC").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHC").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHC").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHC").Visible = True

            For i = 15 To 1 Step -1
                If (f_start_position - i) >= 0 Then
                    x = System.Double.Parse(dt.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_start_position - i).Item(4))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("PRESSURE").Points.AddXY(x, y)
                    Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
                Else
                    x = -i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    ' When no earlier row exists, padding repeats the start row's own reading
                    ' instead of 0, so the line runs flat into the window.
                    y = System.Double.Parse(dt.Rows(f_start_position - 0).Item(4))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("PRESSURE").Points.AddXY(x, y)
                    Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
                End If
            Next

            For a = f_start_position To f_end_position 'Add the range of visible points
                x = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                y = System.Double.Parse(dt.Rows(a).Item(4))
                x = System.Math.Round(x, 3)
                y = System.Math.Round(y, 3)
                Chart1.Series("PRESSURE").Points.AddXY(x, y)
                Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
            Next
            For i = 1 To 15
                If (f_end_position + i) <= (dt.Rows.Count - 1) Then
                    x = System.Double.Parse(dt.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_end_position + i).Item(4))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("PRESSURE").Points.AddXY(x, y)
                    Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
                Else
                    x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time + i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    ' Past the end of the table, padding repeats the end row's reading.
                    y = System.Double.Parse(dt.Rows(f_end_position + 0).Item(4))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("PRESSURE").Points.AddXY(x, y)
                    Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
                End If
            Next

            ' dft_data receives the raw column-2 readings of the window, without baseline
            ' correction.
            array_counter = f_end_position - f_start_position
            ' ReDim takes an upper bound, so start 10 and end 20 give indices 0 to 10: eleven
            ' slots, one per row, with b finishing at 11.
            ReDim dft_data(array_counter)
            b = 0
            For a = f_start_position To f_end_position
                dft_data(b) = System.Double.Parse(dt.Rows(a).Item(2))
                b += 1
            Next

            ' This line is reached only when the whole CHA block has run, so an enabled button
            ' means dft_data holds this call's window.
            Button_DFT.Enabled = True

        End If

        '-----------------------------CHB
        If CheckBox_CHB.Checked = True Then

            ' CHB repeats the CHA analysis on column 3, with its own axis fields and a series
            ' named CHB, but it does not draw PRESSURE or fill dft_data. It writes the same f_*
            ' fields, labels and text boxes, so when both channels are checked, CHB's results are
            ' the ones left showing.
            Chart1.Series("START_CHB").Points.Clear() 'Begin with a blank chart
            Chart1.Series("END_CHB").Points.Clear()

            x_min = 1 '1 instead of 0 is used to overcome AVR problem when transfering the time to PC
            x_max = dt.Rows.Count - 1

            ' Same rising-run start test as CHA, applied to column 3.
            If CheckBox_incremental.Checked = True Then
                '2 increments
                If (TextBox_increments.Text = 2) Then
                    For a = (x_min - 1) To (x_max - 2)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        If (y1 < y2) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '3 increments
                If (TextBox_increments.Text = 3) Then
                    For a = (x_min - 1) To (x_max - 3)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        y3 = dt.Rows(a + 2).Item(3)
                        If (y1 < y2 And y2 < y3) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '4 increments
                If (TextBox_increments.Text = 4) Then
                    For a = (x_min - 1) To (x_max - 4)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        y3 = dt.Rows(a + 2).Item(3)
                        y4 = dt.Rows(a + 3).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '5 increments
                If (TextBox_increments.Text = 5) Then
                    For a = (x_min - 1) To (x_max - 5)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        y3 = dt.Rows(a + 2).Item(3)
                        y4 = dt.Rows(a + 3).Item(3)
                        y5 = dt.Rows(a + 4).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '6 increments
                If (TextBox_increments.Text = 6) Then
                    For a = (x_min - 1) To (x_max - 6)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        y3 = dt.Rows(a + 2).Item(3)
                        y4 = dt.Rows(a + 3).Item(3)
                        y5 = dt.Rows(a + 4).Item(3)
                        y6 = dt.Rows(a + 5).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '7 increments
                If (TextBox_increments.Text = 7) Then
                    For a = (x_min - 1) To (x_max - 7)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        y3 = dt.Rows(a + 2).Item(3)
                        y4 = dt.Rows(a + 3).Item(3)
                        y5 = dt.Rows(a + 4).Item(3)
                        y6 = dt.Rows(a + 5).Item(3)
                        y7 = dt.Rows(a + 6).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '8 increments
                If (TextBox_increments.Text = 8) Then
                    For a = (x_min - 1) To (x_max - 8)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        y3 = dt.Rows(a + 2).Item(3)
                        y4 = dt.Rows(a + 3).Item(3)
                        y5 = dt.Rows(a + 4).Item(3)
                        y6 = dt.Rows(a + 5).Item(3)
                        y7 = dt.Rows(a + 6).Item(3)
                        y8 = dt.Rows(a + 7).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '9 increments
                If (TextBox_increments.Text = 9) Then
                    For a = (x_min - 1) To (x_max - 9)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        y3 = dt.Rows(a + 2).Item(3)
                        y4 = dt.Rows(a + 3).Item(3)
                        y5 = dt.Rows(a + 4).Item(3)
                        y6 = dt.Rows(a + 5).Item(3)
                        y7 = dt.Rows(a + 6).Item(3)
                        y8 = dt.Rows(a + 7).Item(3)
                        y9 = dt.Rows(a + 8).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If

                '10 increments
                If (TextBox_increments.Text = 10) Then
                    For a = (x_min - 1) To (x_max - 10)
                        y1 = dt.Rows(a + 0).Item(3)
                        y2 = dt.Rows(a + 1).Item(3)
                        y3 = dt.Rows(a + 2).Item(3)
                        y4 = dt.Rows(a + 3).Item(3)
                        y5 = dt.Rows(a + 4).Item(3)
                        y6 = dt.Rows(a + 5).Item(3)
                        y7 = dt.Rows(a + 6).Item(3)
                        y8 = dt.Rows(a + 7).Item(3)
                        y9 = dt.Rows(a + 8).Item(3)
                        y10 = dt.Rows(a + 9).Item(3)
                        If (y1 < y2 And y2 < y3 And y3 < y4 And y4 < y5 And y5 < y6 And y6 < y7 And y7 < y8 And y8 < y9 And y9 < y10) Then
                            f_start_position = a
                            f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                            If (f_start_position >= 1) Then
                                f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                            Else
                                f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                            End If
                            Exit For
                        End If
                    Next
                End If
            End If

            ' Threshold start test, compared against row 0 of column 3 and replacing the
            ' incremental result when it matches.
            If CheckBox_waiver.Checked = True Then
                waiver = System.Double.Parse(TextBox_waiver.Text)
                For a = (x_min - 1) To x_max
                    y1 = dt.Rows(a + 0).Item(3)
                    If (y1 - dt.Rows(0).Item(3) >= waiver) Then
                        f_start_position = a
                        f_start_time = System.Double.Parse(dt.Rows(a).Item(1))
                        If (f_start_position >= 1) Then
                            f_start_value = System.Double.Parse(dt.Rows(a - 1).Item(3))
                        Else
                            f_start_value = System.Double.Parse(dt.Rows(a).Item(3))
                        End If
                        Exit For
                    End If
                Next
            End If

            ' When CHA ran earlier in this call, it has just written its start and end into
            ' TextBox_Xmin and TextBox_Xmax. These overrides therefore apply here too, so with
            ' both channels checked CHB uses CHA's window instead of its own detection.
            If (TextBox_Xmin.Text <> "") Then
                f_start_position = Math.Round(System.Double.Parse(TextBox_Xmin.Text))
                f_start_time = System.Double.Parse(dt.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then
                    f_start_value = System.Double.Parse(dt.Rows(f_start_position - 1).Item(3))
                Else
                    f_start_value = System.Double.Parse(dt.Rows(f_start_position).Item(3))
                End If
            End If

            ' As in CHA, the start is the fallback end, so when no row matches, the check below
            ' rejects the window.
            f_end_position = f_start_position
            If CheckBox_incremental.Checked = True Then
                steady_state = System.Double.Parse(TextBox_steady_state.Text)
                For a = f_start_position To (x_max - 1)
                    y1 = System.Double.Parse(dt.Rows(a).Item(3))
                    f_end_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                    If (y1 <= f_start_value And f_end_time > steady_state) Then
                        f_end_position = a
                        f_end_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If
            ' Threshold end test on column 3, run after the incremental one so it replaces that
            ' result when it matches.
            If CheckBox_waiver.Checked = True Then
                waiver = System.Double.Parse(TextBox_waiver.Text)
                steady_state = System.Double.Parse(TextBox_steady_state.Text)
                For a = f_start_position To (x_max - 1)
                    y1 = System.Double.Parse(dt.Rows(a).Item(3)) - f_start_value
                    f_end_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                    If (y1 <= waiver And f_end_time > steady_state) Then
                        f_end_position = a
                        f_end_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                        Exit For
                    End If
                Next
            End If


            ' A typed end row overrides detection, and the burn time becomes its time relative to
            ' the start.
            If (TextBox_Xmax.Text <> "") Then
                f_end_position = Math.Round(System.Double.Parse(TextBox_Xmax.Text))
                f_end_time = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Same rejection as CHA; exiting here also skips the CHC and CHT blocks.
            If ((f_start_position = f_end_position) Or (f_start_position >= f_end_position)) Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' Peak of the baseline-corrected column-3 readings; the strict > keeps the earliest of
            ' equal peaks.
            fmax_value = -1000000000
            For a = f_start_position To f_end_position
                If (System.Double.Parse(dt.Rows(a).Item(3)) - f_start_value > fmax_value) Then
                    fmax_value = System.Double.Parse(dt.Rows(a).Item(3)) - f_start_value
                    fmax_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                End If
            Next

            favg = 0
            For a = f_start_position To f_end_position
                favg += (System.Double.Parse(dt.Rows(a).Item(3)) - f_start_value)
            Next
            favg /= (f_end_position - f_start_position)

            ' Trapezoid integral as in CHA, applied to column 3.
            ito = 0
            For a = f_start_position To (f_end_position - 1)
                ito += ((((System.Double.Parse(dt.Rows(a).Item(3))) - f_start_value + (System.Double.Parse(dt.Rows(a + 1).Item(3))) - f_start_value) / 2) * (System.Double.Parse(dt.Rows(a + 1).Item(1)) - System.Double.Parse(dt.Rows(a).Item(1))))
            Next

            ' Mgr again comes from the text box, or from the drop in column 3 itself using the
            ' same furthest-offset rule for the end row.
            If (TextBox_Mgr.Text <> "") Then
                mgr = CDbl(TextBox_Mgr.Text)
            Else
                If (f_start_position >= 1) Then
                    mgr_start = System.Double.Parse(dt.Rows(f_start_position - 1).Item(3))
                Else
                    mgr_start = System.Double.Parse(dt.Rows(f_start_position).Item(3))
                End If

                If ((f_end_position + 0) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 0).Item(3))
                End If
                If ((f_end_position + 1) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 1).Item(3))
                End If
                If ((f_end_position + 2) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 2).Item(3))
                End If
                If ((f_end_position + 3) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 3).Item(3))
                End If
                If ((f_end_position + 4) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 4).Item(3))
                End If
                If ((f_end_position + 5) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 5).Item(3))
                End If
                If ((f_end_position + 10) <= (dt.Rows.Count - 1)) Then
                    mgr_end = System.Double.Parse(dt.Rows(f_end_position + 10).Item(3))
                End If
                mgr = (mgr_start - mgr_end) / 0.00980665
            End If

            ' Isp uses the same formula as CHA, so with a computed Mgr it is close to Ito over the
            ' raw column-3 drop.
            isp = (ito) / (mgr * 0.00980665002864)

            ' The same class bands as CHA, tested against the unrounded column-3 Ito.
            motor_class = ""
            motor_level = ""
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

            ' HideLabels runs before the same nine result labels are refilled and shown.
            Call HideLabels()

            ' Overwrites the text boxes with CHB's window, which the CHC and CHT blocks then read.
            TextBox_Xmin.Text = System.Convert.ToString(f_start_position)
            TextBox_Xmax.Text = System.Convert.ToString(f_end_position)

            fmax_value = System.Math.Round(fmax_value, 2)
            fmax_time = System.Math.Round(fmax_time, 2)
            favg = System.Math.Round(favg, 2)
            tburn = System.Math.Round(f_end_time, 2)
            isp = System.Math.Round(isp, 2)
            ito = System.Math.Round(ito, 2)
            mgr = System.Math.Round(mgr, 0)

            Label_R1.Text = "Fmax=" + (fmax_value).ToString + " N"
            Label_R5.Text = "Tfmax=" + (fmax_time).ToString + " sec"
            Label_R9.Text = "Favg=" + (favg).ToString + " N"

            Label_R2.Text = "Tburn=" + (tburn).ToString + " sec"
            Label_R6.Text = "Isp=" + (isp).ToString + " sec"
            Label_R10.Text = "Ito=" + (ito).ToString + " N·s"

            Label_R3.Text = "Mgr=" + (mgr).ToString + " gr"
            Label_R7.Text = "CLASS " + motor_class
            Label_R11.Text = motor_level

            Label_R1.Visible = True
            Label_R5.Visible = True
            Label_R9.Visible = True

            Label_R2.Visible = True
            Label_R6.Visible = True
            Label_R10.Visible = True

            Label_R3.Visible = True
            Label_R7.Visible = True
            Label_R11.Visible = True

            ' Y limits for area CHB default, as in CHA, to 0 and to (rounded peak + 1) * 1.05, and
            ' are swapped below if reversed.
            If TextBox_Ymin.Text <> "" Then
                CH3_y_min_abs = CDbl(TextBox_Ymin.Text)
            Else
                CH3_y_min_abs = 0
            End If

            If TextBox_Ymax.Text <> "" Then
                CH3_y_max_abs = CDbl(TextBox_Ymax.Text)
            Else
                CH3_y_max_abs = fmax_value + 1
                CH3_y_max_abs = CH3_y_max_abs + CH3_y_max_abs * 0.05
            End If

            If CH3_y_min_abs > CH3_y_max_abs Then
                temp = CH3_y_max_abs
                CH3_y_max_abs = CH3_y_min_abs
                CH3_y_min_abs = temp
            End If

            ' Series CHB is refilled in order: 15 lead-in points, the START_CHB marker, the
            ' window, the END_CHB marker, then 15 trailing points. All are baseline-corrected,
            ' with y = 0 as padding beyond the table.
            Chart1.Series("CHB").Points.Clear() 'Begin with a blank chart
            Chart1.ChartAreas("CHB").AxisY.Minimum = System.Math.Round(CH3_y_min_abs, 2)
            Chart1.ChartAreas("CHB").AxisY.Maximum = System.Math.Round(CH3_y_max_abs, 2)
            Chart1.ChartAreas("CHB").AxisY.Interval = System.Math.Round(((CH3_y_max_abs - CH3_y_min_abs) / 5), 3)
            Chart1.ChartAreas("CHB").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHB").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHB").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHB").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHB").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHB").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHB").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHB").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHB").Visible = True

            For i = 15 To 1 Step -1
                If (f_start_position - i) >= 0 Then
                    x = System.Double.Parse(dt.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_start_position - i).Item(3)) - f_start_value
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("CHB").Points.AddXY(x, y)
                    Chart1.Series("CHB").ToolTip = "#VALX : #VALY"
                Else
                    x = -i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("CHB").Points.AddXY(x, y)
                    Chart1.Series("CHB").ToolTip = "#VALX : #VALY"
                End If
            Next

            x = System.Double.Parse(dt.Rows(f_start_position).Item(1)) - f_start_time
            y = CH3_y_min_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("START_CHB").Points.AddXY(x, y)
            x = System.Double.Parse(dt.Rows(f_start_position).Item(1)) - f_start_time
            y = CH3_y_max_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("START_CHB").Points.AddXY(x, y)

            For a = f_start_position To f_end_position 'Add the range of visible points
                x = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                y = System.Double.Parse(dt.Rows(a).Item(3)) - f_start_value
                x = System.Math.Round(x, 3)
                y = System.Math.Round(y, 3)
                Chart1.Series("CHB").Points.AddXY(x, y)
                Chart1.Series("CHB").ToolTip = "#VALX : #VALY"
            Next

            x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            y = CH3_y_min_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("END_CHB").Points.AddXY(x, y)
            x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            y = CH3_y_max_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("END_CHB").Points.AddXY(x, y)

            For i = 1 To 15
                If (f_end_position + i) <= (dt.Rows.Count - 1) Then
                    x = System.Double.Parse(dt.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_end_position + i).Item(3)) - f_start_value
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("CHB").Points.AddXY(x, y)
                    Chart1.Series("CHB").ToolTip = "#VALX : #VALY"
                Else
                    x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time + i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    y = 0
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("CHB").Points.AddXY(x, y)
                    Chart1.Series("CHB").ToolTip = "#VALX : #VALY"
                End If
            Next
        End If

        '-----------------------------CHC 
        If CheckBox_CHC.Checked = True Then

            ' CHC has no detection of its own. Its window comes from TextBox_Xmin and
            ' TextBox_Xmax, which an earlier block in this call may just have filled, or else from
            ' the f_start_position and f_end_position left by earlier blocks or calls. Column-4
            ' readings are used raw.
            Chart1.Series("START_CHC").Points.Clear() 'Begin with a blank chart
            Chart1.Series("END_CHC").Points.Clear()

            x_min = 1 '1 instead of 0 is used to overcome AVR problem when transfering the time to PC
            x_max = dt.Rows.Count - 1

            ' A typed start overrides the kept position, with the same rounding and range rules as
            ' in CHA.
            If (TextBox_Xmin.Text <> "") Then
                f_start_position = Math.Round(System.Double.Parse(TextBox_Xmin.Text))
                f_start_time = System.Double.Parse(dt.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then
                    f_start_value = System.Double.Parse(dt.Rows(f_start_position - 1).Item(4))
                Else
                    f_start_value = System.Double.Parse(dt.Rows(f_start_position).Item(4))
                End If
            End If

            ' The end time is taken relative to f_start_time, which keeps its earlier value when
            ' TextBox_Xmin is empty.
            If (TextBox_Xmax.Text <> "") Then
                f_end_position = Math.Round(System.Double.Parse(TextBox_Xmax.Text))
                f_end_time = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Same rejection rule; a window whose kept positions are equal also ends here.
            If ((f_start_position = f_end_position) Or (f_start_position >= f_end_position)) Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' Peak of the raw column-4 readings, with its time relative to the start; ties keep
            ' the earliest row.
            fmax_value = -1000000000
            For a = f_start_position To f_end_position
                If (System.Double.Parse(dt.Rows(a).Item(4)) > fmax_value) Then
                    fmax_value = System.Double.Parse(dt.Rows(a).Item(4))
                    fmax_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                End If
            Next

            favg = 0
            For a = f_start_position To f_end_position
                favg += (System.Double.Parse(dt.Rows(a).Item(4)))
            Next
            ' Raw readings: the divisor is the number of rows summed.
            favg /= (f_end_position - f_start_position + 1)

            ' HideLabels runs before only three result labels are refilled and shown.
            Call HideLabels()

            fmax_value = System.Math.Round(fmax_value, 2)
            fmax_time = System.Math.Round(fmax_time, 2)
            favg = System.Math.Round(favg, 2)

            ' These labels carry no unit; Ito, Isp, Mgr and the class are not set by this block.
            Label_R1.Text = "CHCmax=" + (fmax_value).ToString
            Label_R5.Text = "TCHCmax=" + (fmax_time).ToString + " sec"
            Label_R9.Text = "CHCavg=" + (favg).ToString

            Label_R1.Visible = True
            Label_R5.Visible = True
            Label_R9.Visible = True

            ' Unlike CHA and CHB there is no 0 default here. With an empty Ymin box, CH4_y_min_abs
            ' keeps its previous value, which still feeds the swap and the START and END markers.
            If TextBox_Ymin.Text <> "" Then
                CH4_y_min_abs = CDbl(TextBox_Ymin.Text)
            End If
            If TextBox_Ymax.Text <> "" Then
                CH4_y_max_abs = CDbl(TextBox_Ymax.Text)
            Else
                ' Default maximum example: a peak of 100 gives (100 + 1) * 1.05 = 106.05.
                CH4_y_max_abs = fmax_value + 1
                CH4_y_max_abs = CH4_y_max_abs + CH4_y_max_abs * 0.05
            End If

            If CH4_y_min_abs > CH4_y_max_abs Then
                temp = CH4_y_max_abs
                CH4_y_max_abs = CH4_y_min_abs
                CH4_y_min_abs = temp
            End If

            ' Only the Y maximum of area CHC is assigned here; its minimum and interval stay as
            ' the chart already has them.
            Chart1.Series("PRESSURE").Points.Clear() 'Begin with a blank chart
            Chart1.ChartAreas("CHC").AxisY.Maximum = System.Math.Round(CH4_y_max_abs, 2)
            Chart1.ChartAreas("CHC").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHC").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHC").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHC").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHC").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHC").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHC").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHC").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHC").Visible = True

            ' Lead-in padding repeats the start row's reading rather than 0, so the line stays
            ' level before the table begins.
            For i = 15 To 1 Step -1
                If (f_start_position - i) >= 0 Then
                    x = System.Double.Parse(dt.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_start_position - i).Item(4))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("PRESSURE").Points.AddXY(x, y)
                    Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
                Else
                    x = -i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    y = System.Double.Parse(dt.Rows(f_start_position - 0).Item(4))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("PRESSURE").Points.AddXY(x, y)
                    Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
                End If
            Next

            ' START_CHC and END_CHC are vertical markers from CH4_y_min_abs to CH4_y_max_abs at
            ' the start and end times.
            x = System.Double.Parse(dt.Rows(f_start_position).Item(1)) - f_start_time
            y = CH4_y_min_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("START_CHC").Points.AddXY(x, y)
            x = System.Double.Parse(dt.Rows(f_start_position).Item(1)) - f_start_time
            y = CH4_y_max_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("START_CHC").Points.AddXY(x, y)

            ' The window rows, plotted raw at their times relative to the start.
            For a = f_start_position To f_end_position 'Add the range of visible points
                x = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                y = System.Double.Parse(dt.Rows(a).Item(4))
                x = System.Math.Round(x, 3)
                y = System.Math.Round(y, 3)
                Chart1.Series("PRESSURE").Points.AddXY(x, y)
                Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
            Next

            x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            y = CH4_y_min_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("END_CHC").Points.AddXY(x, y)
            x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            y = CH4_y_max_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("END_CHC").Points.AddXY(x, y)

            ' Trailing padding repeats the end row's reading once the table runs out, spaced by
            ' the start-row gap.
            For i = 1 To 15
                If (f_end_position + i) <= (dt.Rows.Count - 1) Then
                    x = System.Double.Parse(dt.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_end_position + i).Item(4))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("PRESSURE").Points.AddXY(x, y)
                    Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
                Else
                    x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time + i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    y = System.Double.Parse(dt.Rows(f_end_position + 0).Item(4))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("PRESSURE").Points.AddXY(x, y)
                    Chart1.Series("PRESSURE").ToolTip = "#VALX : #VALY"
                End If
            Next
        End If

        '-----------------------------CHT 
        If CheckBox_CHT.Checked = True Then

            ' CHT mirrors CHC on column 5 and reports the peak, its time and the mean, labelled
            ' with C. Its window is again taken from the text boxes or from the kept positions.
            Chart1.Series("START_CHT").Points.Clear() 'Begin with a blank chart
            Chart1.Series("END_CHT").Points.Clear()

            x_min = 1 '1 instead of 0 is used to overcome AVR problem when transfering the time to PC
            x_max = dt.Rows.Count - 1

            ' A typed start overrides the kept position; its baseline comes from column 5.
            If (TextBox_Xmin.Text <> "") Then
                f_start_position = Math.Round(System.Double.Parse(TextBox_Xmin.Text))
                f_start_time = System.Double.Parse(dt.Rows(f_start_position).Item(1))
                If (f_start_position >= 1) Then
                    f_start_value = System.Double.Parse(dt.Rows(f_start_position - 1).Item(5))
                Else
                    f_start_value = System.Double.Parse(dt.Rows(f_start_position).Item(5))
                End If
            End If

            ' A typed end overrides the kept position, with its time relative to f_start_time.
            If (TextBox_Xmax.Text <> "") Then
                f_end_position = Math.Round(System.Double.Parse(TextBox_Xmax.Text))
                f_end_time = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            End If

            ' Same rejection rule as the other blocks; this is the last block, so exiting skips
            ' only the plotting below.
            If ((f_start_position = f_end_position) Or (f_start_position >= f_end_position)) Then
                If MsgBox("UNABLE TO DETECT START AND/OR END POSITION", MsgBoxStyle.Exclamation, "ERROR") = MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If

            ' Peak of the raw column-5 readings, with its time relative to the start.
            fmax_value = -1000000000
            For a = f_start_position To f_end_position
                If (System.Double.Parse(dt.Rows(a).Item(5)) > fmax_value) Then
                    fmax_value = System.Double.Parse(dt.Rows(a).Item(5))
                    fmax_time = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                End If
            Next

            ' Sums every raw column-5 reading in the window, both ends included.
            favg = 0
            For a = f_start_position To f_end_position
                favg += (System.Double.Parse(dt.Rows(a).Item(5)))
            Next
            ' Same row-count divisor as CHC.
            favg /= (f_end_position - f_start_position + 1)

            ' HideLabels runs before the three temperature labels are refilled and shown.
            Call HideLabels()

            fmax_value = System.Math.Round(fmax_value, 2)
            fmax_time = System.Math.Round(fmax_time, 2)
            favg = System.Math.Round(favg, 2)

            Label_R1.Text = "Tmax=" + (fmax_value).ToString + " C"
            Label_R5.Text = "TTmax=" + (fmax_time).ToString + " sec"
            Label_R9.Text = "Tavg=" + (favg).ToString + " C"

            Label_R1.Visible = True
            Label_R5.Visible = True
            Label_R9.Visible = True

            ' As with CHC, an empty Ymin box leaves CH5_y_min_abs at its previous value.
            If TextBox_Ymin.Text <> "" Then
                CH5_y_min_abs = CDbl(TextBox_Ymin.Text)
            End If
            If TextBox_Ymax.Text <> "" Then
                CH5_y_max_abs = CDbl(TextBox_Ymax.Text)
            Else
                ' The default maximum is again the rounded peak plus 1, plus 5 %.
                CH5_y_max_abs = fmax_value + 1
                CH5_y_max_abs = CH5_y_max_abs + CH5_y_max_abs * 0.05
            End If

            If CH5_y_min_abs > CH5_y_max_abs Then
                temp = CH5_y_max_abs
                CH5_y_max_abs = CH5_y_min_abs
                CH5_y_min_abs = temp
            End If

            ' Only the Y maximum of area CHT is assigned here; its other Y settings stay as they
            ' were.
            Chart1.Series("CHT").Points.Clear() 'Begin with a blank chart
            Chart1.ChartAreas("CHT").AxisY.Maximum = System.Math.Round(CH5_y_max_abs, 2)
            Chart1.ChartAreas("CHT").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHT").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHT").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHT").AxisX.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHT").AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
            Chart1.ChartAreas("CHT").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHT").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHT").AxisY.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHT").AxisX.ScrollBar.ButtonStyle = ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHT").Visible = True

            ' Where no earlier rows exist, padding repeats the start row's column-5 reading.
            For i = 15 To 1 Step -1
                If (f_start_position - i) >= 0 Then
                    x = System.Double.Parse(dt.Rows(f_start_position - i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_start_position - i).Item(5))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("CHT").Points.AddXY(x, y)
                    Chart1.Series("CHT").ToolTip = "#VALX : #VALY"
                Else
                    x = -i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    y = System.Double.Parse(dt.Rows(f_start_position - 0).Item(5))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("CHT").Points.AddXY(x, y)
                    Chart1.Series("CHT").ToolTip = "#VALX : #VALY"
                End If
            Next

            ' START_CHT and END_CHT draw vertical markers from CH5_y_min_abs to CH5_y_max_abs at
            ' the start and end times.
            x = System.Double.Parse(dt.Rows(f_start_position).Item(1)) - f_start_time
            y = CH5_y_min_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("START_CHT").Points.AddXY(x, y)

            x = System.Double.Parse(dt.Rows(f_start_position).Item(1)) - f_start_time
            y = CH5_y_max_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("START_CHT").Points.AddXY(x, y)

            ' The window rows, plotted raw at their times relative to the start.
            For a = f_start_position To f_end_position 'Add the range of visible points
                x = System.Double.Parse(dt.Rows(a).Item(1)) - f_start_time
                y = System.Double.Parse(dt.Rows(a).Item(5))
                x = System.Math.Round(x, 3)
                y = System.Math.Round(y, 3)
                Chart1.Series("CHT").Points.AddXY(x, y)
                Chart1.Series("CHT").ToolTip = "#VALX : #VALY"
            Next

            x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            y = CH5_y_min_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("END_CHT").Points.AddXY(x, y)

            x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time
            y = CH5_y_max_abs
            x = System.Math.Round(x, 3)
            y = System.Math.Round(y, 3)
            Chart1.Series("END_CHT").Points.AddXY(x, y)

            ' Up to 15 trailing points, with padding past the last row repeating the end row's
            ' reading.
            For i = 1 To 15
                If (f_end_position + i) <= (dt.Rows.Count - 1) Then
                    x = System.Double.Parse(dt.Rows(f_end_position + i).Item(1)) - f_start_time
                    y = System.Double.Parse(dt.Rows(f_end_position + i).Item(5))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("CHT").Points.AddXY(x, y)
                    Chart1.Series("CHT").ToolTip = "#VALX : #VALY"
                Else
                    x = System.Double.Parse(dt.Rows(f_end_position).Item(1)) - f_start_time + i * (System.Double.Parse(dt.Rows(f_start_position + 1).Item(1)) - System.Double.Parse(dt.Rows(f_start_position + 0).Item(1)))
                    y = System.Double.Parse(dt.Rows(f_end_position + 0).Item(5))
                    x = System.Math.Round(x, 3)
                    y = System.Math.Round(y, 3)
                    Chart1.Series("CHT").Points.AddXY(x, y)
                    Chart1.Series("CHT").ToolTip = "#VALX : #VALY"
                End If
            Next
        End If
    End Sub

End Class
