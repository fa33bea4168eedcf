' Plots the newest row of the data table dt on four chart areas each time the output text box
' changes while live mode is on. For each channel (columns 2 to 5, with X taken from column 1) it
' works out Y-axis limits, either fixed from the Ymin/Ymax boxes or from running extremes padded
' by 0.5%. It then sets the axis minimum, maximum and interval and appends the point to that
' channel's series. The running extremes live in the *_abs fields across calls and feed both the
' scaling and the reading labels. The channel blocks run in the order CHA, CHB, CHC, CHT, and each
' checked one shows its own area and labels. When several boxes are checked, the last checked
' block therefore decides what is visible.
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the running maximum of the displayed channel, rewritten by whichever checked channel
    ''' block runs last in an update.
    ''' </summary>
    Friend WithEvents Label_R9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows the latest reading of the displayed channel, taken from the newest row of dt.
    ''' </summary>
    Friend WithEvents Label_R1 As System.Windows.Forms.Label

    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    Private realtime As Integer
    ''' <summary>
    ''' Current Y-axis maximum for CHA (column 2), rebuilt on every update after padding and margin,
    ''' and the value written to AxisY.Maximum.
    ''' </summary>
    Private CH2_live_y_max As Double
    ''' <summary>
    ''' Current Y-axis minimum for CHA, rebuilt on every update and written to AxisY.Minimum.
    ''' </summary>
    Private CH2_live_y_min As Double
    ''' <summary>
    ''' Largest column 2 value seen so far. It persists across updates, feeds the auto maximum and
    ''' is shown unpadded in the Fmax label.
    ''' </summary>
    Private CH2_live_y_max_abs As Double
    ''' <summary>
    ''' Smallest column 2 value seen so far, kept across updates for the auto minimum and the Fmin
    ''' label.
    ''' </summary>
    Private CH2_live_y_min_abs As Double
    ''' <summary>
    ''' Same four roles as the CH2 fields, for the CHB area and column 3.
    ''' </summary>
    Private CH3_live_y_max As Double
    Private CH3_live_y_min As Double
    Private CH3_live_y_max_abs As Double
    Private CH3_live_y_min_abs As Double
    ''' <summary>
    ''' Same four roles as the CH2 fields, for the CHC area and column 4.
    ''' </summary>
    Private CH4_live_y_max As Double
    Private CH4_live_y_min As Double
    Private CH4_live_y_max_abs As Double
    Private CH4_live_y_min_abs As Double
    ''' <summary>
    ''' Same four roles as the CH2 fields, for the CHT area and column 5.
    ''' </summary>
    Private CH5_live_y_max As Double
    Private CH5_live_y_min As Double
    Private CH5_live_y_max_abs As Double
    Private CH5_live_y_min_abs As Double
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////
    Private Sub TextBox_Output_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Output.TextChanged

        ' Runs only in real-time mode, with at least one channel box checked, both integer flags
        ' equal to 1 and some output text present. VB's And/Or evaluate every operand here. Every
        ' block below reads dt.Rows(dt.Rows.Count - 1), so dt is expected to hold at least one row
        ' whenever this passes.
        If RadioButton_Real_Time.Checked = True And (CheckBox_CHA.Checked = True Or CheckBox_CHB.Checked = True Or CheckBox_CHC.Checked = True Or CheckBox_CHT.Checked = True) And realtime = 1 And TextBox_Output.Text <> "" And apply_button = 1 Then


            '&&////////////////////////////////////////////////////////////////
            '&&////////////////////////////////////////////////////////////////
            '&&////////////////////////////////////////////////////////////////
            '&&////////////////////////////////////////////////////////////////
            '&&////////////////////////////////////////////////////////////////
            '&&////////////////////////////////////////////////////////////////
            '&&////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&& SET CHA min/max AUTO

            If IsNumeric(TextBox_Ymin.Text) Then
                ' The same two boxes give fixed limits for all four channels. The text is
                ' converted to Double implicitly using the current culture. Text that is not a
                ' number yet, such as a lone "-" while typing, counts as empty.
                CH2_live_y_min = TextBox_Ymin.Text
            Else
                ' Auto minimum: the newest column 2 reading is compared with the running minimum,
                ' and a new low is stored first so the axis follows it at once.
                If (dt.Rows(dt.Rows.Count - 1)(2) < CH2_live_y_min_abs) Then
                    CH2_live_y_min_abs = dt.Rows(dt.Rows.Count - 1)(2)
                    CH2_live_y_min = CH2_live_y_min_abs
                    ' Pads the minimum down by 0.5% so the lowest point does not sit on
                    ' the axis edge: a minimum of 200 becomes 199.
                    CH2_live_y_min = CH2_live_y_min - Math.Abs(CH2_live_y_min * 0.005)

                Else
                    ' With no new low, the limit is rebuilt from the stored minimum on each call.
                    ' The 0.5% padding is therefore applied fresh each time and never compounds
                    ' across updates.
                    CH2_live_y_min = CH2_live_y_min_abs
                    CH2_live_y_min = CH2_live_y_min - Math.Abs(CH2_live_y_min * 0.005)
                End If
            End If

            ' A number in the shared Ymax box fixes the maximum for all four channels, just as the
            ' Ymin box does for the minimum.
            If IsNumeric(TextBox_Ymax.Text) Then
                CH2_live_y_max = TextBox_Ymax.Text
            Else
                ' A reading above the running maximum becomes the new maximum before padding.
                If (dt.Rows(dt.Rows.Count - 1)(2) > CH2_live_y_max_abs) Then
                    CH2_live_y_max_abs = dt.Rows(dt.Rows.Count - 1)(2)
                    CH2_live_y_max = CH2_live_y_max_abs
                    ' A positive maximum grows by 0.5%: 400 becomes 402. For zero or below, the
                    ' else branch subtracts 0.5% of the magnitude instead, so -200 becomes -201.
                    If (CH2_live_y_max > 0) Then
                        CH2_live_y_max = CH2_live_y_max + Math.Abs(CH2_live_y_max * 0.005)
                    Else
                        CH2_live_y_max = CH2_live_y_max - Math.Abs(CH2_live_y_max * 0.005)
                    End If
                Else
                    ' No new high: the padding is recomputed from the stored maximum each call, so
                    ' it does not accumulate.
                    CH2_live_y_max = CH2_live_y_max_abs
                    If (CH2_live_y_max > 0) Then
                        CH2_live_y_max = CH2_live_y_max + Math.Abs(CH2_live_y_max * 0.005)
                    Else
                        CH2_live_y_max = CH2_live_y_max - Math.Abs(CH2_live_y_max * 0.005)
                    End If
                End If
            End If

            ' Puts the limits in order, which matters when the boxes give inverted values. For
            ' example, Ymin "50" with Ymax "10" becomes 10..50.
            If CH2_live_y_min > CH2_live_y_max Then
                temp = CH2_live_y_max
                CH2_live_y_max = CH2_live_y_min
                CH2_live_y_min = temp
            End If

            ' Both branches widen each side by 2. The interval is one fifth of the span rounded to
            ' 3 decimals, giving about five gridlines. For example, padded limits 199 and 402
            ' become 197..404 with interval 41.4, and equal limits 5..5 become 3..7 with interval
            ' 0.8.
            If CH2_live_y_min = CH2_live_y_max Then
                CH2_live_y_min = CH2_live_y_min - 2
                CH2_live_y_max = CH2_live_y_max + 2
                Chart1.ChartAreas("CHA").AxisY.Interval = Math.Round((CH2_live_y_max - CH2_live_y_min) / 5, 3)
            Else
                CH2_live_y_min = CH2_live_y_min - 2
                CH2_live_y_max = CH2_live_y_max + 2
                Chart1.ChartAreas("CHA").AxisY.Interval = Math.Round((CH2_live_y_max - CH2_live_y_min) / 5, 3)
            End If

            ' Tracks the running minimum again. This matters when the Ymin box held a number,
            ' because the auto branch above was skipped and the Fmin label would otherwise stop
            ' following the readings. After an auto update it changes nothing.
            If (dt.Rows(dt.Rows.Count - 1)(2) < CH2_live_y_min_abs) Then
                CH2_live_y_min_abs = dt.Rows(dt.Rows.Count - 1)(2)
            End If

            ' Same re-tracking for the running maximum, so Fmax stays current even with a fixed
            ' Ymax.
            If (dt.Rows(dt.Rows.Count - 1)(2) > CH2_live_y_max_abs) Then
                CH2_live_y_max_abs = dt.Rows(dt.Rows.Count - 1)(2)
            End If
            '/////////////////////////////////////////////////////////////////
            If CheckBox_CHA.Checked = True Then

                '&& below is for readings
                Label_R1.Text = "F=" + dt.Rows(dt.Rows.Count - 1)(2).ToString + " N"
                ' The labels show the unpadded running extremes, not the axis limits set below.
                Label_R5.Text = "Fmin=" + CH2_live_y_min_abs.ToString + " N"
                Label_R9.Text = "Fmax=" + CH2_live_y_max_abs.ToString + " N"

                '&& MAKE labels visible before showing them so hide first
                Label_R1.Visible = True
                Label_R5.Visible = True
                Label_R9.Visible = True

                ' Hides the other three areas so only CHA is drawn. If CHB, CHC or CHT is also
                ' checked, its block later in this same call hides CHA again.
                Chart1.ChartAreas("CHB").Visible = False
                Chart1.ChartAreas("CHC").Visible = False
                Chart1.ChartAreas("CHT").Visible = False
                Chart1.ChartAreas("CHA").Visible = True
                Chart1.ChartAreas("CHA").AxisY.LabelStyle.Enabled = True
                Chart1.ChartAreas("CHA").AxisX.IntervalAutoMode = -1
                'FIREFUX SELECT
                Chart1.ChartAreas("CHA").CursorX.IsUserEnabled = True
                ' Lets the user drag a range along X on this area, with full scroll bar buttons on
                ' both axes. These settings are reapplied on every update while CHA is checked.
                Chart1.ChartAreas("CHA").CursorX.IsUserSelectionEnabled = True
                Chart1.ChartAreas("CHA").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
                Chart1.ChartAreas("CHA").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            End If
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////

            Chart1.ChartAreas("CHA").AxisY.Minimum = Math.Round(CH2_live_y_min, 2)
            ' Limits are applied to CHA whether or not its box is checked, so hidden areas keep
            ' scaling. Rounding to 2 decimals can shift a padded limit by up to 0.005. The point
            ' below is likewise appended on every update, visible or not.
            Chart1.ChartAreas("CHA").AxisY.Maximum = Math.Round(CH2_live_y_max, 2)

            '/////////////////////////////////////////////////////////////////

            '/////////////////////////////////////////////////////////////////
            Chart1.Series("THRUST").Points.AddXY(dt.Rows(dt.Rows.Count - 1)(1), dt.Rows(dt.Rows.Count - 1)(2))

            ' Chart keywords make hovering a point show its X axis label and Y value. The same
            ' string is reassigned on every call.
            Chart1.Series("THRUST").ToolTip = "#AXISLABEL : #VALY"

            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&& SET CHB min/max AUTO

            If IsNumeric(TextBox_Ymin.Text) Then
                CH3_live_y_min = TextBox_Ymin.Text
            Else
                ' CHB reads column 3 of the newest row and mirrors the CHA limit logic up to the
                ' margin step.
                If (dt.Rows(dt.Rows.Count - 1)(3) < CH3_live_y_min_abs) Then
                    CH3_live_y_min_abs = dt.Rows(dt.Rows.Count - 1)(3)
                    CH3_live_y_min = CH3_live_y_min_abs
                    CH3_live_y_min = CH3_live_y_min - Math.Abs(CH3_live_y_min * 0.005)

                Else
                    CH3_live_y_min = CH3_live_y_min_abs
                    CH3_live_y_min = CH3_live_y_min - Math.Abs(CH3_live_y_min * 0.005)
                End If
            End If

            If IsNumeric(TextBox_Ymax.Text) Then
                CH3_live_y_max = TextBox_Ymax.Text
            Else
                ' A new column 3 high updates the running maximum, then the same sign-dependent
                ' 0.5% padding as CHA applies.
                If (dt.Rows(dt.Rows.Count - 1)(3) > CH3_live_y_max_abs) Then
                    CH3_live_y_max_abs = dt.Rows(dt.Rows.Count - 1)(3)
                    CH3_live_y_max = CH3_live_y_max_abs
                    If (CH3_live_y_max > 0) Then
                        CH3_live_y_max = CH3_live_y_max + Math.Abs(CH3_live_y_max * 0.005)
                    Else
                        CH3_live_y_max = CH3_live_y_max - Math.Abs(CH3_live_y_max * 0.005)
                    End If
                Else
                    CH3_live_y_max = CH3_live_y_max_abs
                    If (CH3_live_y_max > 0) Then
                        CH3_live_y_max = CH3_live_y_max + Math.Abs(CH3_live_y_max * 0.005)
                    Else
                        CH3_live_y_max = CH3_live_y_max - Math.Abs(CH3_live_y_max * 0.005)
                    End If
                End If

            End If

            ' Orders the CHB limits before the margin, as for CHA.
            If CH3_live_y_min > CH3_live_y_max Then
                temp = CH3_live_y_max
                CH3_live_y_max = CH3_live_y_min
                CH3_live_y_min = temp
            End If

            ' The ±2 margin is added before the equality test here. For example, padded limits
            ' 99.5 and 201 become 97.5 and 203.
            CH3_live_y_min = CH3_live_y_min - 2
            CH3_live_y_max = CH3_live_y_max + 2

            If CH3_live_y_min = CH3_live_y_max Then
                CH3_live_y_min = CH3_live_y_min - 3
                CH3_live_y_max = CH3_live_y_max + 3
                Chart1.ChartAreas("CHB").AxisY.Interval = Math.Round((CH3_live_y_max - CH3_live_y_min) / 5, 3)
            Else
                ' One fifth of the widened span, rounded to 3 decimals: 105.5 / 5 gives 21.1.
                Chart1.ChartAreas("CHB").AxisY.Interval = Math.Round((CH3_live_y_max - CH3_live_y_min) / 5, 3)
            End If

            ' Keeps the running extremes following column 3 even when the Ymin/Ymax boxes fix the
            ' limits.
            If (dt.Rows(dt.Rows.Count - 1)(3) < CH3_live_y_min_abs) Then
                CH3_live_y_min_abs = dt.Rows(dt.Rows.Count - 1)(3)
            End If

            If (dt.Rows(dt.Rows.Count - 1)(3) > CH3_live_y_max_abs) Then
                CH3_live_y_max_abs = dt.Rows(dt.Rows.Count - 1)(3)
            End If
            '/////////////////////////////////////////////////////////////////
            If CheckBox_CHB.Checked = True Then
                ' Called before the labels are rewritten for CHB, which the CHA block does not do.
                HideLabels()
                '&& below is for readings
                Label_R1.Text = "F=" + dt.Rows(dt.Rows.Count - 1)(3).ToString + " N"
                ' Same N unit and unpadded extremes as the CHA readings.
                Label_R5.Text = "Fmin=" + CH3_live_y_min_abs.ToString + " N"
                Label_R9.Text = "Fmax=" + CH3_live_y_max_abs.ToString + " N"

                '&& MAKE labels visible before showing them so hide first
                Label_R1.Visible = True
                Label_R5.Visible = True
                Label_R9.Visible = True

                ' This block runs after the CHA block, so with both boxes checked CHB is the area
                ' left visible.
                Chart1.ChartAreas("CHA").Visible = False
                Chart1.ChartAreas("CHC").Visible = False
                Chart1.ChartAreas("CHT").Visible = False
                Chart1.ChartAreas("CHB").Visible = True
                Chart1.ChartAreas("CHB").AxisY.LabelStyle.Enabled = True
                Chart1.ChartAreas("CHB").AxisX.IntervalAutoMode = -1
                'FIREFUX SELECT
                Chart1.ChartAreas("CHB").CursorX.IsUserEnabled = True
                Chart1.ChartAreas("CHB").CursorX.IsUserSelectionEnabled = True
                Chart1.ChartAreas("CHB").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
                Chart1.ChartAreas("CHB").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            End If
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////

            Chart1.ChartAreas("CHB").AxisY.Minimum = Math.Round(CH3_live_y_min, 2)
            ' Applied to CHB in every update, checked or not.
            Chart1.ChartAreas("CHB").AxisY.Maximum = Math.Round(CH3_live_y_max, 2)

            '/////////////////////////////////////////////////////////////////

            '/////////////////////////////////////////////////////////////////
            Chart1.Series("CHB").Points.AddXY(dt.Rows(dt.Rows.Count - 1)(1), dt.Rows(dt.Rows.Count - 1)(3))


            ' Series "CHB" receives column 3 against the X value from column 1.
            Chart1.Series("CHB").ToolTip = "#AXISLABEL : #VALY"

            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////


            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////PRESSURE////////////////////////////////////////////
            '&&/////////////SENSOR//CH4//////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&& SET CHC min/max AUTO

            If IsNumeric(TextBox_Ymin.Text) Then
                CH4_live_y_min = TextBox_Ymin.Text
            Else
                ' CHC reads column 4 of the newest row, with the same 0.5% padding rules as the
                ' other channels.
                If (dt.Rows(dt.Rows.Count - 1)(4) < CH4_live_y_min_abs) Then
                    CH4_live_y_min_abs = dt.Rows(dt.Rows.Count - 1)(4)
                    CH4_live_y_min = CH4_live_y_min_abs
                    CH4_live_y_min = CH4_live_y_min - Math.Abs(CH4_live_y_min * 0.005)

                Else
                    CH4_live_y_min = CH4_live_y_min_abs
                    CH4_live_y_min = CH4_live_y_min - Math.Abs(CH4_live_y_min * 0.005)
                End If
            End If

            If IsNumeric(TextBox_Ymax.Text) Then
                CH4_live_y_max = TextBox_Ymax.Text
            Else
                ' A new column 4 high replaces the running maximum before the sign-dependent
                ' padding.
                If (dt.Rows(dt.Rows.Count - 1)(4) > CH4_live_y_max_abs) Then
                    CH4_live_y_max_abs = dt.Rows(dt.Rows.Count - 1)(4)
                    CH4_live_y_max = CH4_live_y_max_abs
                    If (CH4_live_y_max > 0) Then
                        CH4_live_y_max = CH4_live_y_max + Math.Abs(CH4_live_y_max * 0.005)
                    Else
                        CH4_live_y_max = CH4_live_y_max - Math.Abs(CH4_live_y_max * 0.005)
                    End If
                Else
                    CH4_live_y_max = CH4_live_y_max_abs
                    If (CH4_live_y_max > 0) Then
                        CH4_live_y_max = CH4_live_y_max + Math.Abs(CH4_live_y_max * 0.005)
                    Else
                        CH4_live_y_max = CH4_live_y_max - Math.Abs(CH4_live_y_max * 0.005)
                    End If
                End If

            End If

            ' Orders the CHC limits so the minimum is not above the maximum.
            If CH4_live_y_min > CH4_live_y_max Then
                temp = CH4_live_y_max
                CH4_live_y_max = CH4_live_y_min
                CH4_live_y_min = temp
            End If

            ' CHC gets no ±2 margin. Only equal limits are widened, by 1 each side: 5..5 becomes
            ' 4..6 with interval 0.4. Otherwise the padded extremes are used as they are, e.g.
            ' 99.5..201 with interval 20.3, rounded to 2 decimals.
            If CH4_live_y_min = CH4_live_y_max Then
                CH4_live_y_min = CH4_live_y_min - 1
                CH4_live_y_max = CH4_live_y_max + 1
                Chart1.ChartAreas("CHC").AxisY.Interval = Math.Round((CH4_live_y_max - CH4_live_y_min) / 5, 2)
            Else
                Chart1.ChartAreas("CHC").AxisY.Interval = Math.Round((CH4_live_y_max - CH4_live_y_min) / 5, 2)
            End If

            ' Re-tracks the column 4 extremes so the CHC labels stay current under fixed limits.
            If (dt.Rows(dt.Rows.Count - 1)(4) < CH4_live_y_min_abs) Then
                CH4_live_y_min_abs = dt.Rows(dt.Rows.Count - 1)(4)
            End If

            If (dt.Rows(dt.Rows.Count - 1)(4) > CH4_live_y_max_abs) Then
                CH4_live_y_max_abs = dt.Rows(dt.Rows.Count - 1)(4)
            End If
            '/////////////////////////////////////////////////////////////////
            If CheckBox_CHC.Checked = True Then
                ' Called before the CHC labels are rewritten.
                HideLabels()
                '&& below is for readings
                Label_R1.Text = "CHC=" + dt.Rows(dt.Rows.Count - 1)(4).ToString + " C"
                ' CHC labels use a C unit and a CHC prefix instead of F.
                Label_R5.Text = "CHCmin=" + CH4_live_y_min_abs.ToString + " C"
                Label_R9.Text = "CHCmax=" + CH4_live_y_max_abs.ToString + " C"

                '&& MAKE labels visible before showing them so hide first
                Label_R1.Visible = True
                Label_R5.Visible = True
                Label_R9.Visible = True

                ' Running after the CHA and CHB blocks, this leaves CHC visible if it is checked
                ' and CHT is not.
                Chart1.ChartAreas("CHA").Visible = False
                Chart1.ChartAreas("CHB").Visible = False
                Chart1.ChartAreas("CHT").Visible = False
                Chart1.ChartAreas("CHC").Visible = True
                Chart1.ChartAreas("CHC").AxisY.LabelStyle.Enabled = True
                Chart1.ChartAreas("CHC").AxisX.IntervalAutoMode = -1

                'FIREFUX SELECT
                Chart1.ChartAreas("CHC").CursorX.IsUserEnabled = True
                Chart1.ChartAreas("CHC").CursorX.IsUserSelectionEnabled = True
                Chart1.ChartAreas("CHC").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
                Chart1.ChartAreas("CHC").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            End If
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////

            Chart1.ChartAreas("CHC").AxisY.Minimum = Math.Round(CH4_live_y_min, 2)
            ' Applied to CHC in every update, checked or not.
            Chart1.ChartAreas("CHC").AxisY.Maximum = Math.Round(CH4_live_y_max, 2)

            '/////////////////////////////////////////////////////////////////

            '/////////////////////////////////////////////////////////////////
            Chart1.Series("PRESSURE").Points.AddXY(dt.Rows(dt.Rows.Count - 1)(1), dt.Rows(dt.Rows.Count - 1)(4))

            ' Series "PRESSURE" is the one plotted in the CHC area, fed from column 4.
            Chart1.Series("PRESSURE").ToolTip = "#AXISLABEL : #VALY"

            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////

            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&&/////////////////////////////////////////////////////////////////
            '&& SET CHT min/max AUTO

            If IsNumeric(TextBox_Ymin.Text) Then
                CH5_live_y_min = TextBox_Ymin.Text
            Else
                ' CHT reads column 5 of the newest row, with the same padding rules.
                If (dt.Rows(dt.Rows.Count - 1)(5) < CH5_live_y_min_abs) Then
                    CH5_live_y_min_abs = dt.Rows(dt.Rows.Count - 1)(5)
                    CH5_live_y_min = CH5_live_y_min_abs
                    CH5_live_y_min = CH5_live_y_min - Math.Abs(CH5_live_y_min * 0.005)

                Else
                    CH5_live_y_min = CH5_live_y_min_abs
                    CH5_live_y_min = CH5_live_y_min - Math.Abs(CH5_live_y_min * 0.005)
                End If
            End If

            If IsNumeric(TextBox_Ymax.Text) Then
                CH5_live_y_max = TextBox_Ymax.Text
            Else
                ' A new column 5 high replaces the running maximum, then the 0.5% padding applies
                ' by sign.
                If (dt.Rows(dt.Rows.Count - 1)(5) > CH5_live_y_max_abs) Then
                    CH5_live_y_max_abs = dt.Rows(dt.Rows.Count - 1)(5)
                    CH5_live_y_max = CH5_live_y_max_abs
                    If (CH5_live_y_max > 0) Then
                        CH5_live_y_max = CH5_live_y_max + Math.Abs(CH5_live_y_max * 0.005)
                    Else
                        CH5_live_y_max = CH5_live_y_max - Math.Abs(CH5_live_y_max * 0.005)
                    End If
                Else
                    CH5_live_y_max = CH5_live_y_max_abs
                    If (CH5_live_y_max > 0) Then
                        CH5_live_y_max = CH5_live_y_max + Math.Abs(CH5_live_y_max * 0.005)
                    Else
                        CH5_live_y_max = CH5_live_y_max - Math.Abs(CH5_live_y_max * 0.005)
                    End If
                End If

            End If

            ' Orders the CHT limits before the equal-limits check.
            If CH5_live_y_min > CH5_live_y_max Then
                temp = CH5_live_y_max
                CH5_live_y_max = CH5_live_y_min
                CH5_live_y_min = temp
            End If

            ' Same rule as CHC: ±1 only when the limits are equal, e.g. 0..0 becomes -1..1 with
            ' interval 0.4. The interval is rounded to 2 decimals.
            If CH5_live_y_min = CH5_live_y_max Then
                CH5_live_y_min = CH5_live_y_min - 1
                CH5_live_y_max = CH5_live_y_max + 1
                Chart1.ChartAreas("CHT").AxisY.Interval = Math.Round((CH5_live_y_max - CH5_live_y_min) / 5, 2)
            Else
                Chart1.ChartAreas("CHT").AxisY.Interval = Math.Round((CH5_live_y_max - CH5_live_y_min) / 5, 2)
            End If

            ' Re-tracks the column 5 extremes for the labels when the boxes hold fixed limits.
            If (dt.Rows(dt.Rows.Count - 1)(5) < CH5_live_y_min_abs) Then
                CH5_live_y_min_abs = dt.Rows(dt.Rows.Count - 1)(5)
            End If

            If (dt.Rows(dt.Rows.Count - 1)(5) > CH5_live_y_max_abs) Then
                CH5_live_y_max_abs = dt.Rows(dt.Rows.Count - 1)(5)
            End If
            '/////////////////////////////////////////////////////////////////
            If CheckBox_CHT.Checked = True Then
                ' Called before the CHT labels are rewritten.
                HideLabels()
                '&& below is for readings
                ' If min/max absolute do not change, Label_R5.Tex and Label_R9.Text are
                '/not changing, so you can get realtime update of maximums from here
                Label_R1.Text = "T=" + dt.Rows(dt.Rows.Count - 1)(5).ToString
                ' The CHT readings carry no unit suffix.
                Label_R5.Text = "Tmin=" + CH5_live_y_min_abs.ToString
                Label_R9.Text = "Tmax=" + CH5_live_y_max_abs.ToString

                '&& MAKE labels visible before showing them so hide first
                Label_R1.Visible = True
                Label_R5.Visible = True
                Label_R9.Visible = True

                ' As the last block, a checked CHT always ends up as the only visible area,
                ' whatever else is checked.
                Chart1.ChartAreas("CHA").Visible = False
                Chart1.ChartAreas("CHB").Visible = False
                Chart1.ChartAreas("CHC").Visible = False
                Chart1.ChartAreas("CHT").Visible = True
                Chart1.ChartAreas("CHT").AxisY.LabelStyle.Enabled = True
                Chart1.ChartAreas("CHT").AxisX.IntervalAutoMode = -1
                'FIREFUX SELECT
                Chart1.ChartAreas("CHT").CursorX.IsUserEnabled = True
                Chart1.ChartAreas("CHT").CursorX.IsUserSelectionEnabled = True
                Chart1.ChartAreas("CHT").AxisY.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
                Chart1.ChartAreas("CHT").AxisX.ScrollBar.ButtonStyle = DataVisualization.Charting.ScrollBarButtonStyles.All
            End If
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            Chart1.ChartAreas("CHT").AxisY.Minimum = Math.Round(CH5_live_y_min, 2)
            ' Applied to CHT in every update, checked or not.
            Chart1.ChartAreas("CHT").AxisY.Maximum = Math.Round(CH5_live_y_max, 2)
            '/////////////////////////////////////////////////////////////////

            '/////////////////////////////////////////////////////////////////
            Chart1.Series("CHT").Points.AddXY(dt.Rows(dt.Rows.Count - 1)(1), dt.Rows(dt.Rows.Count - 1)(5))

            ' Series "CHT" receives column 5 against column 1. As with the others, a point is
            ' added on every qualifying text change.
            Chart1.Series("CHT").ToolTip = "#AXISLABEL : #VALY"

            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
            '/////////////////////////////////////////////////////////////////
        End If

    End Sub

End Class
