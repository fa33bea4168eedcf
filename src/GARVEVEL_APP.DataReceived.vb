' Turns each line received from the HID device into a scaled data row, runs the download session,
' and switches the chart between its four channel areas. PortDataReceived decodes TempBuffer. In
' download mode the text is held in inbuffer and outbuffer and shown only when the session stops;
' in the other modes it is appended to the text boxes as it arrives. The first two lines are a
' header (coefficients, then test info), tracked by counter and info_ok, and only later lines are
' scaled and added to dt. Both ways of stopping a download send an output report whose second byte
' is 254.
Imports System.IO
Imports System.Threading.Thread
Imports System.Timers
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks

Imports System.Numerics

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox_CHA As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CHT As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These three radio buttons select the mode PortDataReceived branches on, and both stop paths
    ''' switch the form back to offline.
    ''' </summary>
    Friend WithEvents RadioButton_DL_Data As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Apply As System.Windows.Forms.Button
    Friend WithEvents RadioButton_Real_Time As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Off_Line As System.Windows.Forms.RadioButton

#Region "Variables and structures"
    ''' <summary>
    ''' Vendor and product IDs passed to every hidWriteEx call in this file to address the device.
    ''' </summary>
    Const VendorID1 As Integer = &H1781
    Const ProductID1 As Integer = &H7ED

    ''' <summary>
    ''' Log writer used only when real-time mode is checked. Each write is wrapped so a failure
    ''' shows a message box instead of abandoning the row, and it is closed here only when a
    ''' download reaches the line limit.
    ''' </summary>
    Private sw As StreamWriter

    ''' <summary>
    ''' Class-level counter reused by the column shift loop; it holds 0 after that loop ends.
    ''' </summary>
    Private i As Int32 'loop counter
    Private line As String
#End Region

#Region "DATA RECEIVE EVENTS"

    ''' <summary>
    ''' Set to 1 after every line that is not an end marker; nothing here resets it.
    ''' </summary>
    Private DataReceived As Integer
    ''' <summary>
    ''' Selects the header phase and numbers the rows: 0 picks the coefficient line and 1 the info
    ''' line. After the info line it is reset, so data rows are numbered 1, 2, 3 and so on in CH(0).
    ''' </summary>
    Private counter As Integer
    Private apply_button As Integer
    ''' <summary>
    ''' Stays 0 while header lines are expected and becomes 1 once the info line is read; only then
    ''' are rows scaled and added to dt.
    ''' </summary>
    Private info_ok As Integer
    Private temp As Double
    Private coefa As Double
    Private coefb As Double
    Private coefc As Double
    Private coeft As Double

    Private vezna As Double
    Private vezna_counter As Integer

    ''' <summary>
    ''' Raw lines collect in inbuffer and converted rows in outbuffer, and both are copied to the
    ''' text boxes only on a stop. incounter counts raw lines, header lines included.
    ''' </summary>
    Private inbuffer As String
    Private outbuffer As String
    Private incounter As Integer


    ''' <summary>
    ''' Handles one received line and must be called once per line in arrival order, because the
    ''' header is detected by position. The line must split into at least six fields, since CH(5) is
    ''' read and written, and numeric fields are parsed with the current culture.
    ''' </summary>
    Public Sub PortDataReceived()


        If RadioButton_DL_Data.Checked = True Then
            inbuffer = inbuffer + System.Text.Encoding.ASCII.GetString(TempBuffer).Trim.Replace(vbNullChar, "")
            inbuffer = inbuffer + System.Environment.NewLine
            incounter = incounter + 1

        Else
            TextBox_Input.AppendText(System.Text.Encoding.ASCII.GetString(TempBuffer).Trim.Replace(vbNullChar, ""))
            TextBox_Input.AppendText(vbNewLine)
        End If

        ' Decoded again here so that line is set in every mode, not just download mode.
        line = System.Text.Encoding.ASCII.GetString(TempBuffer).Trim.Replace(vbNullChar, "")

        ' A leading apostrophe marks the end of data. Outside download mode it is only shown, and
        ' in no mode is it parsed as a row.
        If Strings.Left(line, 1) = "'" Then 'CONECTION LOST OR END OF DATALOGGING (split left 1 character from string)
            ' Stop sequence: sends report 254, returns to offline and dumps both buffers to the
            ' text boxes. The log writer is not closed on this path.
            If RadioButton_DL_Data.Checked = True Then 'STOP DOWNLOADING
                apply_button = 0
                BufferOut(0) = 0 : BufferOut(1) = 254 'output reports
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Button_Apply.Text = "APPLY"
                RadioButton_Off_Line.Checked = True
                ProgressBar_Main.Visible = False
                TextBox_Input.Text = inbuffer
                TextBox_Output.Text = outbuffer
            End If

        Else

            'split the data row
            CH = line.Split(StringSeparators, StringSplitOptions.None)

            'shift data in array in one position right, just to make room for data log line index  
            For i = 5 To 1 Step -1
                ' Copying from the top down moves fields 0..4 to 1..5 without overwriting one
                ' before it is copied, and the original field 5 is dropped. Example:
                ' f0,f1,f2,f3,f4,f5 becomes ?,f0,f1,f2,f3,f4, and CH(0) is set next.
                CH(i) = CH(i - 1)
            Next

            CH(0) = counter.ToString()

            ' Header lines are never scaled, because info_ok turns 1 only at the end of the second
            ' header line.
            If info_ok = 1 Then

                If RadioButton_Real_Time.Checked = True Then
                    Try
                        ' Logs the raw, unscaled fields before conversion replaces them.
                        sw.WriteLine(CH(1) & ";" & CH(2) & ";" & CH(3) & ";" & CH(4) & ";" & CH(5) & ";")
                    Catch ex As Exception
                        MsgBox("THE temp.log FILE CAN NOT BE OPENED.", , "TEMP.LOG")
                    End Try
                End If


                ' Coefficients are re-read from the boxes on every row, so edits apply at once.
                ' Box values win over the header values, which only fill empty boxes, and CDbl
                ' throws on an empty or non-numeric box.
                coefa = CDbl(TextBox_CoefA.Text)
                coefb = CDbl(TextBox_CoefB.Text)
                coefc = CDbl(TextBox_CoefC.Text)
                coeft = CDbl(TextBox_CoefT.Text)
                ' The counter starts at 0, so the first refresh comes on the 51st data row and
                ' then on every 50th after it. Example: raw 12345 with coefa 2 gives 12345*2/1000
                ' = 24.69, shown as "24.6900".
                If vezna_counter = 50 Then
                    vezna = Math.Round(Double.Parse(CH(2)) * coefa / 1000, 4)
                    Label_weight.Text = vezna.ToString("F4")
                    vezna_counter = 0
                End If

                vezna_counter = vezna_counter + 1

                ' Channels A to C multiply the raw value by their coefficient and 0.00980665,
                ' rounded to two places. Example: raw 1000 with coefficient 2 gives 19.6133,
                ' stored as "19.61".
                temp = Double.Parse(CH(2)) * coefa * 0.00980665
                CH(2) = Math.Round(temp, 2).ToString()

                temp = Double.Parse(CH(3)) * coefb * 0.00980665
                CH(3) = Math.Round(temp, 2).ToString()

                temp = Double.Parse(CH(4)) * coefc * 0.00980665
                CH(4) = Math.Round(temp, 2).ToString()

                ' Channel T divides instead. Example: 500 / 10 = 50. A coeft of 0 yields Infinity
                ' or NaN, not an exception.
                temp = Double.Parse(CH(5)) / coeft
                CH(5) = Math.Round(temp, 2).ToString()

                ' Columns are the index, CH(1) passed through unconverted, then the four converted
                ' values.
                dt.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))


                If RadioButton_DL_Data.Checked = True Then


                    ' Text is rebuilt from the row just added, so it carries the rounded strings.
                    outbuffer = outbuffer + dt.Rows(dt.Rows.Count - 1)(0).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(1).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(2).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(3).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(4).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(5).ToString() + System.Environment.NewLine
                Else
                    TextBox_Output.AppendText(dt.Rows(dt.Rows.Count - 1)(0).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(1).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(2).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(3).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(4).ToString() + ";" + dt.Rows(dt.Rows.Count - 1)(5).ToString() + System.Environment.NewLine)
                End If
            End If

            ' First header line: its four fields become the default coefficients and fill only
            ' empty boxes.
            If counter = 0 And info_ok = 0 Then
                coefa = Double.Parse(CH(2))
                coefb = Double.Parse(CH(3))
                coefc = Double.Parse(CH(4))
                coeft = Double.Parse(CH(5))

                If TextBox_CoefA.Text = "" Then TextBox_CoefA.Text = coefa.ToString()
                If TextBox_CoefB.Text = "" Then TextBox_CoefB.Text = coefb.ToString()
                If TextBox_CoefC.Text = "" Then TextBox_CoefC.Text = coefc.ToString()
                If TextBox_CoefT.Text = "" Then TextBox_CoefT.Text = coeft.ToString()

                If RadioButton_Real_Time.Checked = True Then
                    Try
                        sw.WriteLine("CH_Coef" & ";" & TextBox_CoefA.Text & ";" & TextBox_CoefB.Text & ";" & TextBox_CoefC.Text & ";" & TextBox_CoefT.Text & ";")
                    Catch ex As Exception
                        MsgBox("THE temp.log FILE CAN NOT BE OPENED.", , "TEMP.LOG")
                    End Try
                End If
            End If

            If counter = 1 And info_ok = 0 Then

                ' Second header line: test info fills only empty boxes, and CH(1) is ignored.
                If TextBox_Name.Text = "" Then TextBox_Name.Text = CH(2)
                If TextBox_Test_Number.Text = "" Then TextBox_Test_Number.Text = CH(3)
                If TextBox_Mgr.Text = "" Then TextBox_Mgr.Text = CH(4)
                If TextBox_Tiggering_port.Text = "" Then TextBox_Tiggering_port.Text = CH(5)

                ' Reset to 0 and then incremented below, so the first data row gets index 1.
                counter = 0
                info_ok = 1

                If RadioButton_Real_Time.Checked = True Then
                    Try
                        sw.WriteLine("Info" & ";" & TextBox_Name.Text & ";" & TextBox_Test_Number.Text & ";" & TextBox_Mgr.Text & ";" & TextBox_Tiggering_port.Text & ";")
                    Catch ex As Exception
                        MsgBox("THE temp.log FILE CAN NOT BE OPENED.", , "TEMP.LOG")
                    End Try
                End If

            End If

            counter = counter + 1
            DataReceived = 1


            ' Download stops after 8162 raw lines, header lines included. Errors from closing the
            ' log are ignored.
            If RadioButton_DL_Data.Checked = True And incounter >= 8162 Then 'STOP DOWNLOADING
                apply_button = 0
                BufferOut(0) = 0 : BufferOut(1) = 254 'output reports
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                Button_Apply.Text = "APPLY"
                RadioButton_Off_Line.Checked = True
                ProgressBar_Main.Visible = False
                TextBox_Input.Text = inbuffer
                TextBox_Output.Text = outbuffer
                Try
                    sw.Close()
                Catch ex As Exception

                End Try
            Else
                If RadioButton_DL_Data.Checked = True Then
                    ' Every other download row sends report 255 and advances the progress bar
                    ' once.
                    BufferOut(0) = 0 : BufferOut(1) = 255 'output reports
                    HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    ProgressBarIncrease()
                End If

            End If

        End If

    End Sub

#End Region

#Region "Plotting"

    ''' <summary>
    ''' Shows one channel area. The check boxes are tested in order A, B, C, T and each hides the
    ''' other three areas, so when several are checked the last one wins. Example: with A and C
    ''' checked only CHC is visible, and with none checked visibility is unchanged.
    ''' </summary>
    Public Sub PlotRealTime()
        HideLabels() 'hides coordinates (0,0) of ploted cursor
        ' Each branch applies the same settings to its own area: automatic intervals, major and
        ' minor grids, Y labels, cursor selection on X, and scroll bars with all buttons.
        If CheckBox_CHA.Checked = True Then
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = False
            Chart1.ChartAreas("CHA").Visible = True
            Chart1.ChartAreas("CHA").AxisX.IntervalAutoMode = True
            Chart1.ChartAreas("CHA").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHA").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHA").AxisY.IntervalAutoMode = True
            Chart1.ChartAreas("CHA").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHA").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHA").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHA").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHA").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHA").AxisY.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHA").AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
        End If
        If CheckBox_CHB.Checked = True Then
            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = False
            Chart1.ChartAreas("CHB").Visible = True
            Chart1.ChartAreas("CHB").AxisX.IntervalAutoMode = True
            Chart1.ChartAreas("CHB").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisY.IntervalAutoMode = True
            Chart1.ChartAreas("CHB").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHB").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHB").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHB").AxisY.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHB").AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
        End If
        If CheckBox_CHC.Checked = True Then
            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHT").Visible = False
            Chart1.ChartAreas("CHC").Visible = True
            Chart1.ChartAreas("CHC").AxisX.IntervalAutoMode = True
            Chart1.ChartAreas("CHC").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisY.IntervalAutoMode = True
            Chart1.ChartAreas("CHC").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHC").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHC").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHC").AxisY.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHC").AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
        End If
        If CheckBox_CHT.Checked = True Then
            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = True
            Chart1.ChartAreas("CHT").AxisX.IntervalAutoMode = True
            Chart1.ChartAreas("CHT").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisY.IntervalAutoMode = True
            Chart1.ChartAreas("CHT").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisY.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisY.LabelStyle.Enabled = True
            Chart1.ChartAreas("CHT").CursorX.IsUserEnabled = True
            Chart1.ChartAreas("CHT").CursorX.IsUserSelectionEnabled = True
            Chart1.ChartAreas("CHT").AxisY.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
            Chart1.ChartAreas("CHT").AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.All
        End If
    End Sub

#End Region

End Class
