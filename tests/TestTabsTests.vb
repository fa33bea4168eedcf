''' <summary>
''' TEST 1..8 tabs, their IMG buttons and SUMMARY's, the SUMMARY overlay, ENG and the ENG FILE
''' CREATOR. What each tab has of its own runs on every tab through the tab's own controls.
''' </summary>
Public Class TestTabsTests

    ' The short burn with its thrust moved from channel A to channel B.
    Private Shared ReadOnly DemoOnB As String() = DemoTest.Select(Function(l) SwapAB(l)).ToArray()

    ''' <summary>
    ''' For each tab 1 to 8: open and plot CH A, the waiver, CH C and CH T, RESET, CH B from the
    ''' swapped file, and the unended burn.
    ''' </summary>
    <Fact>
    Public Sub EveryTab_OpenPlotsEachChannelWithWaiverAndResets()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     For n = 1 To 8
                         ' Suffix that names every control of tab n.
                         Dim t = "_T" & n
                         Open(form, n, DemoTest)
                         ' The input begins with the file's coefficient and info lines.
                         Assert.StartsWith("CH_Coef;1;1;1;10;" & vbCrLf & "Info;DEMO_C;1;12;1;" & vbCrLf, Ctl(form, "TextBox_INPUT" & t).Text)
                         Assert.Contains("4;0.15;1.96;0;0;25.2" & Environment.NewLine, Ctl(form, "TextBox_OUTPUT" & t).Text)
                         ' The boxes are filled from those lines, in the order A, B, C, T, name,
                         ' number, Mgr, port.
                         Assert.Equal("1 1 1 10 DEMO_C 1 12 1", String.Join(" ", {"COEF_A", "COEF_B", "COEF_C", "COEF_T", "TEST_NAME", "TEST_N", "MGR", "TRIG_PORT"}.Select(Function(b) Ctl(form, "TextBox_" & b & t).Text)))

                         Plot(form, n, "CHA")
                         ' The same figures as the MAIN tab gives for the same file.
                         Assert.Equal("Fmax=19.61 N|Tfmax=0.15 sec|Favg=10.21 N|Tburn=0.55 sec|Isp=47.71 sec|Ito=5.61 N·s|Mgr=12 gr|CLASS C|Low Power", Labels(form, n))
                         ' The summary row shows six of them, in its own order.
                         Assert.Equal("Fmax=19.61 N|Favg=10.21 N|Ito=5.61 N·s|Isp=47.71 sec|Tburn=0.55 sec|Mgr=12 gr", SummaryLabels(form, n))
                         ' The same window, rows 2 to 13, as on MAIN.
                         Assert.Equal("2 13", Ctl(form, "TextBox_Xmin" & t).Text & " " & Ctl(form, "TextBox_Xmax" & t).Text)
                         Dim chart = Ctl(form, "Chart" & t)
                         Assert.True(chart.ChartAreas("ChartArea" & t).Visible)
                         Assert.Equal(19.61, Ys(chart.Series("T" & n & "_CHA")).Max())
                         ' Start at 0 and end at 0.55 s, two points each.
                         Assert.Equal("0 0 0.55 0.55", String.Join(" ", Xs(chart.Series("START")).Concat(Xs(chart.Series("END")))))

                         ' WAIVER and INCREMENTAL exclude each other; a waiver of 5 N starts later.
                         Ctl(form, "CheckBox_WAIVER" & t).Checked = True
                         Assert.False(Ctl(form, "CheckBox_INCREMENTAL" & t).Checked)
                         Ctl(form, "TextBox_WAIVER" & t).Text = "5"
                         Ctl(form, "TextBox_Xmin" & t).Text = ""
                         Ctl(form, "TextBox_Xmax" & t).Text = ""
                         Plot(form, n, "CHA")
                         ' A 5 N waiver gives rows 4 to 11 and Fmax 17.65 N.
                         Assert.Equal("4 11", Ctl(form, "TextBox_Xmin" & t).Text & " " & Ctl(form, "TextBox_Xmax" & t).Text)
                         Assert.Equal("Fmax=17.65 N", Ctl(form, "Label_Fmax" & t).Text)
                         ' Incremental back on, which unticks the waiver, the state RESET also
                         ' leaves.
                         Ctl(form, "CheckBox_INCREMENTAL" & t).Checked = True
                         Assert.False(Ctl(form, "CheckBox_WAIVER" & t).Checked)

                         ' CH C and CH T: raw maximum and average between Xmin and Xmax.
                         Ctl(form, "TextBox_Xmin" & t).Text = "2"
                         Ctl(form, "TextBox_Xmax" & t).Text = "12"
                         Plot(form, n, "CHC")
                         ' Ticking one channel box unticks the one before.
                         Assert.False(Ctl(form, "CheckBox_CHA" & t).Checked)
                         ' Three labels only; a maximum and average of 0 show channel C reads zero
                         ' in the window.
                         Assert.Equal("CHCmax=0|TCHCmax=0 sec|CHCavg=0", Labels(form, n, 3))
                         ' The tab's own Ymax box sets the top of the CH T axis.
                         Ctl(form, "TextBox_Ymax" & t).Text = "40"
                         Plot(form, n, "CHT")
                         Assert.False(Ctl(form, "CheckBox_CHC" & t).Checked)
                         ' Tmax 27.9 C at 0.5 s, average 26.55 C.
                         Assert.Equal("Tmax=27.9 C|TTmax=0.5 sec|Tavg=26.55 C", Labels(form, n, 3))
                         Assert.Equal(40.0, chart.ChartAreas("ChartArea" & t).AxisY.Maximum)
                         Assert.Equal(41, chart.Series("T" & n & "_CHT").Points.Count)

                         ' RESET empties the tab's boxes, series and labels and restores waiver
                         ' 0.5, increments 3, steady state 0.25 and incremental ticked.
                         Ctl(form, "Button_RESET" & t).PerformClick()
                         Assert.Equal("", String.Join("", {"INPUT", "OUTPUT", "COEF_A", "COEF_T", "TEST_NAME", "TEST_N", "MGR", "TRIG_PORT", "Xmin", "Xmax"}.Select(Function(b) Ctl(form, "TextBox_" & b & t).Text)))
                         Assert.Equal("0.5 3 0.25", Ctl(form, "TextBox_WAIVER" & t).Text & " " & Ctl(form, "TextBox_INCREMENTS" & t).Text & " " & Ctl(form, "TextBox_STEADY_STATE" & t).Text)
                         Assert.True(Ctl(form, "CheckBox_INCREMENTAL" & t).Checked)
                         Assert.False(Ctl(form, "CheckBox_CHT" & t).Checked)
                         Assert.False(Ctl(form, "Label_Fmax" & t).Visible)
                         Assert.Equal(0, chart.Series("T" & n & "_CHT").Points.Count)

                         ' The same burn on channel B gives the same first four figures.
                         Open(form, n, DemoOnB)
                         Plot(form, n, "CHB")
                         Assert.Equal("Fmax=19.61 N|Tfmax=0.15 sec|Favg=10.21 N|Tburn=0.55 sec", Labels(form, n, 4))
                         Assert.Equal(19.61, Ys(chart.Series("T" & n & "_CHB")).Max())
                         Ctl(form, "Button_RESET" & t).PerformClick()

                         ' A burn with no end is reported; the end of the burn before is not reused.
                         Open(form, n, Unended)
                         Ctl(form, "CheckBox_CHA" & t).Checked = True
                         ' PLOT must raise a message answered OK.
                         ClickAnswering(Ctl(form, "Button_PLOT" & t), "OK")
                         Ctl(form, "Button_RESET" & t).PerformClick()
                     Next
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' On each tab every grid box switches its grid, and Ymin/Ymax set the axis as typed and give
    ''' it back to automatic when cleared.
    ''' </summary>
    <Fact>
    Public Sub EveryTab_GridBoxesSwitchGridsAndYBoxesMoveTheAxis()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     For n = 1 To 8
                         Dim t = "_T" & n
                         Open(form, n, DemoTest)
                         Plot(form, n, "CHA")
                         Dim area = Ctl(form, "Chart" & t).ChartAreas("ChartArea" & t)
                         Dim grids = {area.AxisX.MajorGrid, area.AxisX.MinorGrid, area.AxisY.MajorGrid, area.AxisY.MinorGrid}
                         Dim boxes = {"X_Mg", "Xmg", "Y_Mg", "Ymg"}
                         For g = 0 To 3
                             ' Set to True first: assigning Checked its current value raises no
                             ' CheckedChanged, so the False that follows is a change whatever the
                             ' start state.
                             Ctl(form, "CheckBox_" & boxes(g) & t).Checked = True
                             Ctl(form, "CheckBox_" & boxes(g) & t).Checked = False
                             Assert.False(grids(g).Enabled, boxes(g) & t)
                             Ctl(form, "CheckBox_" & boxes(g) & t).Checked = True
                             Assert.True(grids(g).Enabled, boxes(g) & t)
                         Next
                         Ctl(form, "TextBox_Ymin" & t).Text = "-5"
                         Ctl(form, "TextBox_Ymax" & t).Text = "50"
                         Assert.Equal("-5 50", area.AxisY.Minimum & " " & area.AxisY.Maximum)
                         Ctl(form, "TextBox_Ymin" & t).Text = ""
                         Ctl(form, "TextBox_Ymax" & t).Text = ""
                         ' Cleared boxes give back the automatic range, here 0 to 21.64.
                         Assert.Equal("0 21.64", area.AxisY.Minimum & " " & area.AxisY.Maximum)
                         Ctl(form, "Button_RESET" & t).PerformClick()
                     Next
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' IMG on each TEST tab and on SUMMARY writes one PNG named after it.
    ''' </summary>
    <Fact>
    Public Sub Img_OnEveryTestTabAndSummary_SavesAPngInTheCurrentFolder()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     ' IMG copies the screen under the window: the window is placed inside the screen.
                     form.Location = New Point(0, 0)
                     File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "explorer.exe"), "explorer.exe")
                     For n = 1 To 9
                         Dim name = If(n = 9, "SUMMARY", "T" & n)
                         ' TEST n is TabPage n + 2 and SUMMARY is TabPage2; the tab is shown
                         ' before IMG is clicked.
                         form.TabControl1.SelectedTab = If(n = 9, form.TabPage2, Ctl(form, "TabPage" & (n + 2)))
                         Ctl(form, "Button_IMG_" & name).PerformClick()
                         ' One file per name, so each click wrote exactly one image.
                         Assert.Single(Directory.GetFiles(".", "GLCD_THRUST_STAND_" & name & "_*.png"))
                     Next
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' SUMMARY draws the curve and figures of each ticked test; unticking one removes only its
    ''' curve.
    ''' </summary>
    <Fact>
    Public Sub Summary_OverlaysTheTickedTestsCurvesAndShowsTheirFigures()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     Open(form, 1, DemoTest)
                     Plot(form, 1, "CHA")
                     ' TEST 3 gets the same burn with twice the coefficient: twice the thrust.
                     Open(form, 3, DemoTest.Select(Function(l) l.Replace("CH_Coef;1;", "CH_Coef;2;")).ToArray())
                     Plot(form, 3, "CHA")
                     form.TabControl1.SelectedTab = form.TabPage2
                     Dim t1 = form.Chart_SUMMARY.Series("T1_SUMMARY")
                     Dim t3 = form.Chart_SUMMARY.Series("T3_SUMMARY")
                     form.CheckBox_T1_SUMMARY.Checked = False
                     form.CheckBox_T3_SUMMARY.Checked = False
                     ' Unticked boxes leave both summary series empty.
                     Assert.Equal(0, t1.Points.Count + t3.Points.Count)
                     form.CheckBox_T1_SUMMARY.Checked = True
                     form.CheckBox_T3_SUMMARY.Checked = True
                     ' 42 points for the demo burn.
                     Assert.Equal(42, t1.Points.Count)
                     Assert.Equal(19.61, Ys(t1).Max())
                     ' 39.23 and not 2 × 19.61 = 39.22: the doubling is applied before rounding.
                     Assert.Equal(39.23, Ys(t3).Max())
                     Assert.Equal("Fmax=19.61 N", form.Label_Fmax_T1_SUMMARY.Text)
                     Assert.Equal("Fmax=39.23 N", form.Label_Fmax_T3_SUMMARY.Text)
                     Assert.True(form.Label_Fmax_T3_SUMMARY.Visible)
                     form.CheckBox_T1_SUMMARY.Checked = False
                     ' Unticking T1 clears T1's series only.
                     Assert.Equal(0, t1.Points.Count)
                     Assert.Equal(42, t3.Points.Count)
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' ENG on each plotted tab moves to the ENG tab and fills code, Mgr, data and curve.
    ''' </summary>
    <Fact>
    Public Sub Eng_OnEveryPlottedTab_FillsTheEngTab()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     For n = 1 To 8
                         Open(form, n, DemoTest)
                         Plot(form, n, "CHA")
                         Ctl(form, "Button_ENG_T" & n).PerformClick()
                         Assert.Same(form.TabPage12, form.TabControl1.SelectedTab)
                         ' Code C10 and Mgr 12 g come from the plotted burn.
                         Assert.Equal("C10 12", form.TextBox_ENG_CODE.Text & " " & form.TextBox_ENG_MGR.Text)
                         ' Data lines are the time/thrust pairs, CrLf turned into | for the
                         ' comparison.
                         Assert.Equal(EngData, form.TextBox_ENG_DATA.Text.Replace(vbCrLf, "|"))
                         ' One point per pair, 11.
                         Assert.Equal(11, form.Chart_ENG.Series("ENG").Points.Count)
                     Next
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' CREATE ENG refuses without the motor weight, then writes ENGINES/C10_demo.eng; RESET ENG
    ''' clears the tab.
    ''' </summary>
    <Fact>
    Public Sub CreateEng_AppendsTheEngineFileUnderEngines_AndResetEngClearsTheTab()
        OnUi(Sub()
                 Using form = OpenForm(False)
                     Open(form, 1, DemoTest)
                     Plot(form, 1, "CHA")
                     form.Button_ENG_T1.PerformClick()
                     ' Without the motor weight no file is opened.
                     ClickAnswering(form.Button_Create_ENG, "OK")
                     ' The refused attempt creates no ENGINES folder.
                     Assert.False(Directory.Exists("ENGINES"))
                     form.TextBox_ENG_DIAMETER.Text = "18"
                     form.TextBox_ENG_LENGTH.Text = "70"
                     form.TextBox_ENG_DELAYS.Text = "3-5"
                     form.TextBox_ENG_MMO.Text = "40"
                     form.TextBox_ENG_NOTES.Text = "demo"
                     ' The file name is given as the answer.
                     ClickAnswering(form.Button_Create_ENG, "C10_demo.eng")
                     Dim lines = File.ReadAllLines(Path.Combine("ENGINES", "C10_demo.eng"))
                     ' A bare ";" and the notes as ";" lines, then code, diameter, length, delays,
                     ' Mgr 12 g as 0.012 kg, MMO 40 g as 0.04 kg, and GARVEVEL.
                     Assert.Equal({";", ";demo", "C10 18 70 3-5 0.012 0.04 GARVEVEL"}, lines.Take(3))
                     ' The data lines follow, closed by a ";" line.
                     Assert.Equal(EngData & ";", String.Join("|", lines.Skip(3)))

                     form.Button_Reset_ENG.PerformClick()
                     ' After RESET ENG only the DELAYS box (100) and the MAN box (GARVEVEL) hold
                     ' text.
                     Assert.Equal("|||100||GARVEVEL|", String.Join("|", {form.TextBox_ENG_CODE, form.TextBox_ENG_DIAMETER, form.TextBox_ENG_LENGTH, form.TextBox_ENG_DELAYS, form.TextBox_ENG_MGR, form.TextBox_ENG_MAN, form.TextBox_ENG_DATA}.Select(Function(b) b.Text)))
                     Assert.Equal(0, form.Chart_ENG.Series("ENG").Points.Count)
                 End Using
             End Sub)
    End Sub

    ' The time/thrust pairs of the short burn, from its start.
    Private Const EngData As String = "0.05 1.96|0.1 11.77|0.15 19.61|0.2 15.69|0.25 14.71|0.3 14.22|0.35 13.73|0.4 11.77|0.45 6.86|0.5 1.96|0.55 0|"

    ' A control of the form by name (the designer's Friend WithEvents properties).
    Private Shared Function Ctl(ByVal form As Object, ByVal name As String) As Object
        ' GetProperty returns Nothing for an unknown name, so a misspelt control fails here with a
        ' NullReferenceException; the Object result makes callers reach its members late bound.
        Return form.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(form)
    End Function

    ' Opens the lines as a file with OPEN on TEST n, its tab shown so that the click acts.
    Private Shared Sub Open(ByVal form As RALNOLIN.GARVEVEL_APP, ByVal n As Integer, ByVal lines As String())
        ' TEST n sits on TabPage n + 2.
        form.TabControl1.SelectedTab = Ctl(form, "TabPage" & (n + 2))
        OpenFile(Ctl(form, "Button_OPEN_T" & n), lines)
    End Sub

    ' Ticks one channel box of TEST n and clicks its PLOT (the tab is shown, so the click acts).
    Private Shared Sub Plot(ByVal form As RALNOLIN.GARVEVEL_APP, ByVal n As Integer, ByVal channel As String)
        form.TabControl1.SelectedTab = Ctl(form, "TabPage" & (n + 2))
        ' Ticking this box unticks the tab's other channel box, so one channel is plotted.
        Ctl(form, "CheckBox_" & channel & "_T" & n).Checked = True
        Ctl(form, "Button_PLOT_T" & n).PerformClick()
    End Sub

    Private Shared Function Labels(ByVal form As Object, ByVal n As Integer, Optional ByVal count As Integer = 9) As String
        ' Takes the first count label names and keeps only visible labels, so hidden ones drop out
        ' instead of showing "-" as in the MAIN tab helper.
        Return String.Join("|", {"Fmax", "TFmax", "Favg", "Tburn", "Isp", "Ito", "Mgr", "CLASS", "M_LEVEL"}.Take(count).Select(Function(l) Ctl(form, "Label_" & l & "_T" & n)).Where(Function(l) l.Visible).Select(Function(l) CStr(l.Text)))
    End Function

    Private Shared Function SummaryLabels(ByVal form As Object, ByVal n As Integer) As String
        ' All six labels, visible or not.
        Return String.Join("|", {"Fmax", "Favg", "Ito", "Isp", "Tburn", "Mgr"}.Select(Function(l) CStr(Ctl(form, "Label_" & l & "_T" & n & "_SUMMARY").Text)))
    End Function

    Private Shared Function Xs(ByVal series As Object) As IEnumerable(Of Double)
        ' Points is reached late bound, so one helper serves any series passed as Object.
        Return CType(series.Points, IEnumerable).Cast(Of Object)().Select(Function(p) CDbl(p.XValue))
    End Function

    Private Shared Function Ys(ByVal series As Object) As IEnumerable(Of Double)
        Return CType(series.Points, IEnumerable).Cast(Of Object)().Select(Function(p) CDbl(p.YValues(0)))
    End Function

    Private Shared Function SwapAB(ByVal line As String) As String
        ' Swaps fields 1 and 2 on data lines only; comment, CH_Coef and Info lines pass through
        ' unchanged.
        Dim f = line.Split(";"c)
        If line.StartsWith("'") OrElse f(0) = "CH_Coef" OrElse f(0) = "Info" Then Return line
        Dim a = f(1) : f(1) = f(2) : f(2) = a
        Return String.Join(";", f)
    End Function

End Class
