' Handles the form's startup and shutdown and its USB HID device callbacks. Load allows only one
' running instance through a named mutex and switches the thread to en-US culture before
' connecting to the HID device. It then hides result controls, gives the DataTables dt and dt_T1
' to dt_T8 the columns CH0 to CH5, gives dt_T1_SUMMARY to dt_T8_SUMMARY the columns X and Y, loads
' RTF help text and appends a start line to temp.log. At run time OnPlugged, OnUnplugged,
' OnChanged and OnRead share HID_Connected, apply_button, BufferIn, TempBuffer and the sw writer.
' OnRead copies each report through PassBuffer and, while apply_button is 1, calls
' PortDataReceived.
Imports RALNOLIN.HIDDLLInterface
Imports System.Math
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Threading.Thread
Imports System.Globalization
Imports System.Text
Imports System.Windows
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports DSPLib

Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the class attach to these controls through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents Button_ENG_T8 As System.Windows.Forms.Button
    Friend WithEvents Button_ENG_T7 As System.Windows.Forms.Button
    Friend WithEvents Button_ENG_T6 As System.Windows.Forms.Button
    Friend WithEvents Button_ENG_T5 As System.Windows.Forms.Button
    Friend WithEvents Button_ENG_T4 As System.Windows.Forms.Button
    Friend WithEvents Button_ENG_T3 As System.Windows.Forms.Button
    Friend WithEvents Button_ENG_T2 As System.Windows.Forms.Button
    Friend WithEvents Button_ENG_T1 As System.Windows.Forms.Button
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents RadioButton_CALIBRATION As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_DL_MEM3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_DL_MEM2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_DL_MEM1 As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton_FORMAT As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_NET As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_GROSS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TARE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_OFFSET As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_CAL_WEIGHT As System.Windows.Forms.TextBox
    Friend WithEvents OvalShape3 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape2 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents OvalShape4 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents CheckBox_KG_GR As System.Windows.Forms.CheckBox
    Friend WithEvents Label_weight As System.Windows.Forms.Label
    Friend WithEvents Button_DFT As System.Windows.Forms.Button
    Friend WithEvents ProgressBar_Main As System.Windows.Forms.ProgressBar

