' Implements a device control that keeps its designation, setup calibration, operational mode, a
' run state and an optional list of sub-device controls. Startup must run first, because it
' creates the trace router that the other traced members write begin and end entries to; it also
' stores the calibration and sets the state to startup. Designation and instruction lookups check
' this control and then recurse through the sub-devices in list order. Reset and Abort move the
' run state between fixed pairs of states. ExecuteInstruction records the caller as the status
' callback, and Shutdown releases the held references but keeps the trace router.
Imports MileVia.Shared.GeneralInterfaces
Imports MileVia.Shared.DCCInterfaces
Imports CaliperTrace
Imports MileVia.Maestro.MaestroInterfaces
Imports System.Math
Imports MileVia.Maestro.DCC.GantryDCC

Public Class CDeviceControl
    Implements IDvDeviceControl

    ''' <summary>
    ''' Tags passed as the second argument of each trace call to mark a member's entry and exit.
    ''' </summary>
    Private Const BEGIN_TAG As String = "Begin"
    Private Const END_TAG As String = "End"
    Private Const MAIN_ARRAY As String = "MainArray"

    Private m_strDesignation As String
    Private m_collSupportedInstructions As Dictionary(Of String, IDvInstruction)
    ''' <summary>
    ''' Sub-device controls searched by the lookup and support checks; it can be Nothing, and those
    ''' methods then skip the search.
    ''' </summary>
    Private m_collSubDevicesControl As List(Of IDvDeviceControl)
    Private m_MySetupCalibration As CSetupCalibration
    Private m_trace As TraceRouter
    ''' <summary>
    ''' Run state moved by Startup, Reset and Abort.
    ''' </summary>
    Private m_eState As enumDccStates
    ''' <summary>
    ''' Status callback taken from the parent passed to ExecuteInstruction and used by
    ''' callbackTheClient; Shutdown clears it.
    ''' </summary>
    Private m_ClientCallback As ISciCallback
    Private m_eOperationalMode As enumOperationalMode
    Private m_GantryDeviceControl As MileVia.Maestro.DCC.GantryDCC.CDeviceControl

    Private Sub IDvDeviceControl_AttachRecipe(ByRef Instruction As IDvInstruction) Implements IDvDeviceControl.AttachRecipe

    End Sub

    Public Property OperationalMode() As enumOperationalMode Implements IDvDeviceControl.OperationalMode
        Get
            OperationalMode = m_eOperationalMode
        End Get
        Set(ByVal Value As enumOperationalMode)
            m_eOperationalMode = Value
        End Set
    End Property

    Public Property Designation() As String Implements IDvDeviceControl.Designation
        Get
            Designation = m_strDesignation
        End Get
        Set(ByVal Value As String)
            m_strDesignation = Value
        End Set
    End Property

    Public ReadOnly Property SubDevicesControl() As List(Of IDvDeviceControl) Implements IDvDeviceControl.SubDevicesControl
        Get
            SubDevicesControl = m_collSubDevicesControl
        End Get
    End Property

    Public ReadOnly Property DirectlySupportedInstructions() As Dictionary(Of String, IDvInstruction) Implements IDvDeviceControl.DirectlySupportedInstructions
        Get
            DirectlySupportedInstructions = m_collSupportedInstructions
        End Get
    End Property

    Public ReadOnly Property ExtendedSupportedInstructions() As Dictionary(Of String, IDvInstruction) Implements IDvDeviceControl.ExtendedSupportedInstructions
        Get

        End Get
    End Property

    ''' <summary>
    ''' Interface view of the same calibration object that SetupCalibration below exposes with its
    ''' concrete type.
    ''' </summary>
    Private ReadOnly Property IDvDeviceControl_SetupCalibration() As IDvSetupCalibration Implements IDvDeviceControl.SetupCalibration
        Get
            IDvDeviceControl_SetupCalibration = m_MySetupCalibration
        End Get
    End Property
    Public ReadOnly Property SetupCalibration() As CSetupCalibration
        Get
            SetupCalibration = m_MySetupCalibration
        End Get
    End Property

    Public Property GantryDeviceControl() As MileVia.Maestro.DCC.GantryDCC.CDeviceControl
        Get
            GantryDeviceControl = m_GantryDeviceControl
        End Get
        Set(ByVal Value As MileVia.Maestro.DCC.GantryDCC.CDeviceControl)
            m_GantryDeviceControl = Value
        End Set
    End Property

    Public Sub Reset() Implements IDvDeviceControl.Reset
        ' Requires Startup to have created m_trace first.
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_Reset", BEGIN_TAG)


        ' Only a busy control is set back to idle; every other state is left as it is.
        If m_eState = enumDccStates.beStateBusy Then
            m_eState = enumDccStates.beStateIdle
            GoTo EXIT_SUB
        End If
