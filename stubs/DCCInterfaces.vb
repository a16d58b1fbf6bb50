' Stand-in for the controller program's device-component interfaces and enumerations, with the
' members this component implements or names.
Imports MileVia.Shared.GeneralInterfaces

Namespace MileVia.[Shared].DCCInterfaces

    Public Enum enumDccStates
        beStateUninitialized
        beStateStartup
        beInitializing
        beStateIdle
        beStateBusy
        beStatePaused
    End Enum

    Public Enum enumOperationalMode
        NOOPERATION
        OperationalModeSimulated
    End Enum

    Public Enum enumPlatformTypes
        Maestro_HOC
        Zephyr
        HV_PLATFORM
        e96Platform
    End Enum

    Public Interface IDvInstruction
    End Interface

    Public Interface IDvResultData
    End Interface

    Public Interface ISciCallback
        Sub ExecutionStatus(ByVal Status As Integer, ByVal ErrorCode As Integer, ByVal ErrorDescription As String, ByVal ErrorSource As String)
    End Interface

    Public Interface IDvSetupCalibration
        Function NewInstance() As IDvSetupCalibration
        Sub Save(ByRef aPersistObject As IGPersistObject)
        Sub Load(ByRef aPersistObject As IGPersistObject)
    End Interface

    Public Interface IDvDeviceControl
        Sub AttachRecipe(ByRef Instruction As IDvInstruction)
        Property OperationalMode() As enumOperationalMode
        Property Designation() As String
        ReadOnly Property SubDevicesControl() As List(Of IDvDeviceControl)
        ReadOnly Property DirectlySupportedInstructions() As Dictionary(Of String, IDvInstruction)
        ReadOnly Property ExtendedSupportedInstructions() As Dictionary(Of String, IDvInstruction)
        ReadOnly Property SetupCalibration() As IDvSetupCalibration
        Sub Reset()
        Sub Startup(ByRef aSetupCalibration As IDvSetupCalibration)
        Sub Initialize()
        Sub Shutdown()
        Function LookupDeviceControlWithDesignation(ByRef aDesignation As String) As IDvDeviceControl
        Function IsDirectlySupportedInstruction(ByRef Instruction As IDvInstruction) As Boolean
        Function IsExtendedSupportedInstruction(ByRef Instruction As IDvInstruction) As Boolean
        Function LookupDirectlySupportedInstruction(ByRef aDesignation As String) As IDvInstruction
        Function ExecuteInstruction(ByRef Instruction As IDvInstruction, ByRef StepNumber As Integer, ByRef myParent As Object) As IDvResultData
        Function Abort() As Object
        Function CanAbort() As Boolean
    End Interface

End Namespace
