' Declares, as one part of the GARVEVEL_APP form class, the controls whose names end in _T6 and
' _T5: text boxes, check boxes, labels, buttons, PowerPacks line shapes, a tab page and a chart.
' Every field is Friend WithEvents, so a Handles clause anywhere in the class can bind to its
' events, and assigning a new control to a field moves those bindings to it.
Imports System.IO.Ports 'serial port references
Imports System.IO 'named pipe library
Imports System.Text 'text manipulation library
Imports System.Threading 'thread library, needed to use threads
Imports Microsoft.Win32 'needed for writing registry entires on windows
Imports System.Runtime.InteropServices 'needed for windows function calls like sendmessage
Imports System.Xml.Serialization 'needed for saving XML property files
Imports System.Numerics
Imports System.Math
Imports DSPLib 'needed for fast unwrap function
Partial Public Class GARVEVEL_APP

    Inherits Form
    ''' <summary>
    ''' TextBox.Text is always a String, so axis limits and coefficients typed here must be parsed
    ''' before they are used as numbers.
    ''' </summary>
    Friend WithEvents TextBox_Ymax_T6 As TextBox
    Friend WithEvents TextBox_Ymin_T6 As TextBox
    Friend WithEvents TextBox_NOTES_T6 As TextBox
    Friend WithEvents TextBox_COEF_T_T6 As TextBox
    Friend WithEvents TextBox_COEF_C_T6 As TextBox
    Friend WithEvents TextBox_COEF_B_T6 As TextBox
    Friend WithEvents TextBox_COEF_A_T6 As TextBox
    Friend WithEvents TextBox_MGR_T6 As TextBox
    Friend WithEvents TextBox_TRIG_PORT_T6 As TextBox
    Friend WithEvents TextBox_TEST_N_T6 As TextBox
    Friend WithEvents TextBox_TEST_NAME_T6 As TextBox
    Friend WithEvents TextBox_Xmax_T6 As TextBox
    Friend WithEvents TextBox_Xmin_T6 As TextBox
    Friend WithEvents TextBox_INPUT_T6 As TextBox
    Friend WithEvents TextBox_OUTPUT_T6 As TextBox
    ''' <summary>
    ''' CheckBox_X_Mg_T6 and CheckBox_Xmg_T6 are separate controls with near-identical names, so a
    ''' handler or lookup must name the exact one; the Y pair below is the same.
    ''' </summary>
    Friend WithEvents CheckBox_X_Mg_T6 As CheckBox
    Friend WithEvents Label76 As Label
    Friend WithEvents CheckBox_Xmg_T6 As CheckBox
    Friend WithEvents Label_TFmax_T6 As Label
    Friend WithEvents CheckBox_Y_Mg_T6 As CheckBox
    Friend WithEvents Label78 As Label
    Friend WithEvents CheckBox_Ymg_T6 As CheckBox
    Friend WithEvents Label_Mgr_T6 As Label
    Friend WithEvents Label_Isp_T6 As Label
    Friend WithEvents Label_Ito_T6 As Label
    Friend WithEvents Label_M_LEVEL_T6 As Label
    Friend WithEvents Label_Tburn_T6 As Label
    Friend WithEvents Label_Favg_T6 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label_Fmax_T6 As Label
    Friend WithEvents Label_CLASS_T6 As Label
    Friend WithEvents CheckBox_CHC_T6 As CheckBox
    Friend WithEvents CheckBox_CHB_T6 As CheckBox
    Friend WithEvents CheckBox_CHA_T6 As CheckBox
    Friend WithEvents CheckBox_CHT_T6 As CheckBox
    ''' <summary>
    ''' A button's Click reaches code only through a Handles clause on this field or through
    ''' AddHandler, and setting the field to Nothing detaches the Handles-bound handlers.
    ''' </summary>
    Friend WithEvents Button_RESET_T6 As Button
    Friend WithEvents Button_IMG_T6 As Button
    Friend WithEvents Button_OPEN_T6 As Button
    Friend WithEvents Button_PLOT_T6 As Button
    ''' <summary>
    ''' A LineShape is drawn only once its Parent is a ShapeContainer, which here is
    ''' ShapeContainer7.
    ''' </summary>
    Friend WithEvents ShapeContainer7 As PowerPacks.ShapeContainer
    Friend WithEvents LineShape36 As PowerPacks.LineShape
    Friend WithEvents LineShape35 As PowerPacks.LineShape
    Friend WithEvents LineShape34 As PowerPacks.LineShape
    Friend WithEvents LineShape33 As PowerPacks.LineShape
    Friend WithEvents LineShape32 As PowerPacks.LineShape
    Friend WithEvents LineShape31 As PowerPacks.LineShape
    Friend WithEvents TabPage7 As TabPage
    ''' <summary>
    ''' The chart's data lives in its Series and ChartAreas collections.
    ''' </summary>
    Friend WithEvents Chart_T5 As DataVisualization.Charting.Chart
    Friend WithEvents CheckBox_INCREMENTAL_T5 As CheckBox
    Friend WithEvents CheckBox_WAIVER_T5 As CheckBox
    Friend WithEvents Label61 As Label
    Friend WithEvents TextBox_STEADY_STATE_T5 As TextBox
    Friend WithEvents TextBox_INCREMENTS_T5 As TextBox
    Friend WithEvents TextBox_WAIVER_T5 As TextBox
    Friend WithEvents TextBox_Ymax_T5 As TextBox
    Friend WithEvents TextBox_Ymin_T5 As TextBox
    Friend WithEvents TextBox_NOTES_T5 As TextBox
    Friend WithEvents TextBox_COEF_T_T5 As TextBox
End Class
