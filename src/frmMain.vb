Imports System.IO
Imports System.IO.File
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbSI2ValvePriority As ComboBox
    Friend WithEvents lblSI2Valve As Label
    Friend WithEvents tbCurrSC4SNValveSet As TextBox
    Friend WithEvents tbCurrPCSNValveSet As TextBox
    Friend WithEvents tbCurrSC3SNValveSet As TextBox
    Friend WithEvents lblICSNValve As Label
    Friend WithEvents tbCurrSC2SNValveSet As TextBox
    Friend WithEvents lblSI4Valve As Label
    Friend WithEvents lblPIValve As Label
    Friend WithEvents tbCurrSC1SNValveSet As TextBox
    Friend WithEvents lblSI1Valve As Label
    Friend WithEvents lblSI3Valve As Label
    Friend WithEvents lblValvePriority2 As Label
    Friend WithEvents lblUbecPriority As Label
    Friend WithEvents chkNoLEDs As CheckBox

#Region "Constants used to control the UI"

    Dim ipanel As Integer
    

#End Region


#Region "Configuration cross reference info"
    'Instead of a series of if/then blocks to perform a similar function for every control on the form I decided to try a table look up approach
    'All of the following array's can be complete referenced by the control index.

    'Control type/name/value.  These arrays contain the control type, name, and value.
    'For a combo box selection the Value contains the selection index to set on reading the configuration file and the selection name to save in the config file.
    'To Read config info I search the array for a matching control name and if found read the information and set the control value.
    'To Save Config info, I iterate the array and read the control value and based on the type and property save a value appropriately.
    'In most cases the value for a given control in the array is 0, and it is updated as the form is loaded.
    'These arrays are filled and dimensioned when the form is loaded so that that editing is easier since the data is all layed out in VB.
    Public sControlType() As String
    ''' <summary>
    ''' These arrays share one index with sControlType. Entry i in each array describes the same
    ''' control, so all of them have to be resized and filled together to stay aligned.
    ''' </summary>
    Public sControlName() As String
    ''' <summary>
    ''' This holds a string even when the control is a combo box. Per the notes above, it is a
    ''' selection index on read and a selection name on save.
    ''' </summary>
    Public sControlValue() As String

    'Property type is simply name(type) or 1, 2, or 3 for save when reading and writing. (See save and load events)  This property is different than the name
    'of the property for the control.  this property name is used in reading and writing the config file.
    Public sControlProperty() As String
    'Each control that has an entry in the array has a selection number that gives the position of this control (ie radio button) in the overall selection
    'Typically the value here is empty or 0
    Public iChoiceNumber() As Integer
    'Form name identifies the form that contains the specific control
    Public sFormName() As String
#End Region

#Region "Constants used to determine default values from the customer identifier"
    'Constants for the various EXMs.
    Const SCORPION_EXM_7400 As String = "0002"
    ''' <summary>
    ''' These identifiers must stay four-character strings. Values such as "001C" and "091C" contain
    ''' letters and are not decimal numbers. Leading zeros are part of the value, so "0002" and "2"
    ''' do not match as strings.
    ''' </summary>
    Const LANDATRO_SCORPION_EXM As String = "0902"
    Const SKYSTREAM As String = "1002"
    Const HP_EXM As String = "0003"
    Const SCORPION_FFFP As String = "0004"
    Const LANDATRO_SCORPION_FFFP As String = "0904"
    Const SIDEWINDER_EXM As String = "0005"
    Const LANDATRO_SIDEWINDER_EXM As String = "0905"
    Const RALNEREN_ARFF As String = "1106"
    'Sidewinder Auto oscillating 
    Const HERO_PIPE_SIDEWINDER As String = "0007"    'Not defined yet
    Const AUTO_OSCILLATE_SIDEWINDER As String = "0008"   'Not defined yet
    Const COBRA_EXM_7200SD As String = "0011"
    Const COBRA_EXM_7200HD As String = "0012"
    Const LANDATRO_COBRA_EXM_7200LA As String = "0913"
    Const LANDATRO_SCORPION_EXM_LA As String = "0914"
    Const LANDATRO_COBRA_EXM_7200SZ As String = "0915"
    Const VALLEY_EXM As String = "0016"
    Const SELVOLIA_7100 As String = "1205"
    Const RALNEREN_7100 As String = "1105"
    Const LANDATRO_COBRA_7200HD As String = "0912"
    Const SELVOLIA_COBRA_7200HD As String = "1212"
    Const SELVOLIA_COBRA_7200HD_FOAM As String = "1218"
    Const LANDATRO_HP_EXM As String = "0903"
    Const RBA_COBRA_7200SD As String = "1311"
    Const SIDEWINDER_SD As String = "0019"
    Const RBA_SCORPION_EXM As String = "1302"
    Const SIDEWINDER_HD As String = "001C"
    Const LANDATRO_SIDEWINDER_HD As String = "091C"
    Const LANDATRO_SIDEWINDER_SD As String = "0919"
    Const SELVOLIA_SIDEWINDER_SD As String = "1219"
    Const SELVOLIA_SIDEWINDER_HD As String = "121C"
    Const RALNEREN_7100_SD As String = "1119"
    Const RALNEREN_7100_HD As String = "111C"
    Const SCORPION_EXM_8294 As String = "001A"  'CAFS models will be identified after 7500 launch.
    Const SCORPION_EXM_7400_2 As String = "001D"
    Const SCORPION_EXM_7400_2_FFFP As String = "001E"
    Const SCORPION_8294_FFFP As String = "001F"
    Const SKYSTREAM_7500 As String = "0020"
    Const SKYSTREAM_7500_FFFP As String = "0021"
    Const SKYSTREAM_7500_2 As String = "0022"
    Const SKYSTREAM_7500_2_FFFP As String = "0023"
    Const MAGNUM As String = "001B"
    Const RBA_BOA_EXM As String = "1324"
    Const BOA As String = "0025"

    ''' <summary>
    ''' Both strings start as Nothing, not an empty string. String methods called on them before
    ''' assignment throw NullReferenceException.
    ''' </summary>
    Dim sMonitorTypeOut As String
    ''' <summary>
    ''' Per the region title, default values are chosen by matching this value against the
    ''' four-character constants above.
    ''' </summary>
    Dim sCustomerIdent As String

    'RF gateway warning text.  This text is displayed to an end user if RF gateway is selected
    Const RFGatewayMsg As String = "RF is automatically present in the monitor.  " & _
        "You only need RF and CAN both enabled for the input control if you are using two CAN buses and want to connect them via RF gateway." & vbCrLf & vbCrLf & vbCrLf & "Note the following when doing this:" & vbCrLf & "   1. The valve must be connected on the same CAN bus as the monitor " & vbCrLf & "   for the hand held to control the valve." & vbCrLf & "   2. Each end of the CAN buses must be terminated."


    Const RFOEMMsg As String = "WARNING: The 7073 OEM interface modules have no RF capability. Therefore while selecting RF with 7073 modules is possible, it will have no effect. ONLY 7070 OEM interface modules with a 7061 RF module installed or 7072 OEM interface modules are RF capable when RF is selected here. "


#End Region


End Class