#Region "Form Load & Closing"
    Private Sub GARVEVEL_APP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'check for previous instance
        objMutex = New System.Threading.Mutex(False, "MyApplicationName")
        ' WaitOne with a zero timeout returns at once; False means another process already owns
        ' the mutex named "MyApplicationName", so this instance closes its handle and End stops
        ' the process before any setup runs.
        If objMutex.WaitOne(0, False) = False Then
            objMutex.Close()
            objMutex = Nothing
            MessageBox.Show("Another instance is already running!")
            End
        End If

        'force conversions to use english culture
        CurrentThread.CurrentCulture = New CultureInfo("en-US")

        ' Runs after the en-US culture is set, so number formatting and parsing from here on use a
        ' period as the decimal separator, whatever the system locale.
        ConnectToHID(Me)

        ' Calibration, weighing and memory controls start hidden, and the R labels are hidden by
        ' HideLabels below.
        CheckBox_DL_MEM1.Visible = False
        CheckBox_DL_MEM2.Visible = False
        CheckBox_DL_MEM3.Visible = False
        CheckBox_OFFSET.Visible = False
        CheckBox_TARE.Visible = False
        CheckBox_GROSS.Visible = False
        CheckBox_NET.Visible = False
        CheckBox_KG_GR.Visible = False
        Me.Label2.Visible = False
        Me.Label_weight.Visible = False
        Me.TextBox_CAL_WEIGHT.Visible = False
        Me.OvalShape1.Visible = False
        Me.OvalShape2.Visible = False
        Me.OvalShape3.Visible = False
        Me.OvalShape4.Visible = False

        ' Columns.Add with only a name creates String columns, so values stored in dt are text and
        ' must be converted when read back as numbers.
        dt.Columns.Add("CH0")
        dt.Columns.Add("CH1")
        dt.Columns.Add("CH2")
        dt.Columns.Add("CH3")
        dt.Columns.Add("CH4")
        dt.Columns.Add("CH5")

        ' apply_button is the flag OnRead checks before calling PortDataReceived; OnUnplugged sets
        ' it and HID_Connected back to 0.
        counter = 0
        info_ok = 0
        HID_Connected = 0
        apply_button = 0
        realtime = 0

        Label_Status.Text = ""

        ' HideLabels
        HideLabels()

        'initialize
        CH2_live_y_min = 10000000000.0
        ' The minimums start at 1e10 and the maximums at -1e10, so a running update with less-than
        ' and greater-than tests replaces both with the first sample, e.g. a first value of 5.2
        ' becomes both min and max. Only CH2 to CH5 are seeded here.
        CH2_live_y_max = -10000000000.0
        CH2_live_y_min_abs = 10000000000.0
        CH2_live_y_max_abs = -10000000000.0
        CH3_live_y_min = 10000000000.0
        CH3_live_y_max = -10000000000.0
        CH3_live_y_min_abs = 10000000000.0
        CH3_live_y_max_abs = -10000000000.0
        CH4_live_y_min = 10000000000.0
        CH4_live_y_max = -10000000000.0
        CH4_live_y_min_abs = 10000000000.0
        CH4_live_y_max_abs = -10000000000.0
        CH5_live_y_min = 10000000000.0
        CH5_live_y_max = -10000000000.0
        CH5_live_y_min_abs = 10000000000.0
        CH5_live_y_max_abs = -10000000000.0


        'data table ini
        dt_T1.Columns.Add("CH0")
        ' dt_T1 to dt_T8 each get the same six String columns as dt, and each is followed by
        ' hiding that table's detail labels and its six SUMMARY labels.
        dt_T1.Columns.Add("CH1")
        dt_T1.Columns.Add("CH2")
        dt_T1.Columns.Add("CH3")
        dt_T1.Columns.Add("CH4")
        dt_T1.Columns.Add("CH5")

        'labels ini
        HideLabels_T1()
        ' The SUMMARY labels are hidden here, separately from HideLabels_T1.
        Me.Label_Fmax_T1_SUMMARY.Visible = False
        Me.Label_Favg_T1_SUMMARY.Visible = False
        Me.Label_Ito_T1_SUMMARY.Visible = False
        Me.Label_Isp_T1_SUMMARY.Visible = False
        Me.Label_Tburn_T1_SUMMARY.Visible = False
        Me.Label_Mgr_T1_SUMMARY.Visible = False

        'data table ini
        dt_T2.Columns.Add("CH0")
        dt_T2.Columns.Add("CH1")
        dt_T2.Columns.Add("CH2")
        dt_T2.Columns.Add("CH3")
        dt_T2.Columns.Add("CH4")
        dt_T2.Columns.Add("CH5")

        'labels ini
        HideLabels_T2()
        Me.Label_Fmax_T2_SUMMARY.Visible = False
        Me.Label_Favg_T2_SUMMARY.Visible = False
        Me.Label_Ito_T2_SUMMARY.Visible = False
        Me.Label_Isp_T2_SUMMARY.Visible = False
        Me.Label_Tburn_T2_SUMMARY.Visible = False
        Me.Label_Mgr_T2_SUMMARY.Visible = False

        'data table ini
        dt_T3.Columns.Add("CH0")
        dt_T3.Columns.Add("CH1")
        dt_T3.Columns.Add("CH2")
        dt_T3.Columns.Add("CH3")
        dt_T3.Columns.Add("CH4")
        dt_T3.Columns.Add("CH5")

        'labels ini
        HideLabels_T3()
        Me.Label_Fmax_T3_SUMMARY.Visible = False
        Me.Label_Favg_T3_SUMMARY.Visible = False
        Me.Label_Ito_T3_SUMMARY.Visible = False
        Me.Label_Isp_T3_SUMMARY.Visible = False
        Me.Label_Tburn_T3_SUMMARY.Visible = False
        Me.Label_Mgr_T3_SUMMARY.Visible = False

        'data table ini
        dt_T4.Columns.Add("CH0")
        dt_T4.Columns.Add("CH1")
        dt_T4.Columns.Add("CH2")
        dt_T4.Columns.Add("CH3")
        dt_T4.Columns.Add("CH4")
        dt_T4.Columns.Add("CH5")

        'labels ini
        HideLabels_T4()
        Me.Label_Fmax_T4_SUMMARY.Visible = False
        Me.Label_Favg_T4_SUMMARY.Visible = False
        Me.Label_Ito_T4_SUMMARY.Visible = False
        Me.Label_Isp_T4_SUMMARY.Visible = False
        Me.Label_Tburn_T4_SUMMARY.Visible = False
        Me.Label_Mgr_T4_SUMMARY.Visible = False

        'data table ini
        dt_T5.Columns.Add("CH0")
        dt_T5.Columns.Add("CH1")
        dt_T5.Columns.Add("CH2")
        dt_T5.Columns.Add("CH3")
        dt_T5.Columns.Add("CH4")
        dt_T5.Columns.Add("CH5")

        'labels ini
        HideLabels_T5()
        Me.Label_Fmax_T5_SUMMARY.Visible = False
        Me.Label_Favg_T5_SUMMARY.Visible = False
        Me.Label_Ito_T5_SUMMARY.Visible = False
        Me.Label_Isp_T5_SUMMARY.Visible = False
        Me.Label_Tburn_T5_SUMMARY.Visible = False
        Me.Label_Mgr_T5_SUMMARY.Visible = False

        'data table ini
        dt_T6.Columns.Add("CH0")
        dt_T6.Columns.Add("CH1")
        dt_T6.Columns.Add("CH2")
        dt_T6.Columns.Add("CH3")
        dt_T6.Columns.Add("CH4")
        dt_T6.Columns.Add("CH5")

        'labels ini
        HideLabels_T6()
        Me.Label_Fmax_T6_SUMMARY.Visible = False
        Me.Label_Favg_T6_SUMMARY.Visible = False
        Me.Label_Ito_T6_SUMMARY.Visible = False
        Me.Label_Isp_T6_SUMMARY.Visible = False
        Me.Label_Tburn_T6_SUMMARY.Visible = False
        Me.Label_Mgr_T6_SUMMARY.Visible = False

        'data table ini
        dt_T7.Columns.Add("CH0")
        dt_T7.Columns.Add("CH1")
        dt_T7.Columns.Add("CH2")
        dt_T7.Columns.Add("CH3")
        dt_T7.Columns.Add("CH4")
        dt_T7.Columns.Add("CH5")

        'labels ini
        HideLabels_T7()
        Me.Label_Fmax_T7_SUMMARY.Visible = False
        Me.Label_Favg_T7_SUMMARY.Visible = False
        Me.Label_Ito_T7_SUMMARY.Visible = False
        Me.Label_Isp_T7_SUMMARY.Visible = False
        Me.Label_Tburn_T7_SUMMARY.Visible = False
        Me.Label_Mgr_T7_SUMMARY.Visible = False

        'data table ini
        dt_T8.Columns.Add("CH0")
        dt_T8.Columns.Add("CH1")
        dt_T8.Columns.Add("CH2")
        dt_T8.Columns.Add("CH3")
        dt_T8.Columns.Add("CH4")
        dt_T8.Columns.Add("CH5")

        'labels ini
        HideLabels_T8()
        Me.Label_Fmax_T8_SUMMARY.Visible = False
        Me.Label_Favg_T8_SUMMARY.Visible = False
        Me.Label_Ito_T8_SUMMARY.Visible = False
        Me.Label_Isp_T8_SUMMARY.Visible = False
        Me.Label_Tburn_T8_SUMMARY.Visible = False
        Me.Label_Mgr_T8_SUMMARY.Visible = False

        'DFT button off
        Button_DFT.Enabled = False

        ' Each SUMMARY table holds two String columns, X and Y.
        dt_T1_SUMMARY.Columns.Add("X")
        dt_T1_SUMMARY.Columns.Add("Y")

        dt_T2_SUMMARY.Columns.Add("X")
        dt_T2_SUMMARY.Columns.Add("Y")

        dt_T3_SUMMARY.Columns.Add("X")
        dt_T3_SUMMARY.Columns.Add("Y")

        dt_T4_SUMMARY.Columns.Add("X")
        dt_T4_SUMMARY.Columns.Add("Y")

        dt_T5_SUMMARY.Columns.Add("X")
        dt_T5_SUMMARY.Columns.Add("Y")

        dt_T6_SUMMARY.Columns.Add("X")
        dt_T6_SUMMARY.Columns.Add("Y")

        dt_T7_SUMMARY.Columns.Add("X")
        dt_T7_SUMMARY.Columns.Add("Y")

        dt_T8_SUMMARY.Columns.Add("X")
        dt_T8_SUMMARY.Columns.Add("Y")


        ' The path is built from the current working directory, which can differ from the
        ' executable's folder when the program is started from elsewhere.
        Dim myStreamReader As New StreamReader(Directory.GetCurrentDirectory & "\" & "rtf.txt")


        help_txt = myStreamReader.ReadToEnd()

        Dim str_no_rtf_control_words As String = System.Text.RegularExpressions.Regex.Replace(help_txt, "\{\*?\\[^{}]+}|[{}]|\\\n?[A-Za-z]+\n?(?:-?\d+)?[ ]?", "")

        ' The whole file is assigned as RTF, so rtf.txt must hold valid RTF markup, or the Rtf
        ' setter throws.
        RichTextBox1.Rtf = help_txt

        ' The reader is closed only after the text has been read in full.
        myStreamReader.Close()

        Try
            'write and close file every time to avoid being locked by windows... not ideal but works!
            sw = My.Computer.FileSystem.OpenTextFileWriter(Directory.GetCurrentDirectory & "\" & "temp.log", True)
            ' OpenTextFileWriter with True appends, so each start adds a line to temp.log made of
            ' an apostrophe and the current time in general date format.
            sw.WriteLine("'" & Format(Now(), "General Date"))

            Try
                ' The close has its own Try, so a failure while closing does not show the
                ' open-failure message below.
                sw.Close()
            Catch ex As Exception
            End Try

        Catch ex As Exception
            ' Shown when the log cannot be opened or written; Load still completes.
            MsgBox("THE temp.log FILE CAN NOT BE OPENED." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "TEMP.LOG")
        End Try

    End Sub

    ''' <summary>
    ''' Releases the HID connection set up by ConnectToHID in Load.
    ''' </summary>
    Private Sub GARVEVEL_APP_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        DisconnectFromHID()

    End Sub
#End Region


#Region "hid driver"

    ''' <summary>
    ''' Only a device whose vendor and product IDs match VendorID1 and ProductID1 turns the button
    ''' green and sets HID_Connected to 1; other devices leave the state unchanged. BufferIn(0) is
    ''' cleared whatever the device.
    ''' </summary>
    Public Sub OnPlugged(ByVal pHandle1 As Integer)

        BufferIn(0) = 0
        If hidGetVendorID(pHandle1) = VendorID1 And hidGetProductID(pHandle1) = ProductID1 Then
            Button_GLCD_THRUST_STAND.BackColor = Color.Green
            HID_Connected = 1
        End If

    End Sub

    Public Sub OnUnplugged(ByVal pHandle1 As Integer)
        ' VB's And evaluates both sides, so both ID lookups always run.
        If hidGetVendorID(pHandle1) = VendorID1 And _
            hidGetProductID(pHandle1) = ProductID1 Then

            ' Read notifications are switched off for the device's handle, so OnRead stops firing
            ' for it.
            hidSetReadNotify(hidGetHandle(VendorID1, ProductID1), False)

            Button_GLCD_THRUST_STAND.BackColor = Color.Brown
            Label_Status.Text = ""
            HID_Connected = 0

            ' The button caption serves as the run state: "STOP" means an acquisition is active,
            ' and resetting both caption and apply_button ends it.
            If Button_Apply.Text = "STOP" Then
                'and reset apply button state
                apply_button = 0
                Button_Apply.Text = "APPLY"

                'try to close file, routine can write to file only every second, not in the adjust milliseconds of the real time aquisition!
                Try
                    ' Errors are swallowed because sw may already be closed.
                    sw.Close()
                Catch ex As Exception
                End Try
            End If

        End If

    End Sub

    ''' <summary>
    ''' Refreshes the pHandle1 field and enables read notifications so OnRead is called for incoming
    ''' reports; OnRead's own pHandle1 parameter shadows this field.
    ''' </summary>
    Public Sub OnChanged()
        pHandle1 = hidGetHandle(VendorID1, ProductID1)
        hidSetReadNotify(hidGetHandle(VendorID1, ProductID1), True)
    End Sub

    Public Sub OnRead(ByVal pHandle1 As Integer)

        ' Only a successful read is copied on to TempBuffer.
        If hidRead(pHandle1, BufferIn(0)) Then
            PassBuffer()
        End If

        ' This check does not depend on the hidRead result, so PortDataReceived runs on every
        ' notification while apply_button is 1.
        If apply_button = 1 Then
            PortDataReceived()
        End If

    End Sub

    '                                  HideLabels
    Sub HideLabels()
        ' Hides nine of the R labels, R1 to R11 without R4 and R8.
        Label_R1.Visible = False
        Label_R2.Visible = False
        Label_R3.Visible = False
        Label_R5.Visible = False
        Label_R6.Visible = False
        Label_R7.Visible = False
        Label_R9.Visible = False
        Label_R10.Visible = False
        Label_R11.Visible = False
    End Sub

    '                                  PassBuffer
    Sub PassBuffer()

        ' Copy elements from BufferIn to TempBuffer.
        ReDim TempBuffer(UBound(BufferIn))

        ' ReDim without Preserve clears TempBuffer and sizes it to UBound(BufferIn) + 1 elements.
        ' The loop drops BufferIn(0) and shifts the rest down one place: with UBound 64,
        ' TempBuffer(0 to 63) receives BufferIn(1 to 64) and TempBuffer(64) stays 0. If UBound is
        ' 0, the loop does not run.
        For i = 1 To UBound(BufferIn)
            TempBuffer(i - 1) = BufferIn(i)
        Next

    End Sub
#End Region

End Class
