' Declares a Windows Forms user control that serves as the device-control, setup-calibration and
' control-type GUI through three interfaces, and holds its designer-created controls, one outward
' event, constants and working state. The controls cover X/Y/Z entry and record buttons, per-axis
' minimum and maximum boxes with option buttons, point-sequence list editing, deck-location
' selection and a deck layout view. The private fields keep references to the device, to several
' setup-calibration objects and to the active deck and head elements. With Option Strict Off, late
' binding and implicit narrowing conversions compile here without error.
Option Strict Off
Option Explicit On

Imports MileVia.Shared.GeneralInterfaces
Imports MileVia.Shared.DCCInterfaces
Imports MileVia.Maestro.DCC
Imports MileVia.Maestro.JogGantryControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ControlGUI
	Inherits System.Windows.Forms.UserControl
	Implements IDvDeviceControlGUI, IDvSetupCalibrationGUI, IGActiveXCtrlTypeGUI

#Region "Windows Form Designer generated code "
	''' <summary>
	''' Releases the designer's component container only on an explicit dispose (Disposing True).
	''' The finalizer path (Disposing False) skips managed cleanup and goes straight to the base
	''' class.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			' The container stays Nothing when the designer adds no components that need one, so
			' it is checked before Dispose is called.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs on both paths so that UserControl can free its window handle and child controls
		' whether or not managed cleanup ran.
		MyBase.Dispose(Disposing)
	End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control field is declared WithEvents, so event procedures in this class can attach to
    ''' it through a Handles clause. The suffixed names such as _txtX_1 and _txtX_4 are the names
    ''' the designer code refers to, so renaming one means renaming every reference to it.
    ''' </summary>
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdTest As System.Windows.Forms.Button
    Friend WithEvents cmdDeletePoint As System.Windows.Forms.Button
    Friend WithEvents cmdAddPoint As System.Windows.Forms.Button
    Friend WithEvents _cmdRecord_4 As System.Windows.Forms.Button
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents _txtX_4 As System.Windows.Forms.TextBox
    Friend WithEvents _txtY_4 As System.Windows.Forms.TextBox
    Friend WithEvents _txtZ_4 As System.Windows.Forms.TextBox
    Friend WithEvents lblSpeed As System.Windows.Forms.Label
    Friend WithEvents _lblX_4 As System.Windows.Forms.Label
    Friend WithEvents _lblY_4 As System.Windows.Forms.Label
    Friend WithEvents _lblZ_4 As System.Windows.Forms.Label
    Friend WithEvents _cmdConnectUSB_4 As System.Windows.Forms.Button
    Friend WithEvents lblHeadings As System.Windows.Forms.Label
    Friend WithEvents Frame7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCopyPaste As System.Windows.Forms.Button
    Friend WithEvents cmdDeletePointSeq As System.Windows.Forms.Button
    Friend WithEvents cmdAddPointSeq As System.Windows.Forms.Button
    Friend WithEvents txtPointSeqDesc As System.Windows.Forms.TextBox
    Friend WithEvents lstAvailPointSeqs As System.Windows.Forms.ListBox
    Friend WithEvents _Label1_4 As System.Windows.Forms.Label
    Friend WithEvents _cmdTaughtPos_4 As System.Windows.Forms.Button
    Friend WithEvents _ucLayout_1 As MileVia.Maestro.DeckLayoutUI.ucLayout
    Friend WithEvents _cmdConnectUSB_1 As System.Windows.Forms.Button
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTeachDevice As System.Windows.Forms.Label
    Friend WithEvents chkSpecialLocation As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSpecialLocation As System.Windows.Forms.ComboBox
    Friend WithEvents _cmdConnect_1 As System.Windows.Forms.Button
    Friend WithEvents lblSpecialLocations As System.Windows.Forms.Label
    Friend WithEvents _cmdTaughtPos_1 As System.Windows.Forms.Button
    Friend WithEvents _cmbDeckPushDir_1 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblCautionMessage_1 As System.Windows.Forms.Label
    Friend WithEvents _Label3_1 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtX_1 As System.Windows.Forms.TextBox
    Friend WithEvents _txtY_1 As System.Windows.Forms.TextBox
    Friend WithEvents _txtZ_1 As System.Windows.Forms.TextBox
    Friend WithEvents _cmdRecord_1 As System.Windows.Forms.Button
    Friend WithEvents _lblX_1 As System.Windows.Forms.Label
    Friend WithEvents _lvlY_1 As System.Windows.Forms.Label
    Friend WithEvents _lblZ_1 As System.Windows.Forms.Label
    Friend WithEvents txtDeckLocDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmdRecordLimit As System.Windows.Forms.Button
    ''' <summary>
    ''' The six option buttons and the six text boxes below them cover a minimum and a maximum for
    ''' each of the X, Y and Z axes.
    ''' </summary>
    Friend WithEvents optZMin As System.Windows.Forms.RadioButton
    Friend WithEvents optZMax As System.Windows.Forms.RadioButton
    Friend WithEvents optYMin As System.Windows.Forms.RadioButton
    Friend WithEvents optYMax As System.Windows.Forms.RadioButton
    Friend WithEvents optXMin As System.Windows.Forms.RadioButton
    Friend WithEvents optXMax As System.Windows.Forms.RadioButton
    Friend WithEvents txtZMin As System.Windows.Forms.TextBox
    Friend WithEvents txtZMax As System.Windows.Forms.TextBox
    Friend WithEvents txtYMin As System.Windows.Forms.TextBox
    Friend WithEvents txtYMax As System.Windows.Forms.TextBox
    Friend WithEvents txtXMin As System.Windows.Forms.TextBox
    Friend WithEvents txtXMax As System.Windows.Forms.TextBox
    Friend WithEvents _lblInstruction4_1 As System.Windows.Forms.Label
    Friend WithEvents lblInstruction2 As System.Windows.Forms.Label
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents lblInstruction6 As System.Windows.Forms.Label
    Friend WithEvents lblInstruction5 As System.Windows.Forms.Label
    Friend WithEvents _lblInstruction4_0 As System.Windows.Forms.Label
    Friend WithEvents lblInstruction3 As System.Windows.Forms.Label
    Friend WithEvents lblInstruction1 As System.Windows.Forms.Label
    Friend WithEvents lblInstructionsHeading As System.Windows.Forms.Label
    Friend WithEvents lblZMinUnits As System.Windows.Forms.Label
    Friend WithEvents lblZMin As System.Windows.Forms.Label
    Friend WithEvents lblZMaxUnits As System.Windows.Forms.Label
    Friend WithEvents lblZMax As System.Windows.Forms.Label
    Friend WithEvents lblYMinUnits As System.Windows.Forms.Label
    Friend WithEvents lblYMin As System.Windows.Forms.Label
    Friend WithEvents lblYMaxUnits As System.Windows.Forms.Label
    Friend WithEvents lblYMax As System.Windows.Forms.Label
    Friend WithEvents lblXMinUnits As System.Windows.Forms.Label
    Friend WithEvents lblXMin As System.Windows.Forms.Label
    Friend WithEvents lblXMaxUnits As System.Windows.Forms.Label
    Friend WithEvents lblXMax As System.Windows.Forms.Label
    Friend WithEvents cmbTeachHead As System.Windows.Forms.ComboBox
    Friend WithEvents gbSpecialLocation As System.Windows.Forms.GroupBox
#End Region

    ''' <summary>
    ''' Hosts subscribe to this event, and its parameters are fixed by the ChangesToHOCEventHandler
    ''' delegate type.
    ''' </summary>
    Public Event ChangesToHOC As ChangesToHOCEventHandler

#Region "Private Constants"
    'Re: MWS-1414 - Constant value used to identify text prompt.
    Private Const POPUP_TITLE As String = "Teaching"

    ''' <summary>
    ''' Declared as Short like the other numeric constants here, so it converts to Integer
    ''' parameters without a cast.
    ''' </summary>
    Private Const DEFAULT_DECIMALS As Short = 2

    'Re: MWS-234 - Deck location names must be changed for MIP deck layout as their teachable positions have been
    '  added to the other deck locations A1 and A2, which will be last employed when teaching the gantry with
    '  a Presss Station.
    Private Const PRESS_STATION As String = "PressStation"
    ''' <summary>
    ''' Deck location names are plain strings, so they only match when spelling and case agree with
    ''' the names they are compared against.
    ''' </summary>
    Private Const PRESS_STATION_LOCATION As String = "C5" 'A3 changed to C5 for Maestro
    Private Const MAIN_ARRAY As String = "MainArray"
    Private Const FIRST_DECK_LOCATION As String = "A1"
    Private Const SECOND_DECK_LOCATION As String = "A2"

    'Index of the pages of the tab control
    Private Const TAB_REF_LOC As Short = 0
    ''' <summary>
    ''' The tab page indices are zero-based and consecutive from 0 to 5, one per page. Reordering or
    ''' inserting a page in the tab control shifts every index after it, so these values would need
    ''' to move with it.
    ''' </summary>
    Private Const TAB_DECK_LOCS As Short = 1
    Private Const TAB_DEVICES As Short = 2
    Private Const TAB_ARRAYS As Short = 3
    Private Const TAB_PT_SEQS As Short = 4
    Private Const TAB_XYZ_LIMITS As Short = 5

    'Head type strings
    Private Const HDTYPSTR_HVH As String = "HVH"
    Private Const HDTYPSTR_LVH As String = "LVH"
    Private Const HDTYPSTR_NL100 As String = "NL100"
    Private Const HDTYPSTR_UNKNOWN As String = "Unknown"

    'Sciclone instrument
    Private Const SCICLONE_INSTRUMENT As String = "Sciclone"

    Private Const DEFAULT_LAYOUT_WIDTH As Short = 3855
    ''' <summary>
    ''' The X, Y and Z bounds are symmetric about zero and span 2000 units in total. Because they
    ''' are Single, fractional values such as 999.5 fall between them.
    ''' </summary>
    Private Const MAX_VALUE_FOR_XYZ As Single = 1000
    Private Const MIN_VALUE_FOR_XYZ As Single = -1000
