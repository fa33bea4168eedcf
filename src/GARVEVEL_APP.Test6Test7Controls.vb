' Builds an engine listing and chart from a chosen range of dt_T6 rows, and replays a saved T7
' text file through the packet parser so its raw channels become dt_T7 rows and
' semicolon-separated output. Button_OPEN_T7_Click feeds each file line to PortDataReceived_T7
' through the shared fields line and TempBuffer. The two methods also share input_string,
' output_string, counter and info_ok, which the open handler zeroes before parsing.
' Button_RESET_T7_Click restores the T7 controls to their defaults. A reset must come before
' another open, because opening stops while the input or output box holds text.
Imports System
Imports System.Text
Imports System.IO.Ports                        'per poter utilizzare la com
Imports System.Threading                       'per poter utilizzare le istruzioni Thread
Imports System.Data
Imports System.Data.Odbc 'per eventuali database Access
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Xml.Serialization

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form
#Region "VARIABILI GLOBALI"

    '************************************************
    '*****VARIABILI LEGATE ALLA COMUNICAZIONE RS232**
    '************************************************

    '************************************************
    '****COEFFICIENTI PER I CANALI DI MISURA1,2,3,4***
    '************************************************

    '************************************************
    '******VARIABILI PER CALCOLO DELL'ENGINE*********
    '************************************************

    '************************************************
    '******VARIABILI PER CHART ESERCIZIO DI T7********
    '************************************************
    Dim T7_y_min_abs As Double
    ''' <summary>
    ''' Read by the Y-max text box handler as the fallback axis maximum, rounded to 2 decimals,
    ''' whenever that box is emptied; T7_y_min_abs plays the same part for the minimum.
    ''' </summary>
    Dim T7_y_max_abs As Double

#End Region

#Region "CONTROLLI"
#End Region

#Region "CREA FILE ENGINE T6"

    ''' <summary>
    ''' These two handlers keep WAIVER and INCREMENTAL from both being checked. Both may still be
    ''' unchecked. Unchecking the other box raises its handler, but that handler acts only on a
    ''' check, so there is no loop.
    ''' </summary>
    Private Sub CheckBox_WAIVER_T6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_WAIVER_T6.CheckedChanged
        If CheckBox_WAIVER_T6.Checked = True Then
            CheckBox_INCREMENTAL_T6.Checked = False
        End If
    End Sub

    Private Sub CheckBox_INCREMENTAL_T6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_INCREMENTAL_T6.CheckedChanged
        If CheckBox_INCREMENTAL_T6.Checked = True Then
            CheckBox_WAIVER_T6.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the listing and chart from rows f_start_position+1 through f_end_position of dt_T6.
    ''' Column 1 is time, column 2 is channel A and column 3 is channel B. Each point is shifted by
    ''' f_start_time and f_start_value, then rounded to 3 decimals.
    ''' </summary>
    Private Sub Button_ENG_T6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ENG_T6.Click
        'print engine information and data on textbox and charts

        Dim i As Integer
        Dim j As Integer

        ' Runs before anything is added, so points from an earlier click are not shown with the
        ' new ones.
        ResetEng() 'reset the engine data

        TextBox_ENG_MGR.Text = TextBox_MGR_T6.Text
        ' The rounded favg is appended to motor_class; for example, favg 12.6 adds "13".
        TextBox_ENG_CODE.Text = motor_class + Math.Round(favg, 0).ToString

        ' A single text buffer serves both channels. If both boxes are checked, channel B's lines
        ' follow channel A's, and both land in the same "ENG" series.
        temp_string = ""

        If CheckBox_CHA_T6.Checked = True Then

            ' The start row itself is skipped, so the first listed point is the sample after it.
            For i = f_start_position + 1 To f_end_position
                x = Double.Parse(dt_T6.Rows(i).Item(1)) - f_start_time
                y = Double.Parse(dt_T6.Rows(i).Item(2)) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                temp_string = temp_string + x.ToString + " " + y.ToString + vbNewLine
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next i

            ' When the last value is not zero after rounding, a closing line with y = 0 goes into
            ' the text only, not the chart. Its x is the span from the start row to the end row
            ' plus one more sample interval. Example: start 0.100, previous 1.090 and end 1.100
            ' give 1.000 + 0.010 = 1.010.
            If Math.Round(Double.Parse(dt_T6.Rows.Item(f_end_position).Item(2)), 3) <> 0 Then
                x = Math.Round(Double.Parse(dt_T6.Rows.Item(f_end_position).Item(1)) - Double.Parse(dt_T6.Rows.Item(f_start_position).Item(1)), 3) + (Math.Round(Double.Parse(dt_T6.Rows.Item(f_end_position).Item(1)) - Double.Parse(dt_T6.Rows.Item(f_end_position - 1).Item(1)), 3))
                y = 0
                temp_string = temp_string + x.ToString + " " + y.ToString + vbNewLine
            End If

            TextBox_ENG_DATA.Text = temp_string

            TabControl1.SelectedTab = TabPage12
        End If

        If CheckBox_CHB_T6.Checked = True Then

            For j = f_start_position + 1 To f_end_position
                x = (Double.Parse(dt_T6.Rows(j).Item(1))) - f_start_time
                y = (Double.Parse(dt_T6.Rows(j).Item(3))) - f_start_value
                x = Math.Round(x, 3)
                y = Math.Round(y, 3)

                temp_string = temp_string + x.ToString + " " + y.ToString + vbNewLine
                Chart_ENG.Series("ENG").Points.AddXY(x, y)
                Chart_ENG.Series("ENG").ToolTip = "#VALX : #VALY"
            Next j

            ' Same closing line as for channel A, tested on column 3.
            If Math.Round(Double.Parse(dt_T6.Rows.Item(f_end_position).Item(3)), 3) <> 0 Then
                x = Math.Round(Double.Parse(dt_T6.Rows.Item(f_end_position).Item(1)) - Double.Parse(dt_T6.Rows.Item(f_start_position).Item(1)), 3) + (Math.Round(Double.Parse(dt_T6.Rows.Item(f_end_position).Item(1)) - Double.Parse(dt_T6.Rows.Item(f_end_position - 1).Item(1)), 3))
                y = 0
                temp_string = temp_string + x.ToString + " " + y.ToString + vbNewLine
            End If

            TextBox_ENG_DATA.Text = temp_string

            TabControl1.SelectedTab = TabPage12
        End If
    End Sub
