' These handlers run the main form: they send commands to the thrust stand over HID, load and save
' data files, capture the window as an image and step through calibration. Each device command is
' a BufferOut packet with byte 0 set to 0 and the command code in byte 1, sent by hidWriteEx to
' VendorID1 and ProductID1. The text "STOP" on Button_Apply marks a running download, real-time
' session or calibration. STOP, Clear and Reset share the form fields apply_button, sw, counter,
' info_ok, dt and the per-channel min/max trackers, and put them back to their start values.
' Calibration is a chain, OFFSET then TARE then GROSS then NET: each ticked box sends its command
' and shows the next box with a red lamp. Open replays a saved text file line by line through
' PortDataReceived1, and Save writes its lines so that Open either skips them or replays them.
Imports System.IO
Imports System.Text
Imports System.Drawing.Imaging
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading
Imports DSPLib

Imports HIDDLLInterface

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'BUTTON APPLY PRESSED
    Private Sub Button_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Apply.Click

        'STOP BUTTON PRESSED
        If Button_Apply.Text = "STOP" Then

            ' "STOP" is set by the download, real-time and calibration branches, so this one path
            ' ends any of them: it clears apply_button and then sends command 254 to the device.
            apply_button = 0

            ' Every packet in this file is built this way: byte 0 of BufferOut is 0 and byte 1
            ' carries the command, then hidWriteEx sends BufferOut.
            BufferOut(0) = 0
            BufferOut(1) = 254
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))

            Button_Apply.Text = "APPLY"
            ' sw is the temp.log writer, and only the real-time branch opens it; after a download
            ' or calibration it may be unset or already closed, and the empty Catch lets Close
            ' fail quietly in those cases.
            Try
                sw.Close()
            Catch ex As Exception
            End Try

            ' A download collects its text in inbuffer and outbuffer while it runs, and the text
            ' boxes only get that text when the user stops it.
            If RadioButton_DL_Data.Checked Then
                ProgressBar_Main.Visible = False
                TextBox_Input.Text = inbuffer
                TextBox_Output.Text = outbuffer
            End If

            RadioButton_Off_Line.Checked = True


            Exit Sub
        End If

        ' Every device branch below needs Button_GLCD_THRUST_STAND to be green; with any other
        ' colour, Apply does nothing apart from the STOP path above.
        If Button_GLCD_THRUST_STAND.BackColor = Color.Green Then

            If RadioButton_DL_Data.Checked Then
                ' Only the first ticked memory box counts, checked in the order MEM1, MEM2, MEM3;
                ' the three branches differ only in the command byte, 2, 3 or 4. With none ticked,
                ' the handler falls through to the checks below.
                If CheckBox_DL_MEM1.Checked Then
                    Button_Apply.Text = "STOP"
                    ' The progress bar maximum is 8163; the buffers and incounter are reset so a
                    ' new download starts from empty text and a zero count.
                    ProgressBar_Main.Maximum = 8163
                    ProgressBar_Main.Value = 0
                    ProgressBar_Main.Visible = True
                    inbuffer = ""
                    outbuffer = ""
                    incounter = 0
                    apply_button = 1
                    BufferOut(0) = 0
                    BufferOut(1) = 2
                    hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    ' The handler returns at once with the button left on STOP, so the next press
                    ' takes the STOP path.
                    Exit Sub

                ElseIf CheckBox_DL_MEM2.Checked Then
                    Button_Apply.Text = "STOP"
                    ProgressBar_Main.Maximum = 8163
                    ProgressBar_Main.Value = 0
                    ProgressBar_Main.Visible = True
                    inbuffer = ""
                    outbuffer = ""
                    incounter = 0
                    apply_button = 1
                    BufferOut(0) = 0
                    BufferOut(1) = 3
                    hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    Exit Sub

                ElseIf CheckBox_DL_MEM3.Checked Then
                    Button_Apply.Text = "STOP"
                    ProgressBar_Main.Maximum = 8163
                    ProgressBar_Main.Value = 0
                    ProgressBar_Main.Visible = True
                    inbuffer = ""
                    outbuffer = ""
                    incounter = 0
                    apply_button = 1
                    BufferOut(0) = 0
                    BufferOut(1) = 4
                    hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    Exit Sub

                End If
            End If
        End If

        If Button_GLCD_THRUST_STAND.BackColor = Color.Green Then

            ' Real-time mode sends command 5, zeroes vezna_counter, shows the weight label as
            ' 0000.0000 and then opens temp.log.
            If RadioButton_Real_Time.Checked Then
                Button_Apply.Text = "STOP"

                vezna_counter = 0
                apply_button = 1

                BufferOut(0) = 0
                BufferOut(1) = 5
                hidWriteEx(VendorID1, ProductID1, BufferOut(0))

                Label_weight.Text = "0000.0000"

                Label_weight.Visible = True

                Try
                    ' The True argument opens temp.log for appending, so it keeps earlier
                    ' sessions; if opening fails, only a message is shown, the device has already
                    ' been started and sw is not reassigned.
                    sw = My.Computer.FileSystem.OpenTextFileWriter(Directory.GetCurrentDirectory + "\temp.log", True)
                Catch ex As Exception
                    MsgBox("THE temp.log FILE CAN NOT BE OPENED.", , "TEMP.LOG")
                End Try

                Exit Sub
            End If
        End If
        If Button_GLCD_THRUST_STAND.BackColor = Color.Green Then

            If RadioButton_FORMAT.Checked Then

                ' Format asks for confirmation first; choosing No sends nothing and just leaves
                ' the handler.
                If MsgBox("ATTENTION ALL MEMORY DATA WILL BE DELETED", vbYesNo + vbExclamation, "FORMAT") = vbYes Then
                    apply_button = 1
                    BufferOut(0) = 0
                    BufferOut(1) = 1
                    hidWriteEx(VendorID1, ProductID1, BufferOut(0))
                    ' The wait cursor and the modal Form_MSG dialog keep the user on that dialog
                    ' until it closes, and the default cursor comes back afterwards.
                    Cursor.Current = Cursors.WaitCursor
                    Form_MSG.StartPosition = FormStartPosition.CenterParent
                    Form_MSG.ShowDialog()
                    Form_MSG.BringToFront()
                    Cursor.Current = Cursors.Default
                End If

                Exit Sub
            End If
        End If
        If Button_GLCD_THRUST_STAND.BackColor = Color.Green Then

            ' Calibration first hides every step control and lamp, then shows only the OFFSET box
            ' with a red lamp; no packet is sent here, and the CheckedChanged handlers further
            ' down carry the sequence on.
            If RadioButton_CALIBRATION.Checked Then
                CheckBox_OFFSET.Visible = False
                CheckBox_TARE.Visible = False
                CheckBox_GROSS.Visible = False
                CheckBox_NET.Visible = False
                CheckBox_KG_GR.Visible = False
                TextBox_CAL_WEIGHT.Visible = False

                OvalShape1.Visible = False
                OvalShape2.Visible = False
                OvalShape3.Visible = False
                OvalShape4.Visible = False

                Button_Apply.Text = "STOP"

                ' OFFSET is unchecked before it is shown, so a box left ticked from an earlier run
                ' must be ticked again, and ticking it is what sends its command.
                CheckBox_OFFSET.Checked = False
                CheckBox_OFFSET.Visible = True

                OvalShape1.BackColor = Color.Red
                OvalShape1.Visible = True

            Else

            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' The whole file is built in SaveString and written only if the dialog returns OK. Header and
    ''' notes lines start with an apostrophe, so Button_Open skips them; the CH_Coef and Info lines
    ''' and the copied input lines have none, so Open feeds them to PortDataReceived1.
    ''' </summary>
    Private Sub Button_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save.Click

        SaveString = "'*****************************************************************************" + vbCrLf + _
                     "'**************************** GARVEVEL APP v.1.05 ***************************" + vbCrLf + _
                     "'                                                                           **" + vbCrLf + _
                     "'    GARVEVEL APP - SMALL THRUST STAND                                     **" + vbCrLf + _
                     "'    Copyright (C) <2014>  <JANE ROE>" + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "'" + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "'    This program is free software: you can redistribute it and/or modify   **" + vbCrLf + _
                     "'    it under the terms of the GNU General Public License as published by   **" + vbCrLf + _
                     "'    the Free Software Foundation, either version 3 of the License, or      **" + vbCrLf + _
                     "'    (at your option) any later version." + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "'" + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "'    This program is distributed in the hope that it will be useful,        **" + vbCrLf + _
                     "'    but WITHOUT ANY WARRANTY; without even the implied warranty of         **" + vbCrLf + _
                     "'    MERCHANTABILITY or FITNESS FOR A PARTICULAR PURPOSE.  See the          **" + vbCrLf + _
                     "'    GNU General Public License for more details.                           **" + vbCrLf + _
                     "'" + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "'    You should have received a copy of the GNU General Public License      **" + vbCrLf + _
                     "'    along with this program.  If not, see <http://www.gnu.org/licenses/>.  **" + vbCrLf + _
                     "'" + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "' JANE ROE" + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "' jane.roe@mail.example " + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + " " + vbTab + "    **" + vbCrLf + _
                     "' www.thruststand.example " + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "' www.blog.thruststand.example " + vbTab + vbTab + vbTab + vbTab + vbTab + vbTab + "    **" + vbCrLf + _
                     "'*****************************************************************************" + vbCrLf + _
                     "'*****************************************************************************" + vbCrLf + _
                     "'" + vbCrLf + _
                     "'" + vbCrLf

        SaveString = SaveString + "'*****************************************************************************" + vbCrLf + _
                                  "'*********************************** DEVICE **********************************" + vbCrLf + _
                                  "'SMALL THRUST STAND" + vbCrLf + _
                                  "'*****************************************************************************" + vbCrLf + _
                                  "'*********************************** INPUT DATA ******************************" + vbCrLf

        ' Each notes line gets an apostrophe in front, so even an empty notes line is written as a
        ' comment line and never as a blank line.
        temp_string_array = TextBox_Notes.Lines

        For i = 0 To UBound(temp_string_array)
            SaveString = SaveString + "'" + temp_string_array(i) + vbCrLf
        Next i

        ' Coefficients and info are written as semicolon-separated fields with a trailing
        ' semicolon, for example CH_Coef;a;b;c;t; followed by a line break.
        SaveString = SaveString + "CH_Coef;" + TextBox_CoefA.Text + ";" + TextBox_CoefB.Text + ";" + TextBox_CoefC.Text + ";" + TextBox_CoefT.Text + ";" + vbCrLf
        SaveString = SaveString + "Info;" + TextBox_Name.Text + ";" + TextBox_Test_Number.Text + ";" + TextBox_Mgr.Text + ";" + TextBox_Tiggering_port.Text + ";" + vbCrLf


        ' Apostrophe lines are dropped, the first two remaining lines are skipped through counter,
        ' and the loop stops before the last array element. Example: the lines 'x, A, B, C, D and
        ' an empty last line write only C and D.
        temp_string_array = TextBox_Input.Lines
        ' counter is a form field that Clear, Reset and Open also reset, so it must start from 0
        ' here.
        counter = 0

        For i = 0 To UBound(temp_string_array) - 1
            If Strings.Left(temp_string_array(i), 1) <> "'" Then
                If counter > 1 Then
                    SaveString = SaveString + temp_string_array(i) + vbCrLf
                End If

                counter = counter + 1
            End If
        Next i

        SaveString = SaveString + "'*********************************** END OF DATA *****************************" + vbCrLf + _
                                  "'*****************************************************************************"

        ' The filter lists .txt files, and WriteAllText with False replaces any existing file of
        ' the chosen name.
        saveFileDialog1.InitialDirectory = Directory.GetCurrentDirectory

        saveFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

        If saveFileDialog1.ShowDialog() = DialogResult.OK Then
            My.Computer.FileSystem.WriteAllText(saveFileDialog1.FileName, SaveString, False)
        End If

    End Sub

    'CLEAR INPUT/OUTPUT
    Private Sub Button_Clear_Input_output_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Clear_Input_output.Click

        ' Clear throws away only data and plots: the log writer, dt, both text boxes, the chart
        ' areas and the range trackers; names, coefficients and notes are kept.
        If MsgBox("ATTENTION INPUT/OUTPUT DATA WILL BE LOST", vbYesNo + vbExclamation, "RESET") = vbYes Then

            dt.Clear()
            TextBox_Output.Clear()
            TextBox_Input.Clear()

            HideLabels()

            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = False

            Try
                sw.Close()
            Catch ex As Exception
            End Try


            counter = 0
            info_ok = 0

            ' Each channel's minimum starts at +1e10 and its maximum at -1e10, so the minimum
            ' starts above and the maximum below any reading inside that range.
            CH2_live_y_min = 1.0E+10
            CH2_live_y_max = -1.0E+10
            CH2_live_y_min_abs = 1.0E+10
            CH2_live_y_max_abs = -1.0E+10

            CH3_live_y_min = 1.0E+10
            CH3_live_y_max = -1.0E+10
            CH3_live_y_min_abs = 1.0E+10
            CH3_live_y_max_abs = -1.0E+10

            CH4_live_y_min = 1.0E+10
            CH4_live_y_max = -1.0E+10
            CH4_live_y_min_abs = 1.0E+10
            CH4_live_y_max_abs = -1.0E+10

            CH5_live_y_min = 1.0E+10
            CH5_live_y_max = -1.0E+10
            CH5_live_y_min_abs = 1.0E+10
            CH5_live_y_max_abs = -1.0E+10

        End If

    End Sub

    'OPEN FILE DATALOGGER
    Private Sub Button_Open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Open.Click
        Dim objReader As System.IO.StreamReader

        ' With OkOnly the message box can only return OK, so any text in either box ends the
        ' handler; the user has to clear the boxes before opening a file.
        If (TextBox_Input.Text <> "") Or (TextBox_Output.Text <> "") Then
            If (MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok) Then
                Exit Sub
            End If
        End If

        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

        ' counter, info_ok and dt are reset and Button_DFT is disabled before the dialog opens, so
        ' they stay that way even if the dialog is cancelled.
        counter = 0
        info_ok = 0

        dt.Clear()

        Button_DFT.Enabled = False

        Try
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                RadioButton_Real_Time.Checked = False
                RadioButton_Off_Line.Checked = True

                objReader = New System.IO.StreamReader(OpenFileDialog1.FileName)
                ' The file is read in full once only to count its lines for the progress bar
                ' maximum, and objReader then reads it again line by line.
                linecount = System.IO.File.ReadAllLines(OpenFileDialog1.FileName).Length

                ' An empty file shows a message and returns before anything is parsed, and
                ' Button_Plot is enabled on this path.
                If linecount = 0 Then
                    MsgBox("FILE IS EMPTY", MsgBoxStyle.OkOnly, "ERROR")
                    Button_Plot.Enabled = True
                    Exit Sub
                End If

                ProgressBar_Main.Maximum = linecount
                ProgressBar_Main.Value = 0
                ProgressBar_Main.Visible = True

                inbuffer = ""
                outbuffer = ""

                ' line starts as a non-empty apostrophe string so the loop is entered and the
                ' first pass just reads the first real line. The loop ends at the first empty line
                ' or at end of file, because ReadLine then returns Nothing and VB compares Nothing
                ' as equal to an empty string.
                line = "''''"
                Do While line <> ""
                    ' DoEvents keeps the window painting during long files, but it also lets other
                    ' handlers run in the middle of the load.
                    System.Windows.Forms.Application.DoEvents()
                    ' Lines starting with an apostrophe are skipped; every other line is copied as
                    ' ASCII bytes into TempBuffer and handed to PortDataReceived1.
                    If Strings.Left(line, 1) <> "'" Then
                        TempBuffer = System.Text.Encoding.ASCII.GetBytes(line)
                        PortDataReceived1()
                        line = objReader.ReadLine()
                        ProgressBarIncrease()
                    Else
                        line = objReader.ReadLine()
                        ProgressBarIncrease()
                    End If
                Loop

                objReader.Close()

                ProgressBar_Main.Visible = False

                ' The text boxes are filled only once the whole file has been read.
                TextBox_Input.Text = inbuffer
                TextBox_Output.Text = outbuffer

            End If
        Catch ex As Exception
            MsgBox("THE FILE COULD NOT BE OPENED" + vbCrLf + "Error message:" + vbCrLf + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "ERROR")
        End Try

    End Sub

    'SAVE SCREENSHOT AS PNG FILE
    Private Sub Button_Image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Image.Click
        ' The bitmap has the form's outer size and is filled from the screen at the form's
        ' position, so whatever is on screen there is captured, including any window lying on top.
        Dim myBmp As New Bitmap(Me.Width, Me.Height, PixelFormat.Format32bppArgb)
        Dim myGraphics As Graphics = Graphics.FromImage(myBmp)
        myGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)

        ' Date and time parts are not zero-padded, so minute 7 appears as _7_; two captures in the
        ' same second get the same name and the second replaces the first.
        myBmp.Save(Directory.GetCurrentDirectory + "/GLCD_THRUST_STAND_" + _
                         CStr(DateTime.Now.Year) + "_" + _
                         CStr(DateTime.Now.Month) + "_" + _
                         CStr(DateTime.Now.Day) + "_" + _
                         CStr(DateTime.Now.Hour) + "_" + _
                         CStr(DateTime.Now.Minute) + "_" + _
                         CStr(DateTime.Now.Second) + ".png", _
                         ImageFormat.Png)

        ' Open explorer to the current directory
        System.Diagnostics.Process.Start("explorer.exe", Directory.GetCurrentDirectory)
    End Sub

    ''' <summary>
    ''' The stand button only warns here, when it is green and either text box holds data; nothing
    ''' else happens in this handler.
    ''' </summary>
    Private Sub Button_GLCD_THRUST_STAND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GLCD_THRUST_STAND.Click

        If Button_GLCD_THRUST_STAND.BackColor = Color.Green Then
            If (TextBox_Input.Text <> "") Or (TextBox_Output.Text <> "") Then
                If (MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok) Then
                    Exit Sub
                End If
            End If
        End If
    End Sub

    'BUTTON RESET
    Private Sub Button_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Reset.Click

        ' Reset puts the form back to its starting state: it stops any run on the device, clears
        ' charts, series, dt, text, mode and grid boxes, and resets the flags and range trackers.
        If MsgBox("ATTENTION ALL DATA WILL BE LOST", vbYesNo + vbExclamation, "RESET") = vbYes Then

            ' A running session or download is stopped on the stand too, as STOP does.
            If Button_Apply.Text = "STOP" Then
                BufferOut(0) = 0
                BufferOut(1) = 254
                hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            End If
            Button_Apply.Text = "APPLY"

            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = False

            Chart1.Series("START_CHA").Points.Clear()
            Chart1.Series("END_CHA").Points.Clear()

            dt.Clear()

            Try
                sw.Close()
            Catch ex As Exception
            End Try

            'CLEAR DATA LABELS
            Chart1.Series("THRUST").Points.Clear()
            Chart1.Series("CHB").Points.Clear()
            Chart1.Series("PRESSURE").Points.Clear()
            Chart1.Series("CHT").Points.Clear()

            counter = 0
            info_ok = 0

            ' All four channel boxes are cleared here and CHA is ticked again at the very end, so
            ' CHA ends up as the only selected channel.
            CheckBox_CHB.Checked = False
            CheckBox_CHA.Checked = False
            CheckBox_CHC.Checked = False
            CheckBox_CHT.Checked = False

            'CLEAR INPUT/OUTPUT
            TextBox_Input.Clear()
            TextBox_Output.Clear()

            ' All three mode radios are cleared, so Apply has no mode until the user picks one
            ' again.
            RadioButton_DL_Data.Checked = False
            RadioButton_Off_Line.Checked = False
            RadioButton_Real_Time.Checked = False

            TextBox_Name.Clear()
            TextBox_Test_Number.Clear()
            TextBox_Tiggering_port.Clear()
            TextBox_Mgr.Clear()

            TextBox_CoefA.Clear()
            TextBox_CoefB.Clear()
            TextBox_CoefC.Clear()
            TextBox_CoefT.Clear()

            TextBox_Notes.Clear()

            TextBox_Xmin.Clear()
            TextBox_Xmax.Clear()

            TextBox_Ymin.Clear()
            TextBox_Ymax.Clear()

            ' The grid boxes react only to MouseClick, so unchecking them from code here does not
            ' change the chart grids.
            CheckBox_X_MagorGrid.Checked = False
            CheckBox_X_MinorGrid.Checked = False
            CheckBox_Y_MagorGrid.Checked = False
            CheckBox_Y_MinorGrid.Checked = False

            HideLabels()

            Chart1.ChartAreas("CHA").Visible = False
            Chart1.ChartAreas("CHB").Visible = False
            Chart1.ChartAreas("CHC").Visible = False
            Chart1.ChartAreas("CHT").Visible = False

            ' apply_button and realtime go back to 0, and so does vezna_counter further down.
            apply_button = 0
            realtime = 0

            CH2_live_y_min = 1.0E+10
            CH2_live_y_max = -1.0E+10
            CH2_live_y_min_abs = 1.0E+10
            CH2_live_y_max_abs = -1.0E+10

            CH3_live_y_min = 1.0E+10
            CH3_live_y_max = -1.0E+10
            CH3_live_y_min_abs = 1.0E+10
            CH3_live_y_max_abs = -1.0E+10

            CH4_live_y_min = 1.0E+10
            CH4_live_y_max = -1.0E+10
            CH4_live_y_min_abs = 1.0E+10
            CH4_live_y_max_abs = -1.0E+10

            CH5_live_y_min = 1.0E+10
            CH5_live_y_max = -1.0E+10
            CH5_live_y_min_abs = 1.0E+10
            CH5_live_y_max_abs = -1.0E+10


            vezna_counter = 0

            Button_DFT.Enabled = False

            CheckBox_CHA.Checked = True

        End If
    End Sub

    'MAIN PLOT
    Private Sub Button_Plot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Plot.Click

        ' realtime is set before plotting so the flag matches the routine chosen: Real Time picks
        ' PlotRealTime and any other mode picks PlotOffLine.
        If RadioButton_Real_Time.Checked Then
            realtime = 1
            PlotRealTime()
        Else
            realtime = 0
            PlotOffLine()
        End If

    End Sub


    ''' <summary>
    ''' Leaving calibration hides every step control, the lamps, both labels and the weight box;
    ''' entering it shows only Label2, and the steps appear when Apply is pressed.
    ''' </summary>
    Private Sub RadioButton_CALIBRATION_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_CALIBRATION.CheckedChanged

        If RadioButton_CALIBRATION.Checked = False Then
            CheckBox_OFFSET.Visible = False
            CheckBox_TARE.Visible = False
            CheckBox_GROSS.Visible = False
            CheckBox_NET.Visible = False
            CheckBox_KG_GR.Visible = False
            Label_weight.Visible = False
            Label2.Visible = False
            TextBox_CAL_WEIGHT.Visible = False

            OvalShape1.Visible = False
            OvalShape2.Visible = False
            OvalShape3.Visible = False
            OvalShape4.Visible = False

        End If

        If RadioButton_CALIBRATION.Checked Then

            Label2.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Ticking OFFSET sends command 6, waits 500 ms on the UI thread, turns lamp 1 green and shows
    ''' TARE with a red lamp 2. Unticking does nothing, which is why each next box is set False
    ''' before it is shown.
    ''' </summary>
    Private Sub CheckBox_OFFSET_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_OFFSET.CheckedChanged

        If CheckBox_OFFSET.Checked Then

            BufferOut(0) = 0
            BufferOut(1) = 6
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(500)

            OvalShape1.BackColor = Color.Green
            CheckBox_TARE.Checked = False
            CheckBox_TARE.Visible = True

            OvalShape2.BackColor = Color.Red
            OvalShape2.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' TARE repeats the OFFSET pattern with command 7 and moves on to GROSS and lamp 3.
    ''' </summary>
    Private Sub CheckBox_TARE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_TARE.CheckedChanged

        If CheckBox_TARE.Checked Then

            BufferOut(0) = 0
            BufferOut(1) = 7
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(500)

            OvalShape2.BackColor = Color.Green
            CheckBox_GROSS.Checked = False
            CheckBox_GROSS.Visible = True

            OvalShape3.BackColor = Color.Red
            OvalShape3.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' GROSS sends command 8 and opens the last step: NET with a red lamp 4, the weight box preset
    ''' to 1 and the unit box unticked.
    ''' </summary>
    Private Sub CheckBox_GROSS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_GROSS.CheckedChanged

        If CheckBox_GROSS.Checked Then

            BufferOut(0) = 0
            BufferOut(1) = 8
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(500)

            OvalShape3.BackColor = Color.Green
            CheckBox_NET.Checked = False
            CheckBox_NET.Visible = True

            OvalShape4.BackColor = Color.Red
            OvalShape4.Visible = True

            TextBox_CAL_WEIGHT.Text = "1"
            TextBox_CAL_WEIGHT.Visible = True
            CheckBox_KG_GR.Visible = True
            CheckBox_KG_GR.Checked = False

        End If
    End Sub

    Private Sub CheckBox_NET_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_NET.CheckedChanged

        If CheckBox_NET.Checked Then

            ' The weight goes out in one byte, so text that is not a whole number from 0 to 255
            ' is refused before the first packet, and NET can be ticked again.
            If Not Integer.TryParse(TextBox_CAL_WEIGHT.Text, weight) OrElse weight < 0 OrElse weight > 255 Then
                MsgBox("THE WEIGHT MUST BE A WHOLE NUMBER FROM 0 TO 255", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "CALIBRATION")
                CheckBox_NET.Checked = False
                Exit Sub
            End If

            ' NET sends two packets 500 ms apart: first 9, or 99 when CheckBox_KG_GR is ticked,
            ' then the weight itself in byte 1. Example: weight 1 with the box unticked sends 9
            ' and then 1.
            BufferOut(0) = 0

            If CheckBox_KG_GR.Checked = False Then
                BufferOut(1) = 9
            Else
                BufferOut(1) = 99
            End If

            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(500)

            BufferOut(0) = 0
            BufferOut(1) = weight
            hidWriteEx(VendorID1, ProductID1, BufferOut(0))
            Thread.Sleep(500)

            ' Lamp 4 turns green and the button goes back to APPLY, which ends the STOP state that
            ' the calibration branch set; the step boxes stay visible.
            OvalShape4.BackColor = Color.Green

            Button_Apply.Text = "APPLY"

        End If
    End Sub

