Imports System.Data
Imports RALNOLIN

''' <summary>
''' MAIN tab with the stand: REAL TIME, DL DATA, FORMAT and CALIBRATION, each started with APPLY
''' as the user does, the stand-in stand answering from its folder.
''' </summary>
Public Class MainStandTests

    ''' <summary>
    ''' Files in the folder named by GARVEVEL_STAND set what the stand answers: loadcell.txt its
    ''' reading, MEM1 to MEM3 its banks, settings.txt its stored coefficient and info lines.
    ''' </summary>
    Private Function Stand(ByVal name As String) As String
        Return Path.Combine(Environment.GetEnvironmentVariable("GARVEVEL_STAND"), name)
    End Function

    Private Function Plugged(ByVal form As GARVEVEL_APP) As GARVEVEL_APP
        ' The stand button turns green once the stand is found; returning the form lets a Using
        ' block take it in one expression.
        Assert.True(WaitFor(Function() form.Button_GLCD_THRUST_STAND.BackColor = Color.Green))
        Return form
    End Function

    ' Lets notifications still on their way from an ended session arrive before the next one.
    Private Sub Settle()
        ' A condition that never holds makes WaitFor spend its whole 0.3 limit.
        WaitFor(Function() False, 0.3)
    End Sub

    Private Function Lines(ByVal box As TextBox) As String()
        Return box.Lines.Where(Function(l) l <> "").ToArray()
    End Function

    Private Function RowCount(ByVal form As GARVEVEL_APP) As Integer
        ' dt is a private field read by reflection; its rows are the readings received, kept
        ' across sessions.
        Return CType(GetField(form, "dt"), DataTable).Rows.Count
    End Function

    ''' <summary>
    ''' Runs one REAL TIME session until at least the given number of new rows arrive, counted on
    ''' top of those already held, then stops it with the same button.
    ''' </summary>
    Private Sub RealTimeSession(ByVal form As GARVEVEL_APP, ByVal rows As Integer)
        Settle()
        form.RadioButton_Real_Time.Checked = True
        form.Button_Apply.PerformClick()
        Assert.Equal("STOP", form.Button_Apply.Text)
        Dim target As Integer = RowCount(form) + rows
        Assert.True(WaitFor(Function() RowCount(form) >= target))
        form.Button_Apply.PerformClick()
        Assert.Equal("APPLY", form.Button_Apply.Text)
        ' Stopping returns the mode to OFF LINE.
        Assert.True(form.RadioButton_Off_Line.Checked)
    End Sub

    ''' <summary>
    ''' Two sessions with a fixed reading: typed boxes win, each reading reaches input, output, plot
    ''' and log, and RESET mid-session stops the stand.
    ''' </summary>
    <Fact>
    Public Sub RealTime_FillsBoxesPlotsLogsAndStops_TwoSessions()
        OnUi(Sub()
                 Using form = Plugged(OpenForm(True))
                     File.WriteAllText(Stand("loadcell.txt"), "2000;0;0;250;")
                     form.TextBox_CoefA.Text = "0.5"
                     form.TextBox_Name.Text = "MINE"
                     form.RadioButton_Real_Time.Checked = True
                     form.Button_Apply.PerformClick()
                     Assert.Equal("STOP", form.Button_Apply.Text)
                     ' Before the first reading the weight label shows zeros.
                     Assert.Equal("0000.0000", form.Label_weight.Text)
                     ' PLOT during the session keeps plotting as readings arrive.
                     form.Button_Plot.PerformClick()
                     Assert.True(WaitFor(Function() RowCount(form) >= 60))
                     ' Boxes fill only where empty; typed values win.
                     Assert.Equal({"0.5", "1", "1", "10"}, {form.TextBox_CoefA.Text, form.TextBox_CoefB.Text, form.TextBox_CoefC.Text, form.TextBox_CoefT.Text})
                     Assert.Equal({"MINE", "1", "12", "1"}, {form.TextBox_Name.Text, form.TextBox_Test_Number.Text, form.TextBox_Mgr.Text, form.TextBox_Tiggering_port.Text})
                     ' The input box records the stand's own coefficient and info lines, not the
                     ' typed ones.
                     Assert.Equal({"CH_Coef;1;1;1;10;", "Info;DEMO_C;1;12;1;", "0.000;2000;0;0;250;"}, Lines(form.TextBox_Input).Take(3).ToArray())
                     ' Raw 2000 times the typed A of 0.5 is 1000 g, giving 9.81 N here and 1.0000
                     ' on the weight label; the stand's A of 1 would give twice that.
                     Assert.Equal("1;0.000;9.81;0;0;25", Lines(form.TextBox_Output)(0))
                     Assert.Equal("1.0000", form.Label_weight.Text)
                     Assert.True(form.Chart1.ChartAreas("CHA").Visible)
                     Assert.True(form.Chart1.Series("THRUST").Points.Count > 10)
                     ' A limit still being typed leaves the axis automatic and the plot going.
                     form.TextBox_Ymin.Text = "-"
                     Dim plotted As Integer = form.Chart1.Series("THRUST").Points.Count
                     Assert.True(WaitFor(Function() form.Chart1.Series("THRUST").Points.Count > plotted + 10))
                     form.TextBox_Ymin.Text = ""
                     form.Button_Apply.PerformClick()
                     Assert.Equal("APPLY", form.Button_Apply.Text)
                     Assert.True(form.RadioButton_Off_Line.Checked)

                     ' A second session, so the log holds two.
                     RealTimeSession(form, 20)
                     Dim log As String() = File.ReadAllLines("temp.log")
                     ' After its first, stamp line, the log starts each session with the
                     ' coefficient and info from the boxes, A at 0.5 as typed.
                     Assert.Equal({"CH_Coef;0.5;1;1;10;", "Info;MINE;1;12;1;", "0.000;2000;0;0;250;"}, log.Skip(1).Take(3).ToArray())
                     ' One coefficient line and one info line per session, two sessions.
                     Assert.Equal(2, log.Count(Function(l) l = "CH_Coef;0.5;1;1;10;"))
                     Assert.Equal(2, log.Count(Function(l) l = "Info;MINE;1;12;1;"))
                     ' Every row held in dt appears once in the log, both sessions together.
                     Assert.Equal(RowCount(form), log.Count(Function(l) l.EndsWith(";2000;0;0;250;")))

                     ' RESET in the middle of a session stops the stand as well: no more readings come.
                     form.RadioButton_Real_Time.Checked = True
                     form.Button_Apply.PerformClick()
                     Assert.True(WaitFor(Function() RowCount(form) > 0))
                     ClickAnswering(form.Button_Reset, "Yes")
                     Settle()
                     ' ToArray takes a copy, so later writes into the field's buffer cannot change
                     ' the snapshot.
                     Dim last As Byte() = CType(GetField(form, "TempBuffer"), Byte()).ToArray()
                     WaitFor(Function() False, 0.3)
                     ' The same bytes after another 0.3 s mean nothing more arrived.
                     Assert.Equal(last, CType(GetField(form, "TempBuffer"), Byte()))
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' DL DATA downloads the ticked bank in full, shows progress, fills input and output and
    ''' returns to OFF LINE at the end of the data.
    ''' </summary>
    <Fact>
    Public Sub DlData_DownloadsTheTickedBankLineByLine()
        OnUi(Sub()
                 Using form = Plugged(OpenForm(True))
                     ' The bank boxes appear only in DL DATA mode.
                     Assert.False(form.CheckBox_DL_MEM2.Visible)
                     form.RadioButton_DL_Data.Checked = True
                     Assert.True(form.CheckBox_DL_MEM1.Visible And form.CheckBox_DL_MEM2.Visible And form.CheckBox_DL_MEM3.Visible)
                     form.CheckBox_DL_MEM2.Checked = True
                     form.Button_Apply.PerformClick()
                     Assert.True(form.ProgressBar_Main.Visible)
                     Assert.True(WaitFor(Function() form.TextBox_Input.Text <> ""))
                     ' Every line came because every line was acknowledged.
                     Dim bank As String() = File.ReadAllLines(Stand("MEM2.txt"))
                     ' The input holds the bank line by line plus the 'END OF DATA marker that
                     ' closes it.
                     Assert.Equal(bank.Concat({"'END OF DATA"}), Lines(form.TextBox_Input))
                     ' The progress bar counts one step per bank line and hides when done.
                     Assert.Equal(bank.Length, form.ProgressBar_Main.Value)
                     Assert.False(form.ProgressBar_Main.Visible)
                     Dim output As String() = Lines(form.TextBox_Output)
                     ' Output has two rows fewer than the bank has lines.
                     Assert.Equal(bank.Length - 2, output.Length)
                     Assert.Equal("6;0.25;19.61;0;0;26", output(5))
                     ' The end of the data stops the download by itself.
                     Assert.Equal("APPLY", form.Button_Apply.Text)
                     Assert.True(form.RadioButton_Off_Line.Checked)
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' Stopping a download midway returns to OFF LINE with what has come so far in input and
    ''' output.
    ''' </summary>
    <Fact>
    Public Sub DlData_StopMidwayShowsWhatCameSoFar()
        OnUi(Sub()
                 Using form = Plugged(OpenForm(True))
                     ' 3000 data lines after the coefficient and info lines, long enough to stop
                     ' midway.
                     File.WriteAllLines(Stand("MEM1.txt"), {"CH_Coef;1;1;1;10;", "Info;LONG;1;12;1;"}.Concat(Enumerable.Range(0, 3000).Select(Function(i) i & ";100;0;0;250;")))
                     form.RadioButton_DL_Data.Checked = True
                     form.CheckBox_DL_MEM1.Checked = True
                     ' STOP is clicked from a timer: one pass of the message loop can take the whole download.
                     Using stopper As New Windows.Forms.Timer With {.Interval = 1}
                         AddHandler stopper.Tick, Sub()
                                                      ' Clicks STOP once, after 10 lines, and only while
                                                      ' still downloading.
                                                      If form.ProgressBar_Main.Value >= 10 And form.Button_Apply.Text = "STOP" Then form.Button_Apply.PerformClick()
                                                  End Sub
                         stopper.Start()
                         form.Button_Apply.PerformClick()
                         Assert.True(WaitFor(Function() form.RadioButton_Off_Line.Checked))
                     End Using
                     Assert.False(form.ProgressBar_Main.Visible)
                     Dim input As String() = Lines(form.TextBox_Input)
                     ' At least 10 lines arrived and at most 3000, short of the whole 3002.
                     Assert.InRange(input.Length, 10, 3000)
                     Assert.Equal("CH_Coef;1;1;1;10;", input(0))
                     ' The coefficient and info lines make no output row, hence two fewer.
                     Assert.Equal(input.Length - 2, Lines(form.TextBox_Output).Length)
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' FORMAT, confirmed with Yes and its closing message answered OK, empties all three banks.
    ''' </summary>
    <Fact>
    Public Sub Format_AfterYesAndTheMessageClosed_TheBanksAreEmpty()
        OnUi(Sub()
                 Using form = Plugged(OpenForm(True))
                     form.RadioButton_FORMAT.Checked = True
                     ClickAnswering(form.Button_Apply, "Yes", "OK")
                     For Each bank In {"MEM1.txt", "MEM2.txt", "MEM3.txt"}
                         Assert.Empty(File.ReadAllLines(Stand(bank)))
                     Next
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' Calibration sets A on the stand, and the next REAL TIME session's coefficient line carries
    ''' it.
    ''' </summary>
    <Fact>
    Public Sub Calibration_StepsThroughAndTheNextSessionCarriesTheNewCoefficient()
        OnUi(Sub()
                 Using form = Plugged(OpenForm(True))
                     ' The stand starts with A at 0.5, so a changed A shows.
                     File.WriteAllLines(Stand("settings.txt"), {"CH_Coef;0.5;1;1;10;", "Info;CAL;1;12;1;"})
                     form.RadioButton_CALIBRATION.Checked = True
                     Calibrate(form, "1", False)
                     RealTimeSession(form, 3)
                     ' Offset 100 and gross 1100 differ by 1000 raw; 1 kg over 1000 raw gives A =
                     ' 1 g per raw, now in the first input line and in the box.
                     Assert.Equal("CH_Coef;1;1;1;10;", Lines(form.TextBox_Input)(0))
                     Assert.Equal("1", form.TextBox_CoefA.Text)

                     form.RadioButton_CALIBRATION.Checked = True
                     Calibrate(form, "250", True)
                     ' The new session's lines follow those already in the input.
                     Dim before As Integer = Lines(form.TextBox_Input).Length
                     RealTimeSession(form, 3)
                     ' 250 g over the same 1000 raw gives A = 0.25.
                     Assert.Equal("CH_Coef;0.25;1;1;10;", Lines(form.TextBox_Input)(before))
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' Walks OFFSET, TARE, GROSS and NET in order, each tick turning its lamp green and the next
    ''' one red; the load cell reads 100 at OFFSET and 1100 at GROSS.
    ''' </summary>
    Private Sub Calibrate(ByVal form As GARVEVEL_APP, ByVal weight As String, ByVal grams As Boolean)
        form.Button_Apply.PerformClick()
        Assert.True(form.CheckBox_OFFSET.Visible And Not form.CheckBox_TARE.Visible)
        Assert.True(form.OvalShape1.Visible)
        Assert.Equal(Color.Red, form.OvalShape1.BackColor)
        File.WriteAllText(Stand("loadcell.txt"), "100;0;0;250;")
        form.CheckBox_OFFSET.Checked = True
        Assert.Equal(Color.Green, form.OvalShape1.BackColor)
        Assert.Equal(Color.Red, form.OvalShape2.BackColor)
        form.CheckBox_TARE.Checked = True
        Assert.Equal(Color.Green, form.OvalShape2.BackColor)
        Assert.Equal(Color.Red, form.OvalShape3.BackColor)
        File.WriteAllText(Stand("loadcell.txt"), "1100;0;0;250;")
        form.CheckBox_GROSS.Checked = True
        Assert.Equal(Color.Green, form.OvalShape3.BackColor)
        Assert.Equal(Color.Red, form.OvalShape4.BackColor)
        ' The weight box is prefilled with 1.
        Assert.Equal("1", form.TextBox_CAL_WEIGHT.Text)
        Assert.True(form.CheckBox_NET.Visible And form.CheckBox_KG_GR.Visible)
        Assert.Equal("STOP", form.Button_Apply.Text)
        ' A weight that does not fit the byte is refused before anything is sent; NET can be ticked again.
        form.TextBox_CAL_WEIGHT.Text = "1.5"
        Answering(Sub() form.CheckBox_NET.Checked = True, "OK")
        Assert.False(form.CheckBox_NET.Checked)
        Assert.Equal(Color.Red, form.OvalShape4.BackColor)
        form.TextBox_CAL_WEIGHT.Text = weight
        ' Ticked KG_GR makes the typed weight count as grams.
        form.CheckBox_KG_GR.Checked = grams
        form.CheckBox_NET.Checked = True
        Assert.Equal(Color.Green, form.OvalShape4.BackColor)
        ' NET ends the calibration, the button back to APPLY.
        Assert.Equal("APPLY", form.Button_Apply.Text)
    End Sub

End Class