#End Region

#Region "PLOTTA OFF-LINE T7"
    ''' <summary>
    ''' The four channel handlers leave at most one of CHA, CHB, CHC and CHT checked. Each clears
    ''' the others only when its own box becomes checked, so the cascaded events stop there.
    ''' </summary>
    Private Sub CheckBox_CHA_T7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_CHA_T7.CheckedChanged
        If CheckBox_CHA_T7.Checked = True Then
            CheckBox_CHB_T7.Checked = False
            CheckBox_CHC_T7.Checked = False
            CheckBox_CHT_T7.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHB_T7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_CHB_T7.CheckedChanged
        If CheckBox_CHB_T7.Checked = True Then
            CheckBox_CHA_T7.Checked = False
            CheckBox_CHC_T7.Checked = False
            CheckBox_CHT_T7.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHC_T7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_CHC_T7.CheckedChanged
        If CheckBox_CHC_T7.Checked = True Then
            CheckBox_CHA_T7.Checked = False
            CheckBox_CHB_T7.Checked = False
            CheckBox_CHT_T7.Checked = False
        End If
    End Sub

    Private Sub CheckBox_CHT_T7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_CHT_T7.CheckedChanged
        If CheckBox_CHT_T7.Checked = True Then
            CheckBox_CHA_T7.Checked = False
            CheckBox_CHB_T7.Checked = False
            CheckBox_CHC_T7.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Plotting is handed to PlotOffLine_T7 and uses the current contents of dt_T7.
    ''' </summary>
    Private Sub Button_PLOT_T7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PLOT_T7.Click
        PlotOffLine_T7()
    End Sub

    Private Sub Button_IMG_T7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_IMG_T7.Click
        ' Makes a bitmap the size of the form and copies the screen area at the form's location
        ' into it. Anything on top of the form is captured too.
        Dim bm As New System.Drawing.Bitmap(Me.Width, Me.Height, Global.System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim g As System.Drawing.Graphics
        g = System.Drawing.Graphics.FromImage(bm)
        g.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size, CopyPixelOperation.SourceCopy)
        ' Parts of the timestamp are not zero-padded, so month 3 gives "_3_". The file goes to the
        ' current directory, which Explorer then opens.
        bm.Save(System.IO.Directory.GetCurrentDirectory() & "/GLCD_THRUST_STAND_T7_" & Date.Now.Year & "_" & Date.Now.Month & "_" & Date.Now.Day & "_" & Date.Now.Hour & "_" & Date.Now.Minute & "_" & Date.Now.Second & ".png", System.Drawing.Imaging.ImageFormat.Png)
        System.Diagnostics.Process.Start("explorer.exe", System.IO.Directory.GetCurrentDirectory())

    End Sub

    Private Sub Button_OPEN_T7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OPEN_T7.Click
        Dim ObjReader As System.IO.StreamReader

        ' An exclamation box has only an OK button, so this always exits when either box has text.
        ' Button_RESET_T7_Click clears both boxes.
        If TextBox_INPUT_T7.Text <> "" Or TextBox_OUTPUT_T7.Text <> "" Then
            If MsgBox("INPUT AND/OR OUTPUT NOT EMPTY", MsgBoxStyle.Exclamation, "MESSAGE") = MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        OpenFileDialog1.Title = "Please Select a File"
        OpenFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory()
        OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

        ' Parser state is zeroed here so PortDataReceived_T7 reads the first non-comment line as
        ' packet 0 (coefficients) and the next as packet 1 (info).
        input_string = ""
        output_string = ""
        counter = 0
        info_ok = 0
        dt_T7.Clear()
        Me.Cursor = Cursors.WaitCursor

        Try
            If (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

                ObjReader = New System.IO.StreamReader(OpenFileDialog1.FileName)

                ' This seed starts with an apostrophe, so the first pass only reads a line and
                ' sends nothing to the parser.
                line = "''''"

                ' Stops at the first empty line or at end of file, since ReadLine then returns
                ' Nothing and VB treats Nothing as equal to "". Lines that start with an
                ' apostrophe are read past.
                Do While line <> ""
                    Application.DoEvents()
                    If Strings.Left(line, 1) <> "'" Then
                        TempBuffer = System.Text.Encoding.ASCII.GetBytes(line)
                        PortDataReceived_T7()
                        line = ObjReader.ReadLine()
                    Else
                        line = ObjReader.ReadLine()
                    End If
                Loop

                ObjReader.Close()
            End If
        Catch Ex As Exception
            ' On an error the loop stops, and whatever was parsed before it is still written to
            ' the text boxes below.
            MsgBox("THE FILE COULD NOT BE OPENED" + vbNewLine + "Error message:" + vbNewLine + vbNewLine + Ex.Message, , "ERROR")
        End Try

        'scrive sulle textbox
        TextBox_INPUT_T7.Text = input_string
        ' The output box holds only data rows. The coefficient and info lines add no output.
        TextBox_OUTPUT_T7.Text = output_string
        Me.Cursor = Cursors.Default

    End Sub