EXIT_SUB:
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_Reset", END_TAG)
    End Sub

    Public Sub Startup(ByRef aSetupCalibration As IDvSetupCalibration) Implements IDvDeviceControl.Startup

        m_trace = New TraceRouter()
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_Startup", BEGIN_TAG)

        ' Narrows the interface to CSetupCalibration, so a calibration of any other class fails on
        ' this assignment.
        m_MySetupCalibration = aSetupCalibration

        ' Starts with an empty instruction table, so direct lookups return Nothing until entries
        ' are added.
        m_collSupportedInstructions = New Dictionary(Of String, IDvInstruction)
        '-- update the DCC state
        m_eState = enumDccStates.beStateStartup
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_Startup", END_TAG)
    End Sub
    Public Sub Initialize() Implements IDvDeviceControl.Initialize

    End Sub
    Public Sub Shutdown() Implements IDvDeviceControl.Shutdown
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_Shutdown", BEGIN_TAG)
        ' Only references are dropped; m_trace and m_eState are kept, so tracing still works after
        ' shutdown.
        m_collSupportedInstructions = Nothing
        m_collSubDevicesControl = Nothing
        m_MySetupCalibration = Nothing
        m_ClientCallback = Nothing
        m_GantryDeviceControl = Nothing
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_Shutdown", END_TAG)

    End Sub

    Public Function LookupDeviceControlWithDesignation(ByRef aDesignation As String) As IDvDeviceControl Implements IDvDeviceControl.LookupDeviceControlWithDesignation
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_LookupDeviceControlWithDesignation", BEGIN_TAG)

        Dim myDCC As IDvDeviceControl = Nothing

        ' Depth-first search that checks this control first and then each sub-device in list
        ' order, each of which searches its own sub-devices; the first non-Nothing match wins. For
        ' a root R with children A and B, where B has child C, a lookup of C's designation checks
        ' R, A and A's subtree, then B, then C. With no match the result is Nothing.
        If (Designation = aDesignation) Then
            myDCC = Me
        Else
            If Not m_collSubDevicesControl Is Nothing Then
                For Each subDCC As IDvDeviceControl In m_collSubDevicesControl
                    myDCC = subDCC.LookupDeviceControlWithDesignation(aDesignation)
                    If Not myDCC Is Nothing Then
                        Exit For
                    End If
                Next subDCC
            End If
        End If

        LookupDeviceControlWithDesignation = myDCC
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_LookupDeviceControlWithDesignation", END_TAG)
    End Function

    Public Function IsDirectlySupportedInstruction(ByRef Instruction As IDvInstruction) As Boolean Implements IDvDeviceControl.IsDirectlySupportedInstruction
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_IsDirectlySupportedInstruction", BEGIN_TAG)

        ' Stays False, so this control reports no instruction as directly supported.
        Dim bSupported As Boolean = False

        IsDirectlySupportedInstruction = bSupported
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_IsDirectlySupportedInstruction", END_TAG)
    End Function

    Public Function IsExtendedSupportedInstruction(ByRef Instruction As IDvInstruction) As Boolean Implements IDvDeviceControl.IsExtendedSupportedInstruction
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_IsExtendedSupportedInstruction", BEGIN_TAG)

        ' True as soon as this control or any sub-device, searched recursively in list order,
        ' reports support; with no sub-device list the result is False.
        If IsDirectlySupportedInstruction(Instruction) Then
            IsExtendedSupportedInstruction = True
            Exit Function
        End If

        If Not m_collSubDevicesControl Is Nothing Then
            For Each subDeviceControl As IDvDeviceControl In m_collSubDevicesControl
                If subDeviceControl.IsExtendedSupportedInstruction(Instruction) Then
                    IsExtendedSupportedInstruction = True
                    Exit Function
                End If
            Next subDeviceControl
        End If

        IsExtendedSupportedInstruction = False
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_IsExtendedSupportedInstruction", END_TAG)

    End Function

    Public Function LookupDirectlySupportedInstruction(ByRef aDesignation As String) As IDvInstruction Implements IDvDeviceControl.LookupDirectlySupportedInstruction
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_LookupDirectlySupportedInstruction", BEGIN_TAG)

        Dim Instruction As IDvInstruction = Nothing
        ' A missing key makes the Dictionary indexer throw, and so does a Nothing table before
        ' Startup or after Shutdown; Resume Next swallows either case and leaves Instruction as
        ' Nothing.
        On Error Resume Next
        Instruction = m_collSupportedInstructions(aDesignation)
        ' Turns the error handler off again so later errors are no longer ignored.
        On Error GoTo 0

        LookupDirectlySupportedInstruction = Instruction
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_LookupDirectlySupportedInstruction", END_TAG)
    End Function

    Public Function ExecuteInstruction(ByRef Instruction As IDvInstruction, ByRef StepNumber As Integer, ByRef myParent As Object) As IDvResultData Implements IDvDeviceControl.ExecuteInstruction
        Dim ResultInfo As IDvResultData = Nothing
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_ExecuteInstruction", BEGIN_TAG)
        On Error GoTo ExecuteInstruction_Error

        ' DirectCast throws if the parent is not an ISciCallback; a Nothing parent is stored as
        ' Nothing, and callbackTheClient then skips it.
        m_ClientCallback = DirectCast(myParent, ISciCallback)

        ' Raised on every call, so control always reaches the error handler below.
        Err.Raise(ERR_NOTMY_INSTRUCTION, , Designation & " - " & ERR_NOTMY_INSTRUCTION_DESC)


