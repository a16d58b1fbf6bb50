' Stand-in for the controller program's screen interfaces and the head-type enumerations. The
' teaching head type is read as DeckElementType and written as enumHeadTypes: both names carry the
' same numbers.
Namespace MileVia.[Shared].GeneralInterfaces
    Public Interface IGActiveXCtrlTypeGUI
        Sub AttachTo(ByRef anObject As Object)
        Sub UpdateAttachedObjectFromUI()
        Sub UpdateUIFromAttachedObject()
    End Interface
End Namespace

Namespace MileVia.[Shared].DCCInterfaces

    Public Enum enumHeadTypes
        HVH = 1
        LVH = 2
        NL100 = 3
        HIGH_SPEED = 4
    End Enum

    Public Enum DeckElementType
        HEAD_HVH = enumHeadTypes.HVH
        HEAD_LVH = enumHeadTypes.LVH
        HEAD_NL100 = enumHeadTypes.NL100
    End Enum

    Public Interface IDvInstructionGUI
    End Interface

    Public Interface IDvDeviceControlGUI
        Sub AttachTo(ByRef aDevice As IDvDeviceControl)
        ReadOnly Property DeviceDescription() As String
        ReadOnly Property SubDevicesControlGUI() As List(Of IDvDeviceControlGUI)
        Function NewInstructionGUI(ByRef anInstruction As IDvInstruction) As IDvInstructionGUI
        ReadOnly Property IsInvalidDataEntry() As Boolean
        WriteOnly Property IsDisplayErrorMessage() As Boolean
    End Interface

    Public Interface IDvSetupCalibrationGUI
        Sub AttachTo(ByRef aSetupCalibration As IDvSetupCalibration)
        ReadOnly Property SetupCalibrationDescription() As String
        WriteOnly Property PresentationLanguage() As String
        Sub UnDoChanges()
        ReadOnly Property ChangesMade() As Boolean
    End Interface

End Namespace
