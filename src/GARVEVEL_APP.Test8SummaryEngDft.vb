' Handles the test-8 and summary tabs. The ENG button turns the test-8 thrust samples from dt_T8,
' between f_start_position and f_end_position, into zero-based "time thrust" lines and a chart;
' Button_Create_ENG_Click later writes those lines, under a header, to an .eng file. The summary
' check boxes add or clear one chart series per test table. The DFT button windows and zero-pads
' dft_data before plotting its spectrum. PortDataReceived1 takes each received line: the first
' line gives the coefficients, the second gives the test info, and every later line is scaled into
' dt and outbuffer. The shared writer sw serves both the real-time log and the ENG file.
Imports System.Threading
Imports System.Math
Imports System.IO
Imports DSPLib
Imports DSPLib.DSP

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'WAIVER CHECK BOX
    Private Sub CheckBox_WAIVER_T8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_WAIVER_T8.CheckedChanged
        ' Waiver and incremental are kept mutually exclusive: checking one clears the other, and
        ' unchecking either leaves the other alone.
        If CheckBox_WAIVER_T8.Checked Then
            CheckBox_INCREMENTAL_T8.Checked = False
        End If
    End Sub
    'INCREMENTAL CHECK BOX
    Private Sub CheckBox_INCREMENTAL_T8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_INCREMENTAL_T8.CheckedChanged
        If CheckBox_INCREMENTAL_T8.Checked Then
            CheckBox_WAIVER_T8.Checked = False
        End If
    End Sub
    'SEND TO ENG
    Private Sub Button_ENG_T8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ENG_T8.Click
        ' Clears the chart and all ENG fields first, so each send starts from an empty series and
        ' the default delays and manufacturer.
        ResetEng()

        TextBox_ENG_MGR.Text = TextBox_MGR_T8.Text
        ' The motor code is motor_class followed by favg rounded to a whole number; Math.Round
        ' rounds halves to even, so 80.5 gives 80 and 79.6 gives 80.
        TextBox_ENG_CODE.Text = motor_class & Round(favg, 0).ToString
        ' temp_string is not cleared between the channel A and channel B blocks, so with both
        ' boxes checked the text holds A's points followed by B's, and both go into the same ENG
        ' series.
        temp_string = ""
        If CheckBox_CHA_T8.Checked Then
            ' Starts one row after f_start_position and shifts every sample by f_start_time and
            ' f_start_value, so the curve begins near the origin. The bounds must lie inside
            ' dt_T8.
            For i As Integer = f_start_position + 1 To f_end_position Step +1
                x = Double.Parse(dt_T8.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T8.Rows(i).Item(2)) - f_start_value
                x = Round(x, 3)
                y = Round(y, 3)
                ' Each point becomes one "x y" line ending in CR LF, rounded to three decimals,
                ' which is the layout the data block of the ENG file takes.
                temp_string = temp_string & x.ToString & " " & y.ToString & Chr(13) & Chr(10)
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next
            ' The test reads the raw column value, not the value offset by f_start_value. If the
            ' last sample is not zero, one closing point with zero thrust is added to the text
            ' only, not to the chart.
            If Round(Double.Parse(dt_T8.Rows(f_end_position).Item(2)), 3) <> 0 Then
                ' The closing time is the span from the start row to the end row plus one more
                ' sample interval. With times 1.000, 2.498 and 2.500 it gives 1.5 + 0.002 = 1.502.
                x = Round(Double.Parse(dt_T8.Rows(f_end_position).Item(1)) - Double.Parse(dt_T8.Rows(f_start_position).Item(1)), 3) + Round(Double.Parse(dt_T8.Rows(f_end_position).Item(1)) - Double.Parse(dt_T8.Rows(f_end_position - 1).Item(1)), 3)
                y = 0
                temp_string = temp_string & x.ToString & " " & y.ToString & Chr(13) & Chr(10)
            End If

            TextBox_ENG_DATA.Text = temp_string
            ' Switches to the ENG tab so the prepared data can be reviewed before saving.
            TabControl1.SelectedTab = TabPage12
        End If

        If CheckBox_CHB_T8.Checked Then
            For i As Integer = f_start_position + 1 To f_end_position Step +1
                x = Double.Parse(dt_T8.Rows(i).Item(1)) - f_start_time
                ' Channel B reads column 3 of dt_T8 but subtracts the same f_start_value used for
                ' channel A.
                y = Double.Parse(dt_T8.Rows(i).Item(3)) - f_start_value
                x = Round(x, 3)
                y = Round(y, 3)
                temp_string = temp_string & x.ToString & " " & y.ToString & Chr(13) & Chr(10)
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next
            If Round(Double.Parse(dt_T8.Rows(f_end_position).Item(3)), 3) <> 0 Then
                x = Round(Double.Parse(dt_T8.Rows(f_end_position).Item(1)) - Double.Parse(dt_T8.Rows(f_start_position).Item(1)), 3) + Round(Double.Parse(dt_T8.Rows(f_end_position).Item(1)) - Double.Parse(dt_T8.Rows(f_end_position - 1).Item(1)), 3)
                y = 0
                temp_string = temp_string & x.ToString & " " & y.ToString & Chr(13) & Chr(10)
            End If
            TextBox_ENG_DATA.Text = temp_string
            TabControl1.SelectedTab = TabPage12
        End If
    End Sub
    Private Sub CheckBox_T1_SUMMARY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_T1_SUMMARY.CheckedChanged
        ' Checking adds one point per summary row, with x rounded to three decimals and y as
        ' parsed. Unchecking clears the series, so checking it again does not duplicate points.
        If CheckBox_T1_SUMMARY.Checked Then
            For i = 0 To dt_T1_SUMMARY.Rows.Count - 1 Step +1
                Chart_SUMMARY.Series("T1_SUMMARY").Points.AddXY(Round(Double.Parse(dt_T1_SUMMARY.Rows(i).Item(0)), 3), Double.Parse(dt_T1_SUMMARY.Rows(i).Item(1)))
                Chart_SUMMARY.Series("T1_SUMMARY").ToolTip = "#VALX : #VALY"
            Next
        Else
            Chart_SUMMARY.Series("T1_SUMMARY").Points.Clear()
        End If
    End Sub
    Private Sub CheckBox_T2_SUMMARY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_T2_SUMMARY.CheckedChanged
        If CheckBox_T2_SUMMARY.Checked Then
            For i = 0 To dt_T2_SUMMARY.Rows.Count - 1 Step +1
                Chart_SUMMARY.Series("T2_SUMMARY").Points.AddXY(Round(Double.Parse(dt_T2_SUMMARY.Rows(i).Item(0)), 3), Double.Parse(dt_T2_SUMMARY.Rows(i).Item(1)))
                Chart_SUMMARY.Series("T2_SUMMARY").ToolTip = "#VALX : #VALY"
            Next
        Else
            Chart_SUMMARY.Series("T2_SUMMARY").Points.Clear()
        End If
    End Sub
    Private Sub CheckBox_T3_SUMMARY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_T3_SUMMARY.CheckedChanged
        If CheckBox_T3_SUMMARY.Checked Then
            For i = 0 To dt_T3_SUMMARY.Rows.Count - 1 Step +1
                Chart_SUMMARY.Series("T3_SUMMARY").Points.AddXY(Round(Double.Parse(dt_T3_SUMMARY.Rows(i).Item(0)), 3), Double.Parse(dt_T3_SUMMARY.Rows(i).Item(1)))
                Chart_SUMMARY.Series("T3_SUMMARY").ToolTip = "#VALX : #VALY"
            Next
        Else
            Chart_SUMMARY.Series("T3_SUMMARY").Points.Clear()
        End If
    End Sub
    Private Sub CheckBox_T4_SUMMARY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_T4_SUMMARY.CheckedChanged
        If CheckBox_T4_SUMMARY.Checked Then
            For i = 0 To dt_T4_SUMMARY.Rows.Count - 1 Step +1
                Chart_SUMMARY.Series("T4_SUMMARY").Points.AddXY(Round(Double.Parse(dt_T4_SUMMARY.Rows(i).Item(0)), 3), Double.Parse(dt_T4_SUMMARY.Rows(i).Item(1)))
                Chart_SUMMARY.Series("T4_SUMMARY").ToolTip = "#VALX : #VALY"
            Next
        Else
            Chart_SUMMARY.Series("T4_SUMMARY").Points.Clear()
        End If
    End Sub
    Private Sub CheckBox_T5_SUMMARY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_T5_SUMMARY.CheckedChanged
        If CheckBox_T5_SUMMARY.Checked Then
            For i = 0 To dt_T5_SUMMARY.Rows.Count - 1 Step +1
                Chart_SUMMARY.Series("T5_SUMMARY").Points.AddXY(Round(Double.Parse(dt_T5_SUMMARY.Rows(i).Item(0)), 3), Double.Parse(dt_T5_SUMMARY.Rows(i).Item(1)))
                Chart_SUMMARY.Series("T5_SUMMARY").ToolTip = "#VALX : #VALY"
            Next
        Else
            Chart_SUMMARY.Series("T5_SUMMARY").Points.Clear()
        End If
    End Sub
    Private Sub CheckBox_T6_SUMMARY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_T6_SUMMARY.CheckedChanged
        If CheckBox_T6_SUMMARY.Checked Then
            For i = 0 To dt_T6_SUMMARY.Rows.Count - 1 Step +1
                Chart_SUMMARY.Series("T6_SUMMARY").Points.AddXY(Round(Double.Parse(dt_T6_SUMMARY.Rows(i).Item(0)), 3), Double.Parse(dt_T6_SUMMARY.Rows(i).Item(1)))
                Chart_SUMMARY.Series("T6_SUMMARY").ToolTip = "#VALX : #VALY"
            Next
        Else
            Chart_SUMMARY.Series("T6_SUMMARY").Points.Clear()
        End If
    End Sub
    Private Sub CheckBox_T7_SUMMARY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_T7_SUMMARY.CheckedChanged
        If CheckBox_T7_SUMMARY.Checked Then
            For i = 0 To dt_T7_SUMMARY.Rows.Count - 1 Step +1
                Chart_SUMMARY.Series("T7_SUMMARY").Points.AddXY(Round(Double.Parse(dt_T7_SUMMARY.Rows(i).Item(0)), 3), Double.Parse(dt_T7_SUMMARY.Rows(i).Item(1)))
                Chart_SUMMARY.Series("T7_SUMMARY").ToolTip = "#VALX : #VALY"
            Next
        Else
            Chart_SUMMARY.Series("T7_SUMMARY").Points.Clear()
        End If
    End Sub
    Private Sub CheckBox_T8_SUMMARY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_T8_SUMMARY.CheckedChanged
        If CheckBox_T8_SUMMARY.Checked Then
            For i = 0 To dt_T8_SUMMARY.Rows.Count - 1 Step +1
                Chart_SUMMARY.Series("T8_SUMMARY").Points.AddXY(Round(Double.Parse(dt_T8_SUMMARY.Rows(i).Item(0)), 3), Double.Parse(dt_T8_SUMMARY.Rows(i).Item(1)))
                Chart_SUMMARY.Series("T8_SUMMARY").ToolTip = "#VALX : #VALY"
            Next
        Else
            Chart_SUMMARY.Series("T8_SUMMARY").Points.Clear()
        End If
    End Sub
    Private Sub Button_IMG_SUMMARY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_IMG_SUMMARY.Click
        Dim Graphics As Graphics
        ' The bitmap takes the form's outer size, and CopyFromScreen copies whatever is on screen
        ' at the form's location, including any window lying over it.
        Dim CaptureImage As New Bitmap(Width, Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Graphics = Graphics.FromImage(CaptureImage)
        Graphics.CopyFromScreen(Location.X, Location.Y, 0, 0, Size, CopyPixelOperation.SourceCopy)
        ' The PNG goes into the current directory. Its name is built from the time parts without
        ' zero padding, so two captures in the same second share a name.
        CaptureImage.Save(Directory.GetCurrentDirectory() & "/GLCD_THRUST_STAND_SUMMARY_" & Date.Now.Year & "_" & Date.Now.Month & "_" & Date.Now.Day & "_" & Date.Now.Hour & "_" & Date.Now.Minute & "_" & Date.Now.Second & ".png", System.Drawing.Imaging.ImageFormat.Png)
        ' Opens Explorer on the folder so the saved image can be found at once.
        Process.Start("explorer.exe", Directory.GetCurrentDirectory())
    End Sub
    Sub ResetEng()
        Chart_ENG.Series("ENG").Points.Clear()
        TextBox_ENG_DATA.Text = ""
        TextBox_ENG_CODE.Text = ""
        TextBox_ENG_DIAMETER.Text = ""
        TextBox_ENG_LENGTH.Text = ""
        ' Delays default to "100" and the manufacturer field to a fixed name; every other field
        ' starts empty.
        TextBox_ENG_DELAYS.Text = "100"
        TextBox_ENG_MGR.Text = ""
        TextBox_ENG_MMO.Text = ""
        TextBox_ENG_MAN.Text = "GARVEVEL"
        TextBox_ENG_NOTES.Text = ""
    End Sub
    Private Sub Button_Reset_ENG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Reset_ENG.Click
        ResetEng()
    End Sub
    Private Sub Button_Create_ENG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Create_ENG.Click
        ' MGR and MMO go into the header in kilograms, so both must be numbers before a file is
        ' chosen and opened.
        If Not IsNumeric(TextBox_ENG_MGR.Text) Or Not IsNumeric(TextBox_ENG_MMO.Text) Then
            MsgBox("GRAIN WEIGHT AND MOTOR WEIGHT MUST BE NUMBERS", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ENG")
            Exit Sub
        End If
        ' CreateDirectory does nothing if ENGINES already exists, so the dialog always opens on a
        ' folder that exists.
        Directory.CreateDirectory(Directory.GetCurrentDirectory() & "\ENGINES")
        saveFileDialog1.InitialDirectory = Directory.GetCurrentDirectory() & "\ENGINES"
        saveFileDialog1.Filter = "ENG Files (*.eng*)|*.eng"
        If saveFileDialog1.ShowDialog = DialogResult.OK Then
            ' The writer opens in append mode with Windows-1252, so choosing an existing file adds
            ' another complete block after its contents instead of replacing them.
            sw = My.Computer.FileSystem.OpenTextFileWriter(saveFileDialog1.FileName, True, System.Text.Encoding.GetEncoding("Windows-1252"))
            SaveString = ""
            ReDim temp_string_array(-1)
            ' The file opens with a bare ";" comment line. Each non-empty notes line follows as a
            ' ";" comment, and blank notes lines are skipped.
            SaveString = ";"
            sw.WriteLine(SaveString)
            temp_string_array = TextBox_ENG_NOTES.Lines
            For i = 0 To UBound(temp_string_array) Step +1
                If temp_string_array(i) <> "" Then
                    SaveString = ";" & temp_string_array(i)
                    sw.WriteLine(SaveString)
                    'PRINT
                End If
            Next
            ' Header order is code, diameter, length, delays, MGR and MMO converted from grams to
            ' kilograms, then manufacturer.
            SaveString = TextBox_ENG_CODE.Text & " " & TextBox_ENG_DIAMETER.Text & " " & TextBox_ENG_LENGTH.Text & " " & TextBox_ENG_DELAYS.Text & " " & (CDbl(TextBox_ENG_MGR.Text) / 1000).ToString & " " & (CDbl(TextBox_ENG_MMO.Text) / 1000).ToString & " " & TextBox_ENG_MAN.Text
            ' Example: MGR 125 and MMO 310 are written as 0.125 and 0.31 in the header.
            sw.WriteLine(SaveString)
            ReDim temp_string_array(-1)
            temp_string_array = TextBox_ENG_DATA.Lines
            ' Writes the time/thrust lines exactly as they stand in the data box, skipping blank
            ' lines such as the one left by the final CR LF.
            For i = 0 To UBound(temp_string_array) Step +1
                If temp_string_array(i) <> "" Then
                    SaveString = temp_string_array(i)
                    sw.WriteLine(SaveString)
                    'PRINT
                End If
            Next
            ' A closing ";" line ends the block. Close errors are swallowed, so a failed close
            ' shows no message.
            SaveString = ";"
            sw.WriteLine(SaveString)
            Try
                sw.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub Button_DFT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_DFT.Click
        ' N counts array_counter + 1 samples, and data is sized to match because a VB array bound
        ' is the top index. The copy loop fills only indices 0 to array_counter - 1, so the last
        ' element stays zero.
        Dim N As UInteger = array_counter + 1
        Dim fs As Double = 500
        Dim padLength As UInteger
        ' The window type is looked up by name in the DSPLib enum, so a name it does not define
        ' throws here.
        Dim win As DSP.Window.Type = [Enum].Parse(GetType(DSP.Window.Type), "HFT95")

        padLength = 4096

        Dim data((array_counter)) As Double

        For i As Integer = 0 To array_counter - 1 Step +1
            data(i) = dft_data(i)
        Next


        'Apply desired windowing function to time-domain data:
        Dim windowCoefficients() As Double = Window.Coefficients(win, N)
        Dim win_data() As Double = DSP.Math.Multiply(data, windowCoefficients)

        'Passed to the DFT:
        Dim cf As Double = Window.ScaleFactor.Signal(windowCoefficients)

        Dim dftCalc As New DFT
        ' The transform is set up for N input samples with padLength as the zero-padding length,
        ' which gives finer bin spacing without adding information.
        dftCalc.Initialize(N, padLength, False)

        Dim spectrum() As Numerics.Complex
        spectrum = dftCalc.Execute(win_data)

        'Prepare Arguments for Final Plot; Spectral Magnitude
        Dim ScaleFactor As Double = cf
        Dim yMag() As Double = ConvertComplex.ToMagnitude(spectrum)
        yMag = DSP.Math.Multiply(yMag, ScaleFactor) 'SCALE THE MAGNITUDE PRIOR TO PLOT

        Dim PlotWrapper1 As PlotWrapper.Plot = New PlotWrapper.Plot("TEST DFT Magnitude", "DFT Bin", "Magnitude")
        ' The first plot shows the scaled magnitude against bin index only.
        PlotWrapper1.PlotData(yMag)
        PlotWrapper1.Show()

        ' The frequency axis assumes the fixed 500 Hz sample rate set in fs, so a different
        ' acquisition rate would mislabel it.
        Dim frqSpan() As Double = dftCalc.FrequencySpan(fs) 'Get frequency span

        Dim ydb() As Double = DSP.ConvertComplex.ToMagnitude(spectrum)
        ydb = DSP.Math.Multiply(ydb, ScaleFactor) 'SCALE THE MAGNITUDE PRIOR TO PLOT
        ' The second plot converts the same scaled magnitude to dBV and plots it against frequency
        ' in Hz.
        ydb = DSP.ConvertMagnitude.ToMagnitudeDBV(ydb)


        Dim PlotWrapper2 As PlotWrapper.Plot = New PlotWrapper.Plot("TEST DFT Log Magnitude ", "Frequency (Hz)", "Magnitude (dB)")
        PlotWrapper2.PlotData(frqSpan, ydb)
        PlotWrapper2.Show()

    End Sub
#Region "PAO"
    'THREAD DEL STREAMWRITER
    Sub ProgressBarIncrease()
        ' Increments by one but stops at Maximum, so extra calls cannot throw an out-of-range
        ' error.
        If ProgressBar_Main.Value < ProgressBar_Main.Maximum Then
            ProgressBar_Main.Value = ProgressBar_Main.Value + 1
        End If
    End Sub
    Sub PortDataReceived1()
        ' Every received packet is kept in inbuffer, ending in CR LF, whatever kind of line it is.
        inbuffer = inbuffer & System.Text.Encoding.ASCII.GetString(TempBuffer) & Chr(13) + Chr(10)
        line = System.Text.Encoding.ASCII.GetString(TempBuffer)
        ' A line starting with an apostrophe is only acknowledged: in download mode the report 0,
        ' 255 is sent back to the HID device, and nothing is parsed.
        If Strings.Left(line, 1) = "'" Then
            If RadioButton_DL_Data.Checked Then
                BufferOut(0) = 0
                BufferOut(1) = 255
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            End If
        Else

            ' The split must give at least six fields. The shift moves fields 0 to 4 into CH(1) to
            ' CH(5), drops the last field, and puts the line counter in CH(0).
            CH = line.Split(StringSeparators, StringSplitOptions.None)
            For i = 5 To 1 Step +-1
                CH(i) = CH(i - 1)
            Next i
            CH(0) = counter.ToString
            ' info_ok becomes 1 only after the two header lines, so scaling applies only to data
            ' lines.
            If info_ok = 1 Then
                'REAL TIME VIEW

                If RadioButton_Real_Time.Checked Then
                    Try
                        ' In real-time mode the raw, unscaled fields go to the log before the
                        ' conversions below overwrite CH.
                        sw.WriteLine(CH(1) & ";" & CH(2) & ";" & CH(3) & ";" & CH(4) & ";" & CH(5) & ";")
                    Catch ex As Exception
                        MsgBox("THE temp.log FILE CAN NOT BE OPENED.", vbOKOnly, "TEMP.LOG")
                    End Try
                End If
                'COEFICIENTES PARA OBTENER N Y EL LA TEMP
                coefa = TextBox_CoefA.Text
                coefb = TextBox_CoefB.Text
                coefc = TextBox_CoefC.Text
                coeft = TextBox_CoefT.Text
                'VEZNAS
                If vezna_counter = 50 Then
                    ' Uses the raw CH(2) before it is scaled. For example, raw 20000 with coefa
                    ' 0.5 gives 10.0000.
                    vezna = Round(Double.Parse(CH(2)) * coefa / 1000, 4)
                    Label_weight.Text = vezna.ToString("F4")
                    vezna_counter = 0
                End If
                vezna_counter = vezna_counter + 1
                'NEWTON FIRST THRUST CELL N
                temp = Double.Parse(CH(2)) * coefa * 0.00980665
                CH(2) = Round(temp, 2).ToString()
                'NEWTON SECOND THRUST CELL N
                temp = Double.Parse(CH(3)) * coefb * 0.00980665
                CH(3) = Round(temp, 2).ToString()
                'TEMP GRADOS ESCALA
                temp = Double.Parse(CH(4)) * coefc + coeft
                CH(4) = Round(temp, 2).ToString()
                'BAR ESCALA, SMALL CENTISIMAL
                temp = Double.Parse(CH(5)) / coeft
                CH(5) = Round(temp, 2).ToString()
                'UPDATE DATA
                dt.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))
                ' Repeats the row just added to dt as a semicolon-separated line in outbuffer.
                outbuffer = outbuffer & dt.Rows(dt.Rows.Count - 1).Item(0).ToString & ";" & dt.Rows(dt.Rows.Count - 1).Item(1).ToString & ";" & dt.Rows(dt.Rows.Count - 1).Item(2).ToString & ";" & dt.Rows(dt.Rows.Count - 1).Item(3).ToString & ";" & dt.Rows(dt.Rows.Count - 1).Item(4).ToString & ";" & dt.Rows(dt.Rows.Count - 1).Item(5).ToString & Environment.NewLine
            End If
            'START
            If counter = 0 And info_ok = 0 Then
                coefa = Double.Parse(CH(2))
                coefb = Double.Parse(CH(3))
                coefc = Double.Parse(CH(4))
                coeft = Double.Parse(CH(5))
                If TextBox_CoefA.Text = "" Then
                    TextBox_CoefA.Text = coefa.ToString
                End If
                If TextBox_CoefB.Text = "" Then
                    TextBox_CoefB.Text = coefb.ToString
                End If
                If TextBox_CoefC.Text = "" Then
                    TextBox_CoefC.Text = coefc.ToString
                End If
                If TextBox_CoefT.Text = "" Then
                    TextBox_CoefT.Text = coeft.ToString
                End If

                If RadioButton_Real_Time.Checked Then
                    Try
                        sw.WriteLine("CH_Coef;" & TextBox_CoefA.Text & ";" & TextBox_CoefB.Text & ";" & TextBox_CoefC.Text & ";" & TextBox_CoefT.Text & ";")
                    Catch ex As Exception
                        MsgBox("THE temp.log FILE CAN NOT BE OPENED.", vbOKOnly, "TEMP.LOG")
                    End Try
                End If
            End If
            'SECOND, READ TEST ID NAME
            If counter = 1 And info_ok = 0 Then
                If TextBox_Name.Text = "" Then
                    TextBox_Name.Text = CH(2)
                End If
                If TextBox_Test_Number.Text = "" Then
                    TextBox_Test_Number.Text = CH(3)
                End If
                If TextBox_Mgr.Text = "" Then
                    TextBox_Mgr.Text = CH(4)
                End If
                If TextBox_Tiggering_port.Text = "" Then
                    TextBox_Tiggering_port.Text = CH(5)
                End If
                counter = 0
                info_ok = 1
                'REAL TIME VIEW
                If RadioButton_Real_Time.Checked Then
                    Try
                        sw.WriteLine("Info;" & TextBox_Name.Text & ";" & TextBox_Test_Number.Text & ";" & TextBox_Mgr.Text & ";" & TextBox_Tiggering_port.Text & ";")
                    Catch ex As Exception
                        MsgBox("THE temp.log FILE CAN NOT BE OPENED.", vbOKOnly, "TEMP.LOG")
                    End Try
                End If
            End If
            counter = counter + 1
            ' DataReceived is set for every line that is not an apostrophe line. In download mode
            ' each such line is then acknowledged with the same HID report.
            DataReceived = 1
            If RadioButton_DL_Data.Checked Then
                BufferOut(0) = 0
                BufferOut(1) = 255
                HIDDLLInterface.hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            End If
        End If

    End Sub
    ''' <summary>
    ''' Delegate for a method that takes one string, the form a cross-thread Invoke of a text update
    ''' needs.
    ''' </summary>
    Public Delegate Sub SetTextCallback(ByVal text As String)
#End Region
End Class