ExecuteInstruction_End:
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_ExecuteInstruction", END_TAG)


        Exit Function

ExecuteInstruction_Error:
        ' Re-raises with the same number and description, so the caller sees the original error,
        ' including a failed cast above.
        Err.Raise(Err.Number, , Err.Description)

    End Function

    Public Function Abort() As Object Implements IDvDeviceControl.Abort
        Call m_trace.TraceInformation("DeviceControl - IDvDeviceControl_Abort", BEGIN_TAG)

        ' Initializing falls back to startup, paused resumes as busy, and uninitialized raises an
        ' error; other states are unchanged, and the result is always Nothing.
        If m_eState = enumDccStates.beInitializing Then
            m_eState = enumDccStates.beStateStartup
        ElseIf m_eState = enumDccStates.beStatePaused Then
            m_eState = enumDccStates.beStateBusy
        ElseIf m_eState = enumDccStates.beStateUninitialized Then
            Err.Raise(ERR_NO_INITIALIZE, , Designation & " - " & ERR_NO_INITIALIZE_DESC)
        End If
        Abort = Nothing
    End Function

    Private Function IDVDeviceControl_CanAbort() As Boolean Implements IDvDeviceControl.CanAbort

    End Function

    Private Sub callbackTheClient(ByVal Status As Integer, ByVal ErrorCode As Integer, ByVal ErrorDescription As String, ByVal ErrorSource As String)
        ' Forwards status only when ExecuteInstruction has stored a callback and Shutdown has not
        ' cleared it.
        If Not m_ClientCallback Is Nothing Then
            m_ClientCallback.ExecutionStatus(Status, ErrorCode, ErrorDescription, ErrorSource)
        End If
    End Sub
End Class