#End Region

#Region "Private Members"
    Private m_strDesignation As String
    ''' <summary>
    ''' The device this control operates on, typed as CDeviceControl from the imported namespaces.
    ''' </summary>
    Private m_MyDevice As CDeviceControl
    ''' <summary>
    ''' The unqualified CSetupCalibration resolves through the Imports at the top of the file. The
    ''' gantry, main-array and Z8 fields below use same-named types from other namespaces, so each
    ''' one is written with its namespace to keep the references unambiguous.
    ''' </summary>
    Private m_SetupCalib As CSetupCalibration
    Private m_DeckSetupCalib As CDeckSetupCalib
    Private m_HeadSetupCalib As CHeadSetupCalib
    Private m_ActDeckElement As CDeckElement
    Private m_ActHeadElement As CHeadElement
    ''' <summary>
    ''' Typed Short so it can be compared directly with the TAB_ index constants.
    ''' </summary>
    Private m_TabIndex As Short
    ''' <summary>
    ''' Holds a deck location name as a string, the same kind of value as FIRST_DECK_LOCATION and
    ''' PRESS_STATION_LOCATION.
    ''' </summary>
    Private m_LastDeckLocation As String
    Private m_GantrySetupCalib As GantryDCC.CSetupCalibration
    Private m_MainArraySetupCalib As MainArrayDCC.CSetupCalibration
    Private m_Z8SetupCalib As Z8DCC.CSetupCalibration

    ''' <summary>
    ''' Boolean fields start as False, so this flag and IsInitializing read False until code in the
    ''' class sets them.
    ''' </summary>
    Private m_bDeckRefreshed As Boolean
    Private IsInitializing As Boolean
#End Region
End Class 'ControlGUI class