#End Region

#Region "GESTIONE PORTA RS232 T7"
    ''' <summary>
    ''' Each call takes one line from TempBuffer and appends it to input_string, even when it is a
    ''' comment. The line is split on StringSeparators. CH(0) to CH(4) shift into CH(1) to CH(5),
    ''' and CH(0) becomes the running counter.
    ''' </summary>
    Sub PortDataReceived_T7()      'evento che riceve il dato dalla seriale ogni volta che Š disponibile
        input_string = input_string + System.Text.Encoding.ASCII.GetString(TempBuffer) + vbNewLine
        line = System.Text.Encoding.ASCII.GetString(TempBuffer)

        If Strings.Left(line, 1) = "'" Then
            Exit Sub
        End If

        CH = line.Split(StringSeparators, StringSplitOptions.None) 'uso una string senza nulla

        'CH(0)=num_pacchetto CH(1)=nome_test CH(2)=n_test CH(3)=mgr 
        'CH(4)=trigger_port CH(5)=tempo CH(6)=A CH(7)=B CH(8)=C CH(9)=T

        For i = 5 To 1 Step -1                  'sposta di un posto a destra tutti i componenti
            CH(i) = CH(i - 1)                   'aggiorna i dati sul portarighe
        Next

        CH(0) = counter.ToString                'inserisce contatore al posto del numero di pacchetto

        ' This test comes before the info step below. On the info packet info_ok is still 0, so
        ' that packet never becomes a data row.
        If info_ok = 1 Then 'se gi‡ ricevute le info

            'TRASFORMAZIONE IN SI E PLOTTAGGIO DELLE VARIABILI 
            coefa = CDbl(TextBox_COEF_A_T7.Text)
            coefb = CDbl(TextBox_COEF_B_T7.Text)
            coefc = CDbl(TextBox_COEF_C_T7.Text)
            coeft = CDbl(TextBox_COEF_T_T7.Text)

            ' Example: raw 1000 with coefa 1 gives 1000 × 1 × 0.00980665 = 9.80665, stored as
            ' "9.81".
            temp = Double.Parse(CH(2)) * coefa * 0.00980665                 'converte da KGfa Newton
            CH(2) = Math.Round(temp, 2).ToString

            temp = Double.Parse(CH(3)) * coefb * 0.00980665                 'converte da Kgf a Newton
            CH(3) = Math.Round(temp, 2).ToString

            temp = Double.Parse(CH(4)) * coefc * 0.00980665                 'converte da Kgf a Newton
            CH(4) = Math.Round(temp, 2).ToString

            ' Example: raw 1500 with coeft 1000 gives "1.5".
            temp = Double.Parse(CH(5)) / coeft            'converte ms in s
            CH(5) = Math.Round(temp, 2).ToString


            dt_T7.Rows.Add(CH(0), CH(1), CH(2), CH(3), CH(4), CH(5))
            ' Adds the six columns of the newest row, joined by semicolons, to output_string.
            output_string = output_string + dt_T7.Rows.Item(dt_T7.Rows.Count - 1).Item(0).ToString + ";" + dt_T7.Rows.Item(dt_T7.Rows.Count - 1).Item(1).ToString + ";" + dt_T7.Rows.Item(dt_T7.Rows.Count - 1).Item(2).ToString + ";" + dt_T7.Rows.Item(dt_T7.Rows.Count - 1).Item(3).ToString + ";" + dt_T7.Rows.Item(dt_T7.Rows.Count - 1).Item(4).ToString + ";" + dt_T7.Rows.Item(dt_T7.Rows.Count - 1).Item(5).ToString + Environment.NewLine

        End If

        ' Fields 2 to 5 of packet 0 become the coefficients. A text box is filled only when it is
        ' empty, so values the user typed are kept.
        If counter = 0 And info_ok = 0 Then 'ricevi coefficienti dal pacchetto 0
            coefa = Double.Parse(CH(2))
            coefb = Double.Parse(CH(3))
            coefc = Double.Parse(CH(4))
            coeft = Double.Parse(CH(5))

            If TextBox_COEF_A_T7.Text = "" Then
                TextBox_COEF_A_T7.Text = coefa.ToString
            End If
            If TextBox_COEF_B_T7.Text = "" Then
                TextBox_COEF_B_T7.Text = coefb.ToString
            End If
            If TextBox_COEF_C_T7.Text = "" Then
                TextBox_COEF_C_T7.Text = coefc.ToString
            End If
            If TextBox_COEF_T_T7.Text = "" Then
                TextBox_COEF_T_T7.Text = coeft.ToString
            End If
        End If
        ' Packet 1 fills the test info boxes if they are empty, then sets counter to 0 and info_ok
        ' to 1. After the increment below, the first data row gets counter 1.
        If counter = 1 And info_ok = 0 Then 'ricevi info dal pacchetto 1
            If TextBox_TEST_NAME_T7.Text = "" Then
                TextBox_TEST_NAME_T7.Text = CH(2)
            End If
            If TextBox_TEST_N_T7.Text = "" Then
                TextBox_TEST_N_T7.Text = CH(3)
            End If
            If TextBox_MGR_T7.Text = "" Then
                TextBox_MGR_T7.Text = CH(4)
            End If
            If TextBox_TRIG_PORT_T7.Text = "" Then
                TextBox_TRIG_PORT_T7.Text = CH(5)
            End If

            counter = 0
            info_ok = 1
        End If
        counter = counter + 1

    End Sub
#End Region

#Region "HIDE LABELS T7"
    ''' <summary>
    ''' Hides the nine result labels. The reset handler calls it so values from an earlier file are
    ''' not left showing.
    ''' </summary>
    Sub HideLabels_T7()
        Label_Fmax_T7.Visible = False
        Label_TFmax_T7.Visible = False
        Label_Favg_T7.Visible = False
        Label_Tburn_T7.Visible = False
        Label_Isp_T7.Visible = False
        Label_Ito_T7.Visible = False
        Label_Mgr_T7.Visible = False
        Label_CLASS_T7.Visible = False
        Label_M_LEVEL_T7.Visible = False
    End Sub
#End Region

#Region "GRIGLIE GRAFICO T7"
    ''' <summary>
    ''' The four grid handlers set the major or minor grid of one axis to match their box. Reset
    ''' unchecks all four, which turns the grids off.
    ''' </summary>
    Private Sub CheckBox_X_Mg_T7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_X_Mg_T7.CheckedChanged
        If CheckBox_X_Mg_T7.Checked = True Then
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MajorGrid.Enabled = True
        Else
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Xmg_T7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Xmg_T7.CheckedChanged
        If CheckBox_Xmg_T7.Checked = True Then
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MinorGrid.Enabled = True
        Else
            Chart_T7.ChartAreas("ChartArea_T7").AxisX.MinorGrid.Enabled = False
        End If

    End Sub

    Private Sub CheckBox_Y_Mg_T7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Y_Mg_T7.CheckedChanged
        If CheckBox_Y_Mg_T7.Checked = True Then
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MajorGrid.Enabled = True
        Else
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MajorGrid.Enabled = False
        End If
    End Sub

    Private Sub CheckBox_Ymg_T7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Ymg_T7.CheckedChanged
        If CheckBox_Ymg_T7.Checked = True Then
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MinorGrid.Enabled = True
        Else
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.MinorGrid.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Text that does not parse raises an exception that is caught with no action, so the axis
    ''' keeps its old minimum. An empty box falls back to T7_y_min_abs.
    ''' </summary>
    Private Sub TextBox_Ymin_T7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Ymin_T7.TextChanged
        If TextBox_Ymin_T7.Text <> "" Then
            Try
                Chart_T7.ChartAreas("ChartArea_T7").AxisY.Minimum = Double.Parse(TextBox_Ymin_T7.Text)
            Catch ex As Exception

            End Try
        Else
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.Minimum = Math.Round(T7_y_min_abs, 2)
        End If
    End Sub

    ''' <summary>
    ''' Works the same way for the maximum, with T7_y_max_abs as the fallback.
    ''' </summary>
    Private Sub TextBox_Ymax_T7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Ymax_T7.TextChanged
        If TextBox_Ymax_T7.Text <> "" Then
            Try
                Chart_T7.ChartAreas("ChartArea_T7").AxisY.Maximum = Double.Parse(TextBox_Ymax_T7.Text)
            Catch ex As Exception

            End Try
        Else
            Chart_T7.ChartAreas("ChartArea_T7").AxisY.Maximum = Math.Round(T7_y_max_abs, 2)
        End If
    End Sub
