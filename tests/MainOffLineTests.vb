Imports System.Windows.Forms.DataVisualization.Charting

' MAIN tab off line: OPEN, SAVE, PLOT, RESET, CLEAR, IMG, grid boxes, DFT.
Public Class MainOffLineTests

    ''' <summary>
    ''' Joins the nine result labels in the order R1, R5, R9, R2, R6, R10, R3, R7, R11; a hidden
    ''' label shows as "-", so every slot keeps its place in the compared string.
    ''' </summary>
    Private Shared Function Labels(ByVal form As RALNOLIN.GARVEVEL_APP) As String
        Return String.Join("|", {form.Label_R1, form.Label_R5, form.Label_R9, form.Label_R2, form.Label_R6,
                                 form.Label_R10, form.Label_R3, form.Label_R7, form.Label_R11}.Select(Function(l) If(l.Visible, l.Text, "-")))
    End Function

    ''' <summary>
    ''' Opening the demo file must fill input, output, coefficient and info boxes, yet keep a name
    ''' typed beforehand.
    ''' </summary>
    <Fact>
    Public Sub Open_FillsInputOutputAndOnlyEmptyBoxes()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     form.TextBox_Name.Text = "MINE"
                     OpenFile(form.Button_Open, DemoTest)
                     ' Lines starting with an apostrophe do not reach the input box, and blank
                     ' lines in the box are ignored in the comparison.
                     Assert.Equal(DemoTest.Where(Function(l) Not l.StartsWith("'")), form.TextBox_Input.Lines.Where(Function(l) l <> ""))
                     ' Each output row starts with a row number counted from 1; rows 1, 5 and 15
                     ' are checked as samples, row 5 at 0.20 s carrying 11.77 N.
                     Assert.Equal("1;0.00;0;0;10;25", form.TextBox_Output.Lines(0))
                     Assert.Equal("5;0.20;11.77;0;10;25.5", form.TextBox_Output.Lines(4))
                     Assert.Equal("15;0.70;0;0;10;28", form.TextBox_Output.Lines(14))
                     ' A, B, C and T come from the file's CH_Coef line because those boxes were
                     ' empty.
                     Assert.Equal({"1", "1", "1", "10"}, {form.TextBox_CoefA.Text, form.TextBox_CoefB.Text, form.TextBox_CoefC.Text, form.TextBox_CoefT.Text})
                     ' MINE survives, while number, Mgr and triggering port come from the Info
                     ' line.
                     Assert.Equal({"MINE", "1", "12", "1"}, {form.TextBox_Name.Text, form.TextBox_Test_Number.Text, form.TextBox_Mgr.Text, form.TextBox_Tiggering_port.Text})
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' SAVE writes an apostrophe header, the notes, the coefficient and info lines from the boxes
    ''' and the data, and opening that file gives the same output.
    ''' </summary>
    <Fact>
    Public Sub Save_WritesHeaderNotesBoxLinesAndData_WhichOpensToTheSameOutput()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     OpenFile(form.Button_Open, DemoTest)
                     Dim output As String = form.TextBox_Output.Text
                     form.TextBox_Name.Text = "SAVED"
                     form.TextBox_Notes.Text = "first note" & vbCrLf & "last note"
                     ' The file is written to a full path in the current folder, the same path
                     ' read back below.
                     Dim saved As String = Path.GetFullPath("saved.txt")
                     ClickAnswering(form.Button_Save, saved)
                     Dim lines As String() = File.ReadAllLines(saved)
                     Assert.StartsWith("'", lines(0))
                     ' The data block is found by its coefficient line; the note lines sit just
                     ' before it, in the order typed, each with an apostrophe in front.
                     Dim data As Integer = Array.IndexOf(lines, "CH_Coef;1;1;1;10;")
                     Assert.Equal({"'first note", "'last note"}, lines.Skip(data - 2).Take(2))
                     ' The Info line takes the name typed here, SAVED, with the other boxes as the
                     ' file filled them.
                     Assert.Equal("Info;SAVED;1;12;1;", lines(data + 1))
                     ' Past the Info line the data lines match the demo file after its first three
                     ' lines, comment lines aside.
                     Assert.Equal(DemoTest.Skip(3).Where(Function(l) Not l.StartsWith("'")), lines.Skip(data + 2).Where(Function(l) Not l.StartsWith("'")))
                     Assert.StartsWith("'", lines.Last())

                     ' Both boxes are emptied so the reopened file must rebuild the output on its
                     ' own.
                     form.TextBox_Input.Clear()
                     form.TextBox_Output.Clear()
                     ClickAnswering(form.Button_Open, saved)
                     ' The saved file reproduces the exact output text.
                     Assert.Equal(output, form.TextBox_Output.Text)
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' Answered No, CLEAR and RESET change nothing; CLEAR on Yes empties only data and plot, RESET
    ''' on Yes also empties the boxes and unsets the mode.
    ''' </summary>
    <Fact>
    Public Sub ClearAndReset_AskFirst_ClearTakesTheData_ResetTakesEverything()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     OpenFile(form.Button_Open, DemoTest)
                     form.Button_Plot.PerformClick()
                     form.TextBox_Notes.Text = "note"
                     ' The boxes CLEAR must leave alone and RESET must empty, compared as one
                     ' joined string.
                     Dim boxes = {form.TextBox_Name, form.TextBox_Test_Number, form.TextBox_Mgr, form.TextBox_Tiggering_port, form.TextBox_CoefA, form.TextBox_CoefT, form.TextBox_Notes, form.TextBox_Xmin, form.TextBox_Xmax}
                     Dim texts = Function() String.Join("|", boxes.Select(Function(b) b.Text))
                     Dim kept As String = texts()
                     Dim input As String = form.TextBox_Input.Text

                     ' Answered No, neither button changes the input, the boxes or the plot shown.
                     ClickAnswering(form.Button_Clear_Input_output, "No")
                     ClickAnswering(form.Button_Reset, "No")
                     Assert.Equal(input, form.TextBox_Input.Text)
                     Assert.Equal(kept, texts())
                     Assert.True(form.Chart1.ChartAreas("CHA").Visible And form.Label_R1.Visible)

                     ' Yes on CLEAR removes data, chart area and labels while the box texts stay.
                     ClickAnswering(form.Button_Clear_Input_output, "Yes")
                     Assert.Equal("", form.TextBox_Input.Text & form.TextBox_Output.Text)
                     Assert.False(form.Chart1.ChartAreas("CHA").Visible Or form.Label_R1.Visible)
                     Assert.Equal(kept, texts())

                     ' The file is opened and plotted again so RESET has a chart, labels and an
                     ' enabled DFT button to take away.
                     OpenFile(form.Button_Open, DemoTest)
                     form.Button_Plot.PerformClick()
                     ClickAnswering(form.Button_Reset, "Yes")
                     Assert.Equal("", form.TextBox_Input.Text & form.TextBox_Output.Text & String.Join("", boxes.Select(Function(b) b.Text)))
                     Assert.False(form.Chart1.ChartAreas("CHA").Visible Or form.Label_R1.Visible Or form.Button_DFT.Enabled)
                     ' After RESET the THRUST series is empty, none of the three mode buttons is
                     ' checked and CHA is ticked again.
                     Assert.Equal(0, form.Chart1.Series("THRUST").Points.Count)
                     Assert.False(form.RadioButton_Off_Line.Checked Or form.RadioButton_Real_Time.Checked Or form.RadioButton_DL_Data.Checked)
                     Assert.True(form.CheckBox_CHA.Checked)
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' PLOT finds the burn, fills the labels, draws start and end markers, writes the window back
    ''' and enables DFT; then the waiver and an unended burn.
    ''' </summary>
    <Fact>
    Public Sub Plot_IncrementalThenWaiver_MarkersLabelsAndWrittenBackWindow()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     OpenFile(form.Button_Open, DemoTest)
                     ' DFT stays disabled until a plot exists.
                     Assert.False(form.Button_DFT.Enabled)
                     form.Button_Plot.PerformClick()
                     Assert.Equal("Fmax=19.61 N|Tfmax=0.15 sec|Favg=10.21 N|Tburn=0.55 sec|Isp=47.71 sec|Ito=5.61 N·s|Mgr=12 gr|CLASS C|Low Power", Labels(form))
                     ' The detected window comes back as row numbers, while the marker times below
                     ' count from the burn's start, which is why START_CHA sits at 0.
                     Assert.Equal({"2", "13"}, {form.TextBox_Xmin.Text, form.TextBox_Xmax.Text})
                     Dim startX = form.Chart1.Series("START_CHA").Points.Select(Function(p) p.XValue)
                     Dim endX = form.Chart1.Series("END_CHA").Points.Select(Function(p) p.XValue)
                     Assert.Equal({0.0, 0.0}, startX)
                     Assert.Equal({0.55, 0.55}, endX)
                     ' The peak point is plotted at the Tfmax and Fmax shown in the labels.
                     Assert.Contains(form.Chart1.Series("THRUST").Points, Function(p) p.XValue = 0.15 AndAlso p.YValues(0) = 19.61)
                     Assert.True(form.Chart1.ChartAreas("CHA").Visible)
                     Assert.True(form.Button_DFT.Enabled)

                     ' The written-back window overrides detection until the user clears it.
                     form.CheckBox_waiver.Checked = True
                     ' Ticking the waiver unticks incremental detection.
                     Assert.False(form.CheckBox_incremental.Checked)
                     form.Button_Plot.PerformClick()
                     ' With Xmin and Xmax still filled, the waiver changes nothing.
                     Assert.Equal("2", form.TextBox_Xmin.Text)
                     form.TextBox_Xmin.Clear()
                     form.TextBox_Xmax.Clear()
                     form.Button_Plot.PerformClick()
                     ' With the window cleared the waiver starts one row later, at row 3, and with
                     ' the same end row 13 the burn is one 0.05 s step shorter: 0.55 becomes 0.5,
                     ' and END_CHA moves with it.
                     Assert.Equal({"3", "13"}, {form.TextBox_Xmin.Text, form.TextBox_Xmax.Text})
                     Assert.Equal("Tburn=0.5 sec", form.Label_R2.Text)
                     Assert.Equal({0.5, 0.5}, form.Chart1.Series("END_CHA").Points.Select(Function(p) p.XValue))

                     ' A burn with no end is reported; the end of the burn before is not reused.
                     form.TextBox_Input.Clear()
                     form.TextBox_Output.Clear()
                     ' Xmin and Xmax are cleared after opening so detection runs on the unended
                     ' burn, and PLOT must raise a message answered OK.
                     OpenFile(form.Button_Open, Unended)
                     form.TextBox_Xmin.Clear()
                     form.TextBox_Xmax.Clear()
                     ClickAnswering(form.Button_Plot, "OK")
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' With no weight in the Info line, Mgr is worked out from the loads before and after the burn.
    ''' </summary>
    <Fact>
    Public Sub Plot_MgrFromWeightDropWhenBoxEmpty()
        ' 1020 raw = 10.00 N before the burn, 510 raw = 5.00 N after: 5 N / 0.00980665 = 510 g.
        Dim raw = {1020, 1020, 1020, 1500, 3000, 4000, 3000, 2000, 1000, 510, 510, 510}
        ' Each reading gets the time i × 0.05 s written with the invariant culture, so the decimal
        ' point never becomes a comma; the Info line leaves its Mgr field empty.
        Dim lines = {"CH_Coef;1;1;1;10;", "Info;DROP;2;;1;"}.Concat(raw.Select(Function(r, i) (i * 0.05).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & ";" & r & ";0;0;250;"))
        OnUi(Sub()
                 Using form = OpenForm(False)
                     OpenFile(form.Button_Open, lines)
                     ' The empty Mgr field leaves the box empty, so PLOT has no typed weight to
                     ' use.
                     Assert.Equal("", form.TextBox_Mgr.Text)
                     form.Button_Plot.PerformClick()
                     Assert.Equal({"2", "8"}, {form.TextBox_Xmin.Text, form.TextBox_Xmax.Text})
                     Assert.Equal("Mgr=510 gr", form.Label_R3.Text)
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' IMG saves a PNG of the whole window in the current folder under the GLCD_THRUST_STAND_
    ''' prefix and starts explorer.exe.
    ''' </summary>
    <Fact>
    Public Sub Image_SavesWindowPngInCurrentFolderAndStartsExplorer()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     ' Mono finds explorer.exe in the current folder, as when started from the output folder.
                     Dim bin As String = AppDomain.CurrentDomain.BaseDirectory
                     File.Copy(Path.Combine(bin, "explorer.exe"), "explorer.exe")
                     ' The whole window on the test screen (no window manager places it).
                     form.Location = Point.Empty
                     form.Refresh()
                     form.Button_Image.PerformClick()
                     ' Single fails if IMG wrote no image or more than one.
                     Dim png = Directory.GetFiles(".", "GLCD_THRUST_STAND_*.png").Single()
                     Using img = Image.FromFile(png)
                         ' The image has the window's size, so it holds the whole window and not a
                         ' part.
                         Assert.Equal(form.Size, img.Size)
                     End Using
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' Each of the four grid boxes switches its grid on all four chart areas at once.
    ''' </summary>
    <Fact>
    Public Sub GridBoxes_SwitchGridsOfAllFourAreas()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     Dim boxes = {form.CheckBox_X_MagorGrid, form.CheckBox_X_MinorGrid, form.CheckBox_Y_MagorGrid, form.CheckBox_Y_MinorGrid}
                     ' Selectors in the same order as the boxes, so index i pairs a box with its
                     ' grid.
                     Dim grids As Func(Of ChartArea, Grid)() = {Function(a) a.AxisX.MajorGrid, Function(a) a.AxisX.MinorGrid, Function(a) a.AxisY.MajorGrid, Function(a) a.AxisY.MinorGrid}
                     For Each state In {True, False}
                         For i = 0 To 3
                             ' A user's click: Checked flips, then MouseClick, which the handlers take.
                             boxes(i).Checked = state
                             ' OnMouseClick is protected, hence reflection; setting Checked alone
                             ' does not run the handlers.
                             boxes(i).GetType().GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(boxes(i), {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                             For Each area In {"CHA", "CHB", "CHC", "CHT"}
                                 Assert.Equal(state, grids(i)(form.Chart1.ChartAreas(area)).Enabled)
                             Next
                         Next
                     Next
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' After a CH A plot, DFT opens a magnitude and a log magnitude window whose peaks lie at the
    ''' 50 Hz tone.
    ''' </summary>
    <Fact>
    Public Sub Dft_AfterChAPlot_TwoWindowsWithToneAtItsFrequency()
        ' 256 samples at 500 Hz of a 50 Hz tone, the window set by hand in Xmin/Xmax.
        Dim inv = Globalization.CultureInfo.InvariantCulture
        ' Sample i lies at i × 0.002 s, that is 500 Hz, with raw value round(1000
        ' sin(2π·50·i/500)), ten samples per cycle.
        Dim lines = {"CH_Coef;1;1;1;10;", "Info;TONE;3;12;1;"}.Concat(Enumerable.Range(0, 256).Select(Function(i) (i * 0.002).ToString("0.000", inv) & ";" & Math.Round(1000 * Math.Sin(2 * Math.PI * 50 * i / 500)) & ";0;0;250;"))
        OnUi(Sub()
                 Using form = OpenForm(False)
                     OpenFile(form.Button_Open, lines)
                     form.TextBox_Xmin.Text = "0"
                     ' Rows 0 to 255 take all 256 samples into the window.
                     form.TextBox_Xmax.Text = "255"
                     form.Button_Plot.PerformClick()
                     Assert.True(form.Button_DFT.Enabled)
                     form.Button_DFT.PerformClick()
                     ' The DFT windows are found among the open forms by their titles.
                     Dim plots = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Text.StartsWith("TEST DFT")).ToList()
                     Try
                         Assert.Equal(2, plots.Count)
                         Dim mag = plots.Single(Function(f) f.Text = "TEST DFT Magnitude").Controls.OfType(Of Chart).Single().Series.Single().Points
                         Dim db = plots.Single(Function(f) f.Text.StartsWith("TEST DFT Log Magnitude")).Controls.OfType(Of Chart).Single().Series.Single().Points
                         ' 256 samples padded by 4096: (256 + 4096) / 2 + 1 bins, 500 / 4352 Hz apart.
                         Assert.Equal(2177, mag.Count)
                         ' The magnitude chart's X is a bin number, so the loudest bin times 500 /
                         ' 4352 Hz gives its frequency.
                         Dim peakBin = mag.OrderByDescending(Function(p) p.YValues(0)).First().XValue
                         ' The flat-top window's peak is flat over about one bin of 500 / 256 Hz.
                         Assert.InRange(peakBin * 500 / 4352, 49, 51)
                         ' The log magnitude chart's X is already in Hz, so its peak is checked
                         ' directly.
                         Assert.InRange(db.OrderByDescending(Function(p) p.YValues(0)).First().XValue, 49, 51)
                     Finally
                         ' The windows are closed even when an assertion fails, so later tests do
                         ' not find them open.
                         plots.ForEach(Sub(f) f.Close())
                     End Try
                 End Using
             End Sub)
    End Sub

End Class
