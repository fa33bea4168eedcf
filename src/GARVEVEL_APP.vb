' Holds the shared state of a Windows Forms window: a serial port, byte buffers, paired
' per-channel data tables, file dialogs and numeric working values that the rest of the class
' reads and writes. The constructor builds the designer controls. Dispose releases the designer
' component container before disposing the base form.
Imports System.Math
Imports System.ComponentModel
Imports System.ValueType
Imports System.Threading.Thread
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Color
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods attach to this port's events through Handles clauses.
    ''' </summary>
    Private WithEvents SerialPort1 As New System.IO.Ports.SerialPort()
    Dim BufferIn(64) As Byte                                                                  'buffer d'entrï¿½e sur 64 octets
    Dim BufferOut(64) As Byte                                                                 'buffer de sortie sur 64 octets
    Dim dt_ch3 As New DataTable
    Dim dt As New DataTable
    Dim saveFileDialog1 As New SaveFileDialog()
    Dim OpenFileDialog1 As New OpenFileDialog()
    Dim TempBuffer(64) As Byte
    Dim CH(5) As String
    ''' <summary>
    ''' A single-element array because String.Split takes its separators as an array.
    ''' </summary>
    Dim StringSeparators() As String = {";"}
    Dim dt_T1 As New DataTable
    Dim dt_T2 As New DataTable
    Dim dt_T3 As New DataTable
    Dim dt_T4 As New DataTable
    Dim dt_T5 As New DataTable
    Dim dt_T6 As New DataTable
    Dim dt_T7 As New DataTable
    Dim dt_T8 As New DataTable
    Dim dt_T1_SUMMARY As New DataTable
    Dim dt_T2_SUMMARY As New DataTable
    Dim dt_T3_SUMMARY As New DataTable
    Dim dt_T4_SUMMARY As New DataTable
    Dim dt_T5_SUMMARY As New DataTable
    Dim dt_T6_SUMMARY As New DataTable
    Dim dt_T7_SUMMARY As New DataTable
    Dim dt_T8_SUMMARY As New DataTable
    Dim y1, y2, y3, y4, y5, y6, y7, y8, y9, y10 As Double
    Dim waiver, steady_state, f_end_time, fmax_value, fmax_time, ito, isp, mgr, mgr_start, mgr_end, tburn As Double
    Dim CH2_y_min_abs, CH2_y_max_abs, CH3_y_min_abs, CH3_y_max_abs, CH4_y_min_abs, CH4_y_max_abs, CH5_y_min_abs, CH5_y_max_abs As Double
    Dim x_min, x_max, array_counter, linecount, pHandle1, HID_Connected, weight As Integer
    Dim motor_level, help_txt, SaveString As String
    Dim temp_string_array() As String
    Dim dft_data() As Double
    Dim objMutex As System.Threading.Mutex

    ''' <summary>
    ''' InitializeComponent must run first so designer-created controls exist before anything uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace le Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form is disposed even if disposing the components
        ' throws.
        Try
            ' The container is Nothing when the designer added no components. When disposing is
            ' False, the call comes from finalization and managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

End Class