#End Region

#Region "RESET CHART T7"
    ''' <summary>
    ''' Clearing boxes and unchecking checkboxes here raises their handlers. The Y-limit handlers
    ''' reset the axis to the stored bounds, and the grid handlers turn the grids off.
    ''' </summary>
    Private Sub Button_RESET_T7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RESET_T7.Click
        HideLabels_T7()
        Chart_T7.ChartAreas("ChartArea_T7").Visible = False
        Chart_T7.Series("T7_CHA").Points.Clear()
        Chart_T7.Series("T7_CHB").Points.Clear()
        Chart_T7.Series("T7_CHC").Points.Clear()
        Chart_T7.Series("T7_CHT").Points.Clear()
        dt_T7.Clear()
        ' Emptying these two boxes lets Button_OPEN_T7_Click run again.
        TextBox_INPUT_T7.Clear()
        TextBox_OUTPUT_T7.Clear()
        CheckBox_CHA_T7.Checked = False
        CheckBox_CHB_T7.Checked = False
        CheckBox_CHC_T7.Checked = False
        CheckBox_CHT_T7.Checked = False
        TextBox_Xmin_T7.Clear()
        TextBox_Ymin_T7.Clear()
        TextBox_Xmax_T7.Clear()
        TextBox_Ymax_T7.Clear()
        CheckBox_X_Mg_T7.Checked = False
        CheckBox_Y_Mg_T7.Checked = False
        CheckBox_Xmg_T7.Checked = False
        CheckBox_Ymg_T7.Checked = False
        CheckBox_WAIVER_T7.Checked = False
        ' The waiver, increment and steady-state boxes go back to their defaults of 0.5, 3 and
        ' 0.25, with INCREMENTAL checked.
        TextBox_WAIVER_T7.Text = "0.5"
        CheckBox_INCREMENTAL_T7.Checked = True
        TextBox_INCREMENTS_T7.Text = "3"
        TextBox_STEADY_STATE_T7.Text = "0.25"
        ' Empty coefficient and info boxes let the next file's packets 0 and 1 fill them.
        TextBox_COEF_A_T7.Clear()
        TextBox_COEF_C_T7.Clear()
        TextBox_COEF_B_T7.Clear()
        TextBox_COEF_T_T7.Clear()
        TextBox_TEST_N_T7.Clear()
        TextBox_TRIG_PORT_T7.Clear()
        TextBox_TEST_NAME_T7.Clear()
        TextBox_MGR_T7.Clear()
        TextBox_NOTES_T7.Clear()
    End Sub
#End Region

End Class