#Region "CHECK BOX GRID"
    'CHART CHECK BOX X GRID
    Private Sub CheckBox_X_MagorGrid_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox_X_MagorGrid.MouseClick

        ' Each grid box sets the same axis grid on all four chart areas, CHA, CHB, CHC and CHT, at
        ' once.
        If CheckBox_X_MagorGrid.Checked Then
            Chart1.ChartAreas("CHA").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisX.MajorGrid.Enabled = True
        Else
            Chart1.ChartAreas("CHA").AxisX.MajorGrid.Enabled = False
            Chart1.ChartAreas("CHB").AxisX.MajorGrid.Enabled = False
            Chart1.ChartAreas("CHC").AxisX.MajorGrid.Enabled = False
            Chart1.ChartAreas("CHT").AxisX.MajorGrid.Enabled = False
        End If

    End Sub

    'CHART CHECK BOX X MINOR GRID
    Private Sub CheckBox_X_MinorGrid_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox_X_MinorGrid.MouseClick

        ' The X minor grid follows the same pattern across all four areas.
        If CheckBox_X_MinorGrid.Checked Then
            Chart1.ChartAreas("CHA").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisX.MinorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisX.MinorGrid.Enabled = True
        Else
            Chart1.ChartAreas("CHA").AxisX.MinorGrid.Enabled = False
            Chart1.ChartAreas("CHB").AxisX.MinorGrid.Enabled = False
            Chart1.ChartAreas("CHC").AxisX.MinorGrid.Enabled = False
            Chart1.ChartAreas("CHT").AxisX.MinorGrid.Enabled = False
        End If

    End Sub

    'CHART CHECK BOX Y GRID
    Private Sub CheckBox_Y_MagorGrid_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox_Y_MagorGrid.MouseClick

        ' The Y major grid works the same way, applied to all four areas whether or not they are
        ' visible.
        If CheckBox_Y_MagorGrid.Checked Then
            Chart1.ChartAreas("CHA").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHB").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHC").AxisY.MajorGrid.Enabled = True
            Chart1.ChartAreas("CHT").AxisY.MajorGrid.Enabled = True
        Else
            Chart1.ChartAreas("CHA").AxisY.MajorGrid.Enabled = False
            Chart1.ChartAreas("CHB").AxisY.MajorGrid.Enabled = False
            Chart1.ChartAreas("CHC").AxisY.MajorGrid.Enabled = False
            Chart1.ChartAreas("CHT").AxisY.MajorGrid.Enabled = False
        End If


    End Sub

#End Region


End Class
