' Holds an instrument's setup calibration: head teach points, deck teach points, point sequences
' and references to per-device calibration objects, and persists them through an IGPersistObject.
' Construction builds the head and deck managers, the point-sequence collection and the tracer,
' then seeds deck locations A0 to D5. Before Load, callers set HeadArrayNames and, where relevant,
' MainArraySetupCalib, because Load rebuilds the head elements from those names and prunes arrays
' by platform type. Save writes head, deck and sequence data and then snapshots them into the
' Original* properties. GantrySetupCalib must be set before Save, since the snapshot reads its
' axis limits.
Option Strict On
Option Explicit On
Imports PeltaNex
Imports MileVia.Maestro.MaestroInterfaces
Imports MileVia.Shared.DCCInterfaces
Imports MileVia.Shared.GeneralInterfaces
Imports MileVia.Maestro.SysController
Imports MileVia.Maestro.DeckArrangement
Imports CTS = MileVia.Maestro.SysController.SystemController

''' <summary>
''' Implements IDvSetupCalibration, so host code can reach NewInstance, Save and Load through that
''' interface while the rest of the members are used on the class directly.
''' </summary>
Public Class CSetupCalibration
    Implements IDvSetupCalibration

    'CONSTANTS
    Private Const BEGIN_TAG As String = "Begin"
    ''' <summary>
    ''' BEGIN_TAG and END_TAG are the notes passed to the tracer at the start and end of Save and
    ''' Load.
    ''' </summary>
    Private Const END_TAG As String = "End"
    ''' <summary>
    ''' The designation given to main-array head elements; PopulateTipLength matches on this same
    ''' value, so changing it changes both.
    ''' </summary>
    Private Const MAIN_ARRAY As String = "MainArray"

    'CLASS LEVEL MANAGERS
    Private m_HeadSetupCalib As CHeadSetupCalib
    ''' <summary>
    ''' Created in CreateObjects and filled with the fixed deck locations; its ReferenceLoc and
    ''' DeckElementsCol feed the snapshot taken in Save.
    ''' </summary>
    Private m_DeckSetupCalib As CDeckSetupCalib
    ''' <summary>
    ''' Never created here; it stays Nothing until the GantrySetupCalib property is set, and Save
    ''' needs it set.
    ''' </summary>
    Private m_GantrySetupCalib As MileVia.Maestro.DCC.GantryDCC.CSetupCalibration
    Private m_Z8SetupCalib As MileVia.Maestro.DCC.Z8DCC.CSetupCalibration
    Private m_MainArraySetupCalib As MileVia.Maestro.DCC.MainArrayDCC.CSetupCalibration

    'for gripper
    Private m_GripperSetupCalib As MileVia.Maestro.DCC.GripperDCC.CSetupCalibration
    'to store pointsequence in collSequence

    Private m_PointSequences As CColPointSequences


    ''' <summary>
    ''' Created once in CreateObjects; TraceInformation skips tracing if it is Nothing.
    ''' </summary>
    Private m_objTrace As PeltaNex.TraceRouter
    ''' <summary>
    ''' Set False at construction; only the ChangesMade property changes it afterwards.
    ''' </summary>
    Private m_blnChangesMade As Boolean

    Private m_strCOMMport As String
    Private m_lVextaBaudRate As Integer
    Private m_iScicloneMode As Short
    ''' <summary>
    ''' Exposed through the VextaComm property and only stored here.
    ''' </summary>
    Private m_CSysController As CTS.CSysController
    ''' <summary>
    ''' Set through the write-only HeadArrayNames property; AddAllHeadElementsSetupCalib loops over
    ''' it during Load, so Load needs it assigned first.
    ''' </summary>
    Private m_collHeadArrayNames As List(Of String)

    Private m_DeckArrangement As CDeckArrangement

    ''' <summary>
    ''' The order matters: the deck manager must exist before deck locations are added to it.
    ''' </summary>
    Private Sub ClassInitialize()
        CreateObjects()

        m_blnChangesMade = False

        Call AddAllDeckElementsSetupCalib()
    End Sub


    ''' <summary>
    ''' Each new instance runs the full initialisation, so it starts with 24 deck elements and an
    ''' empty head collection.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Call ClassInitialize()
    End Sub


    ''' <summary>
    ''' Only the head, deck, point-sequence and tracer objects are created; the gantry, main array,
    ''' Z-8 and gripper calibrations come from their properties.
    ''' </summary>
    Private Sub CreateObjects()
        m_HeadSetupCalib = New CHeadSetupCalib
        m_DeckSetupCalib = New CDeckSetupCalib
        m_PointSequences = New CColPointSequences
        m_objTrace = New PeltaNex.TraceRouter


    End Sub

    ''' <summary>
    ''' Wraps the tracer so callers need no Nothing check; the ByRef string arguments are not
    ''' changed.
    ''' </summary>
    Private Sub TraceInformation(ByRef strProcedure As String, ByRef strNotes As String)
        If m_objTrace Is Nothing = False Then
            m_objTrace.TraceInformation(strProcedure, strNotes)
        End If
    End Sub


    ''' <summary>
    ''' Returns a freshly constructed instance through the interface instead of this one, so nothing
    ''' from the current object's state carries over.
    ''' </summary>
    Private Function IDvSetupCalibration_NewInstance() As IDvSetupCalibration Implements IDvSetupCalibration.NewInstance
        'to insure that the instance of this object's interface belongs to the correct class level
        Dim objSetupCalib As IDvSetupCalibration

        objSetupCalib = New CSetupCalibration

        IDvSetupCalibration_NewInstance = objSetupCalib
        Exit Function


    End Function


    ''' <summary>
    ''' The m_temp fields are the snapshot that CreateCopy fills and the Original* properties
    ''' return; before the first Save the lists are empty and the gantry copy and reference location
    ''' are Nothing.
    ''' </summary>
    Private m_tempDeckElementsCol As List(Of CDeckElement) = New List(Of CDeckElement)
    Private m_tempHeadElementsCol As List(Of CHeadElement) = New List(Of CHeadElement)
    Private m_tempPointSequences As List(Of CPointSequence) = New List(Of CPointSequence)
    ''' <summary>
    ''' Filled only by CreateCopy, which copies just the X, Y and Z axis min and max absolute
    ''' limits.
    ''' </summary>
    Private m_tempGantrySetupCalib As MileVia.Maestro.DCC.GantryDCC.CSetupCalibration

    ''' <summary>
    ''' The deck reference location recorded by the last Save; OriginalRefLocation returns it.
    ''' </summary>
    Private m_strRefLocation As String
    ''' <summary>
    ''' Writes head data, closes the "ScHd" section, opens "ScDk" for deck and point-sequence data,
    ''' then takes the snapshot; the order must match the reads in Load.
    ''' </summary>
    Public Sub Save(ByRef aPersistObject As IGPersistObject) Implements IDvSetupCalibration.Save
        TraceInformation("MaestroHOC - IDvSetupCalibration_Save", BEGIN_TAG)

        ' Head data goes first, because Load reads it before the "ScDk" section.
        m_HeadSetupCalib.Save(aPersistObject)

        ' The "ScHd" section is closed here, but it is not opened in this method.
        aPersistObject.EndObjectSave("ScHd")

        ' The deck and point-sequence data that follow go inside this "ScDk" section.
        aPersistObject.BeginObjectSave("ScDk")
        m_DeckSetupCalib.Save(aPersistObject)
        m_PointSequences.Save(aPersistObject) 'Point sequence save and load
        ' Snapshots the just-saved state into the Original* fields, so they reflect the last Save
        ' and not the last Load.
        CreateCopy(m_DeckSetupCalib.ReferenceLoc, m_DeckSetupCalib.DeckElementsCol,
                   m_HeadSetupCalib.HeadElementsCol, PointSequences.ColPointSequences, GantrySetupCalib)

        TraceInformation("MaestroHOC - IDvSetupCalibration_Save", END_TAG)
    End Sub

    ''' <summary>
    ''' Rebuilds the default head elements, loads saved head data over them, removes arrays the
    ''' current main-array setup does not support, then reads the deck and point-sequence sections
    ''' in the order Save wrote them.
    ''' </summary>
    Public Sub Load(ByRef aPersistObject As IGPersistObject) Implements IDvSetupCalibration.Load
        TraceInformation("MaestroHOC - IDvSetupCalibration_Load", BEGIN_TAG)

        ' Clears and regenerates the head collection from m_collHeadArrayNames, so the head data
        ' loads into a known default set.
        AddAllHeadElementsSetupCalib()

        m_HeadSetupCalib.Load(aPersistObject)
        ' Runs after the head load so that pruning applies to the loaded elements; the result
        ' depends on MainArraySetupCalib being assigned before Load.
        RemoveInCompatibleArrays()
        aPersistObject.EndObjectLoad("ScHd")

        ' Opens the deck section that Save wrote with BeginObjectSave("ScDk").
        aPersistObject.BeginObjectLoad("ScDk", False)
        m_DeckSetupCalib.Load(aPersistObject)
        m_PointSequences.Load(aPersistObject)
        TraceInformation("MaestroHOC - IDvSetupCalibration_Load", END_TAG)
    End Sub

    ''' <summary>
    ''' Copies taught tip heights from head elements into the main-array and Z-8 calibrations,
    ''' matching on designation and exact state text. A device whose calibration is Nothing is
    ''' skipped. If two elements match the same state, the later one in the collection wins.
    ''' </summary>
    Public Sub PopulateTipLength()

        For Each obj As CHeadElement In m_HeadSetupCalib.HeadElementsCol
            ' Only the three listed disposable-tip states set a main-array tip length; other
            ' main-array states are ignored.
            If obj.Designation = MAIN_ARRAY Then
                If Not MainArraySetupCalib Is Nothing Then
                    If obj.State = "LVH-384 Disposable Tips" Then
                        MainArraySetupCalib.LVH384TipLength = obj.TeachTipHeight

                    ElseIf obj.State = "LVH-96 Disposable Tips" Then
                        MainArraySetupCalib.LVH96TipLength = obj.TeachTipHeight

                    ElseIf obj.State = "HVH-96 Disposable Tips" Then
                        MainArraySetupCalib.HVH96TipLength = obj.TeachTipHeight
                    End If
                End If

            ElseIf obj.Designation = "Z-8" Then
                ' For the Z-8, only the "Lower" state carries the tip height.
                If Not Z8SetupCalib Is Nothing Then
                    If obj.State = "Lower" Then
                        Z8SetupCalib.TipLength = obj.TeachTipHeight
                    End If
                End If
            End If
        Next


    End Sub


    '************************************
    'PURPOSE: Header changes- 11-6-06
    '************************************
    Private Sub AddAllHeadElementsSetupCalib()

        Dim eSpecificDCC As enumDCCs
        Dim objElement As CHeadElement

        ' Clearing first means each Load starts from the same generated set, with no leftovers
        ' from the previous one.
        m_HeadSetupCalib.HeadElementsCol.Clear()

        For Each str As String In m_collHeadArrayNames

            ' InStr returns the 1-based position or 0 when absent, so any name containing "NL"
            ' gets the "iSciclone" designation and all other names get MAIN_ARRAY. For example,
            ' "NL10-96Cannula Disposable Tips" goes to iSciclone.
            If InStr(str, "NL") <> 0 Then

                AddHeadElement("iSciclone", str)

            Else

                AddHeadElement(MAIN_ARRAY, str)

            End If

        Next


        ' These NL100 array states and the park and press stations are added under MAIN_ARRAY
        ' whatever names were supplied.
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_Main96Cannula))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_Main384Cannula))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainPosPressureArray))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainGenericArray1))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainGenericArray2))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainGenericArray3))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainGenericArray4))

        'park station
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eFrontLoadParkStation))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eBackLoadParkStation))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.ePressStation))
        AddHeadElement(MAIN_ARRAY, ModUtilities.GetDCCTeachStateDesc(enumHeadDCCTeachStates.eFrontLoadPPParkStation))


        ' Each non-robot element has its designation passed to AddOtherSetupCalibForHeadElement,
        ' which adds that device's extra teach states; robot elements are skipped.
        For Each objElement In m_HeadSetupCalib.HeadElementsCol
            eSpecificDCC = ModUtilities.GetDCCEnum(objElement.Designation)
            If eSpecificDCC = enumDCCs.eRobot Then
                'the robot has states which will always be set, no matter what
                'they also do not need their own setup calibs as the whole (robot setupcalib) are
                'saved with the master setupcalib
            Else
                AddOtherSetupCalibForHeadElement(objElement.Designation)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Thin wrapper over ModUtilities.GetDCCTeachStateEnum, which maps a state description to its
    ''' enum.
    ''' </summary>
    Public Function TranslateDeviceStateToEnum(ByRef strState As String) As enumHeadDCCTeachStates

        Return ModUtilities.GetDCCTeachStateEnum(strState)

    End Function

    ''' <summary>
    ''' Sets the element's relative XYZ teach point from constants chosen by the device type the
    ''' designation maps to and, for some devices, by the state text. For the robot and Z-8,
    ''' unrecognised states get zero. For the grippers, an unrecognised state leaves TeachPoint as
    ''' it was.
    ''' </summary>
    Private Sub GenerateHeadXYZOffsets(ByRef objHeadElement As CHeadElement)
        'This is true for states and locs, defaults can be taken from the DeckElement code

        Dim ePriDvs As enumDCCs
        ' The device type comes from the designation string alone; the state only matters inside
        ' the robot, Z-8 and gripper branches.
        ePriDvs = ModUtilities.GetDCCEnum(objHeadElement.Designation)
        Select Case ePriDvs
            Case enumDCCs.eBox1PurgeStation
                objHeadElement.TeachPoint.XaxisRel = TEACH_L1BULKLOWER_X    'These are fake values, but they ARE different
                objHeadElement.TeachPoint.YaxisRel = TEACH_L1BULKLOWER_Y
                objHeadElement.TeachPoint.ZaxisRel = TEACH_L1BULKLOWER_Z
            Case enumDCCs.eBox1HighVacuumStation
                objHeadElement.TeachPoint.XaxisRel = TEACH_L2BULKLOWER_X  'These are fake values, but they ARE different
                objHeadElement.TeachPoint.YaxisRel = TEACH_L2BULKLOWER_Y
                objHeadElement.TeachPoint.ZaxisRel = TEACH_L2BULKLOWER_Z
            Case enumDCCs.eBox1DoubleHighVacuumStation
                objHeadElement.TeachPoint.XaxisRel = TEACH_L3BULKLOWER_X  'These are fake values, but they ARE different
                objHeadElement.TeachPoint.YaxisRel = TEACH_L3BULKLOWER_Y
                objHeadElement.TeachPoint.ZaxisRel = TEACH_L3BULKLOWER_Z
            Case enumDCCs.eBox1MagBeadStation
                objHeadElement.TeachPoint.XaxisRel = TEACH_L4BULKLOWER_X  'These are fake values, but they ARE different
                objHeadElement.TeachPoint.YaxisRel = TEACH_L4BULKLOWER_Y
                objHeadElement.TeachPoint.ZaxisRel = TEACH_L4BULKLOWER_Z
            Case enumDCCs.eBox2PurgeStation
                objHeadElement.TeachPoint.XaxisRel = TEACH_R1BULKLOWER_X  'These are fake values, but they ARE different
                objHeadElement.TeachPoint.YaxisRel = TEACH_R1BULKLOWER_Y
                objHeadElement.TeachPoint.ZaxisRel = TEACH_R1BULKLOWER_Z

            Case enumDCCs.eBox2HighVacuumStation
                objHeadElement.TeachPoint.XaxisRel = TEACH_R2BULKLOWER_X  'These are fake values, but they ARE different
                objHeadElement.TeachPoint.YaxisRel = TEACH_R2BULKLOWER_Y
                objHeadElement.TeachPoint.ZaxisRel = TEACH_R2BULKLOWER_Z

            ' Of all robot states, only "PressStation" gets a nonzero default.
            Case enumDCCs.eRobot
                If objHeadElement.State = "PressStation" Then
                    objHeadElement.TeachPoint.XaxisRel = TEACH_PRESSSTATION_X  'These are fake values, but they ARE different
                    objHeadElement.TeachPoint.YaxisRel = TEACH_PRESSSTATION_Y
                    objHeadElement.TeachPoint.ZaxisRel = TEACH_PRESSSTATION_Z
                Else
                    'Need to exclude other values.
                    objHeadElement.TeachPoint.XaxisRel = 0    'These are fake values, but they ARE different
                    objHeadElement.TeachPoint.YaxisRel = 0
                    objHeadElement.TeachPoint.ZaxisRel = 0
                End If

            ' "Lower", "Raise" and "Z8Shukker" each have their own constants; any other Z-8 state
            ' is zeroed.
            Case enumDCCs.eZ8
                If objHeadElement.State = "Lower" Then
                    objHeadElement.TeachPoint.XaxisRel = TEACH_Z8LOWER_X    'These are fake values, but they ARE different
                    objHeadElement.TeachPoint.YaxisRel = TEACH_Z8LOWER_Y
                    objHeadElement.TeachPoint.ZaxisRel = TEACH_Z8LOWER_Z
                ElseIf objHeadElement.State = "Raise" Then
                    objHeadElement.TeachPoint.XaxisRel = TEACH_Z8RAISE_X  'These are fake values, but they ARE different
                    objHeadElement.TeachPoint.YaxisRel = TEACH_Z8RAISE_Y
                    objHeadElement.TeachPoint.ZaxisRel = TEACH_Z8RAISE_Z
                ElseIf objHeadElement.State = "Z8Shukker" Then
                    objHeadElement.TeachPoint.XaxisRel = TEACH_Z8SHUKKER_X  'These are fake values, but they ARE different
                    objHeadElement.TeachPoint.YaxisRel = TEACH_Z8SHUKKER_Y
                    objHeadElement.TeachPoint.ZaxisRel = TEACH_Z8SHUKKER_Z
                Else
                    'Need to exclude other values.
                    objHeadElement.TeachPoint.XaxisRel = 0    'These are fake values, but they ARE different
                    objHeadElement.TeachPoint.YaxisRel = 0
                    objHeadElement.TeachPoint.ZaxisRel = 0
                End If

            ' Gripper branches have no Else, so states other than "Center" and "Lower" keep their
            ' existing TeachPoint values.
            Case enumDCCs.eGripper1
                If objHeadElement.State = "Center" Then
                    objHeadElement.TeachPoint.XaxisRel = TEACH_LGRIPPERCENTER_X  'This is Description CENTER
                    objHeadElement.TeachPoint.YaxisRel = TEACH_LGRIPPERCENTER_Y
                    objHeadElement.TeachPoint.ZaxisRel = TEACH_LGRIPPERCENTER_Z
                ElseIf objHeadElement.State = "Lower" Then
                    objHeadElement.TeachPoint.XaxisRel = TEACH_LGRIPPERLOWER_X  'This is Description LOWER
                    objHeadElement.TeachPoint.YaxisRel = TEACH_LGRIPPERLOWER_Y
                    objHeadElement.TeachPoint.ZaxisRel = TEACH_LGRIPPERLOWER_Z
                End If

            Case enumDCCs.eGripper2
                If objHeadElement.State = "Center" Then
                    objHeadElement.TeachPoint.XaxisRel = TEACH_RGRIPPERCENTER_X  'This is Description CENTER
                    objHeadElement.TeachPoint.YaxisRel = TEACH_RGRIPPERCENTER_Y
                    objHeadElement.TeachPoint.ZaxisRel = TEACH_RGRIPPERCENTER_Z
                ElseIf objHeadElement.State = "Lower" Then
                    objHeadElement.TeachPoint.XaxisRel = TEACH_RGRIPPERLOWER_X  'This is Description LOWER
                    objHeadElement.TeachPoint.YaxisRel = TEACH_RGRIPPERLOWER_Y
                    objHeadElement.TeachPoint.ZaxisRel = TEACH_RGRIPPERLOWER_Z
                End If

            ' Any device type not listed above, including whatever MAIN_ARRAY maps to, gets zero
            ' offsets.
            Case Else
                'For main array, no states location.
                objHeadElement.TeachPoint.XaxisRel = 0
                objHeadElement.TeachPoint.YaxisRel = 0
                objHeadElement.TeachPoint.ZaxisRel = 0
        End Select

    End Sub


    ''' <summary>
    ''' Adds the extra teach states a device needs during Load; device types not listed add nothing.
    ''' Unlike AddDefaultSetupCalibForHeadElement, it removes nothing, has no robot case, and gives
    ''' grippers only the Lower state.
    ''' </summary>
    Private Sub AddOtherSetupCalibForHeadElement(ByRef strDesignation As String)

        Dim eSpecificDCC As enumDCCs
        eSpecificDCC = ModUtilities.GetDCCEnum(strDesignation)


        ' The purge, vacuum and mag-bead stations each get a single bulk-lower state.
        Select Case eSpecificDCC

            Case enumDCCs.eBox1PurgeStation, enumDCCs.eBox1HighVacuumStation, enumDCCs.eBox2PurgeStation, _
                 enumDCCs.eBox1DoubleHighVacuumStation, enumDCCs.eBox2HighVacuumStation, enumDCCs.eBox1MagBeadStation

                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eBulkLower))

            Case enumDCCs.eZ8
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eZ8StateLower))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eZ8StateRaise))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eZ8Shukker))

            Case enumDCCs.eGripper1, enumDCCs.eGripper2

                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eGripperLower))

            Case enumDCCs.eBarcodeDev
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eBarcodeRead))


        End Select
    End Sub

    ''' <summary>
    ''' Called when an array is added from the UI framework; it removes the designation's existing
    ''' teach points first, so calling it twice leaves one default set instead of duplicates.
    ''' </summary>
    Public Sub AddDefaultSetupCalibForHeadElement(ByRef strDesignation As String)
        'When adding elements from the uiframework DLL we need to add default calibration elements for the head
        'when the user adds an array:
        Dim eSpecificDCC As enumDCCs
        eSpecificDCC = ModUtilities.GetDCCEnum(strDesignation)

        'now remove any teachpoint that may exist for this dcc already.
        m_HeadSetupCalib.RemoveHeadElement(strDesignation, "")

        ' Device types not matched below are left with no elements after the removal.
        Select Case eSpecificDCC

            Case enumDCCs.eBox1PurgeStation, enumDCCs.eBox1HighVacuumStation, enumDCCs.eBox2PurgeStation, _
                  enumDCCs.eBox1DoubleHighVacuumStation, enumDCCs.eBox2HighVacuumStation, enumDCCs.eBox1MagBeadStation

                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eBulkLower))

            ' The robot gets its full list of array states, the park stations, the press station
            ' and the pressure-array states, all under the robot's designation.
            Case enumDCCs.eRobot

                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eHVH_Main96DiTi))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_Main96Mandrel))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_Main384Mandrel))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_Main96Cannula))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_Main384Cannula))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_Main96Cannula_a))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_Main384Cannula_a))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_Main3841536Cannula))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_MainPosPressureArray))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_MainGenericArray1))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_MainGenericArray2))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_MainGenericArray3))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eLVH_MainGenericArray4))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_Main96Cannula))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_Main384Cannula))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainPosPressureArray))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainGenericArray1))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainGenericArray2))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainGenericArray3))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eNL100_MainGenericArray4))

                'Front park station
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eFrontLoadParkStation))
                'back Load park station
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eBackLoadParkStation))
                'Press Station
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.ePressStation))

                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eHVH_MainPosPressureArray))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eFrontLoadPPParkStation))

            Case enumDCCs.eZ8

                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eZ8StateLower))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eZ8StateRaise))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eZ8Shukker))

            ' Here grippers get both Lower and Center, where AddOtherSetupCalibForHeadElement adds
            ' only Lower.
            Case enumDCCs.eGripper1, enumDCCs.eGripper2
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eGripperLower))
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eGripperCenter))

            Case enumDCCs.eBarcodeDev
                AddHeadElement(strDesignation, GetDCCTeachStateDesc(enumHeadDCCTeachStates.eBarcodeRead))


        End Select
    End Sub

    ''' <summary>
    ''' Every head element created in this class goes through here, so each one already has its
    ''' default offsets when it enters the collection.
    ''' </summary>
    Private Sub AddHeadElement(ByRef strDesignation As String, ByRef strState As String)

        Dim aHeadElement As CHeadElement

        'create the headelement
        aHeadElement = New CHeadElement

        aHeadElement.Designation = strDesignation
        aHeadElement.State = strState

        ' Offsets must be set before the add, because the choice of constants depends on the
        ' designation and state assigned just above.
        Call GenerateHeadXYZOffsets(aHeadElement)


        'Add the Head Element
        m_HeadSetupCalib.AddHeadElement(aHeadElement)
    End Sub


    ''' <summary>
    ''' Seeds 24 deck locations, rows A to D by columns 0 to 5, and is called only from
    ''' construction. Load does not call it again; loaded deck data goes into m_DeckSetupCalib on
    ''' top of these.
    ''' </summary>
    Private Sub AddAllDeckElementsSetupCalib()

        Call m_DeckSetupCalib.AddRandomDeckElement("A0")
        Call m_DeckSetupCalib.AddRandomDeckElement("A1")
        Call m_DeckSetupCalib.AddRandomDeckElement("A2")
        Call m_DeckSetupCalib.AddRandomDeckElement("A3")
        Call m_DeckSetupCalib.AddRandomDeckElement("A4")
        Call m_DeckSetupCalib.AddRandomDeckElement("A5")
        Call m_DeckSetupCalib.AddRandomDeckElement("B0")
        Call m_DeckSetupCalib.AddRandomDeckElement("B1")
        Call m_DeckSetupCalib.AddRandomDeckElement("B2")
        Call m_DeckSetupCalib.AddRandomDeckElement("B3")
        Call m_DeckSetupCalib.AddRandomDeckElement("B4")
        Call m_DeckSetupCalib.AddRandomDeckElement("B5")
        Call m_DeckSetupCalib.AddRandomDeckElement("C0")
        Call m_DeckSetupCalib.AddRandomDeckElement("C1")
        Call m_DeckSetupCalib.AddRandomDeckElement("C2")
        Call m_DeckSetupCalib.AddRandomDeckElement("C3")
        Call m_DeckSetupCalib.AddRandomDeckElement("C4")
        Call m_DeckSetupCalib.AddRandomDeckElement("C5")
        Call m_DeckSetupCalib.AddRandomDeckElement("D0")
        Call m_DeckSetupCalib.AddRandomDeckElement("D1")
        Call m_DeckSetupCalib.AddRandomDeckElement("D2")
        Call m_DeckSetupCalib.AddRandomDeckElement("D3")
        Call m_DeckSetupCalib.AddRandomDeckElement("D4")
        Call m_DeckSetupCalib.AddRandomDeckElement("D5")
    End Sub


    ''' <summary>
    ''' Typed As Object, so callers must cast it to use the head manager's members.
    ''' </summary>
    ReadOnly Property HeadSetupCalib() As Object
        Get
            Return m_HeadSetupCalib
        End Get
    End Property

    ReadOnly Property DeckSetupCalib() As Object
        Get
            Return m_DeckSetupCalib
        End Get
    End Property

    ''' <summary>
    ''' A plain flag; nothing in this class sets it True.
    ''' </summary>
    Property ChangesMade() As Boolean
        Get
            Return m_blnChangesMade
        End Get
        Set(ByVal Value As Boolean)
            m_blnChangesMade = Value
        End Set
    End Property

    ''' <summary>
    ''' The live collection that Save and Load persist, not a copy.
    ''' </summary>
    ReadOnly Property PointSequences() As CColPointSequences
        Get
            Return m_PointSequences
        End Get
    End Property

    Property COMMport() As String
        Get
            Return m_strCOMMport
        End Get
        Set(ByVal Value As String)
            m_strCOMMport = Value
        End Set
    End Property

    Property VextaBaudRate() As Integer
        Get
            Return m_lVextaBaudRate
        End Get
        Set(ByVal Value As Integer)
            m_lVextaBaudRate = Value
        End Set
    End Property

    Property ScicloneMode() As Short
        Get
            Return m_iScicloneMode
        End Get
        Set(ByVal Value As Short)
            m_iScicloneMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Stores and returns the system controller object as given.
    ''' </summary>
    Property VextaComm() As CTS.CSysController
        Get
            VextaComm = m_CSysController
        End Get
        Set(ByVal Value As CTS.CSysController)
            m_CSysController = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only; it keeps the caller's list reference, so later changes to that list show up at
    ''' the next Load.
    ''' </summary>
    WriteOnly Property HeadArrayNames() As List(Of String)
        Set(ByVal Value As List(Of String))
            m_collHeadArrayNames = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be non-Nothing before Save, because CreateCopy reads its axis limits.
    ''' </summary>
    Property GantrySetupCalib() As DCC.GantryDCC.CSetupCalibration
        Get
            GantrySetupCalib = m_GantrySetupCalib
        End Get
        Set(ByVal Value As DCC.GantryDCC.CSetupCalibration)
            m_GantrySetupCalib = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by RemoveInCompatibleArrays during Load and by PopulateTipLength; when it is Nothing,
    ''' Load removes the NL10 96 cannula state instead of pruning by platform.
    ''' </summary>
    Property MainArraySetupCalib() As DCC.MainArrayDCC.CSetupCalibration
        Get
            MainArraySetupCalib = m_MainArraySetupCalib
        End Get
        Set(ByVal Value As DCC.MainArrayDCC.CSetupCalibration)
            m_MainArraySetupCalib = Value
        End Set
    End Property

    Property Z8SetupCalib() As DCC.Z8DCC.CSetupCalibration
        Get
            Z8SetupCalib = m_Z8SetupCalib
        End Get
        Set(ByVal value As DCC.Z8DCC.CSetupCalibration)
            m_Z8SetupCalib = value
        End Set
    End Property

    Property GripperSetupCalib() As DCC.GripperDCC.CSetupCalibration
        Get
            GripperSetupCalib = m_GripperSetupCalib
        End Get
        Set(ByVal Value As DCC.GripperDCC.CSetupCalibration)
            m_GripperSetupCalib = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored and returned only.
    ''' </summary>
    Property DeckArrangement() As CDeckArrangement
        Get
            DeckArrangement = m_DeckArrangement
        End Get
        Set(value As CDeckArrangement)
            m_DeckArrangement = value
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the snapshot objects themselves, so changes made through
    ''' them alter the snapshot until the next Save replaces it.
    ''' </summary>
    ReadOnly Property OriginalDeckElementsCol() As List(Of CDeckElement)
        Get
            Return m_tempDeckElementsCol
        End Get
    End Property

    ReadOnly Property OriginalHeadElementsCol() As List(Of CHeadElement)
        Get
            Return m_tempHeadElementsCol
        End Get
    End Property

    ReadOnly Property OriginalPointSequences() As List(Of CPointSequence)
        Get
            Return m_tempPointSequences
        End Get
    End Property
    ''' <summary>
    ''' Only the axis min and max limits in this copy come from the saved gantry; its other members
    ''' are whatever a new gantry calibration holds.
    ''' </summary>
    ReadOnly Property OriginalGantrySetupCalib() As DCC.GantryDCC.CSetupCalibration
        Get
            Return m_tempGantrySetupCalib
        End Get
    End Property

    ''' <summary>
    ''' Nothing until the first Save.
    ''' </summary>
    ReadOnly Property OriginalRefLocation() As String
        Get
            Return m_strRefLocation
        End Get
    End Property

    ''' <summary>
    ''' The lookup is done by the collection's SearchForChoreograph.
    ''' </summary>
    Public Function GetPointSequenceByName(ByRef Name As String) As CPointSequence
        GetPointSequenceByName = m_PointSequences.SearchForChoreograph(Name)
    End Function

    ''' <summary>
    ''' TeachPoint is read straight from the lookup result, so a name with no matching deck element
    ''' throws if the lookup returns Nothing.
    ''' </summary>
    Public Function GetDeckTeachPointForLocation(ByRef Name As String) As CTeachPoint
        GetDeckTeachPointForLocation = m_DeckSetupCalib.DeckElementForLocation(Name).TeachPoint

    End Function
    ''' <summary>
    ''' Same pattern for the head: a missing device name throws if HeadElement returns Nothing.
    ''' </summary>
    Public Function GetHeadTeachPointForDevice(ByRef Name As String) As CTeachPoint
        GetHeadTeachPointForDevice = m_HeadSetupCalib.HeadElement(Name).TeachPoint
    End Function

    ''' <summary>
    ''' Removes head states by main-array setup: with no main-array calibration, one NL10 state is
    ''' removed; on a 96 platform, every name from GetUnsupportedArrays is removed; for other
    ''' platform types, nothing is removed.
    ''' </summary>
    Private Sub RemoveInCompatibleArrays()
        ' This branch depends on MainArraySetupCalib being set before Load.
        If m_MainArraySetupCalib Is Nothing Then
            RemoveFromHeadCol("NL10-96Cannula Disposable Tips")
        Else
            ' Each unsupported name is removed separately; names with no matching element are
            ' skipped.
            If m_MainArraySetupCalib.platformType = enumPlatformTypes.e96Platform Then
                Dim list As List(Of String) = GetUnsupportedArrays()
                For Each item As String In list
                    Dim val As String = item
                    RemoveFromHeadCol(val)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the first head element whose State matches, then removes it by its designation and
    ''' state; at most one search result is acted on per call.
    ''' </summary>
    Private Sub RemoveFromHeadCol(ByVal strValue As String)
        ' Added this to remove 96 cannula from calibration.
        Dim _hElement As CHeadElement = Nothing
        Dim _found As Boolean = False
        For Each _hElement In m_HeadSetupCalib.HeadElementsCol
            ' CompareMethod.Text makes the match case-insensitive, so "lvh-generic array1" matches
            ' "LVH-Generic Array1".
            If StrComp(_hElement.State, strValue, CompareMethod.Text) = 0 Then
                _found = True
                Exit For
            End If
            _hElement = Nothing
        Next

        ' _found, not the loop variable, decides whether to remove, so no removal happens when
        ' nothing matched.
        If _found Then
            m_HeadSetupCalib.RemoveHeadElement(_hElement.Designation, _hElement.State)
            _hElement = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Builds a new list on each call: the eight state names treated as unsupported on a 96
    ''' platform.
    ''' </summary>
    Private Function GetUnsupportedArrays() As List(Of String)
        Dim list As New List(Of String)
        list.Add("LVH-Plate Filtration Manifold")
        list.Add("LVH-Generic Array1")
        list.Add("LVH-Generic Array2")
        list.Add("LVH-Generic Array3")
        list.Add("LVH-Generic Array4")
        list.Add("LVH-96 Cannula-a")
        list.Add("LVH-384 Cannula-a")
        list.Add("LVH-384/1536 Cannula")
        Return list
    End Function

    ''' <summary>
    ''' Replaces the snapshot with deep copies made by each element's CopyTo, so later edits to the
    ''' live collections do not reach the Original* values. All three collections and GantrySetUp
    ''' must be non-Nothing.
    ''' </summary>
    Public Sub CreateCopy(ByRef RefLocation As String, ByRef DeckElementsCol As List(Of CDeckElement), ByRef HeadElementsCol As List(Of CHeadElement), ByRef colptseq As List(Of CPointSequence), ByRef GantrySetUp As DCC.GantryDCC.CSetupCalibration)

        ' Clearing every snapshot field first means no old value survives if a later step throws.
        m_tempDeckElementsCol = Nothing

        m_tempHeadElementsCol = Nothing

        m_tempPointSequences = Nothing
        m_tempGantrySetupCalib = Nothing
        m_strRefLocation = Nothing

        m_strRefLocation = RefLocation

        ' Each source item is copied into a new object instead of adding the same reference.
        m_tempDeckElementsCol = New List(Of CDeckElement)()

        For Each objdeck As CDeckElement In DeckElementsCol
            Dim newobj As New CDeckElement
            objdeck.CopyTo(newobj)
            m_tempDeckElementsCol.Add(newobj)
        Next
        m_tempHeadElementsCol = New List(Of CHeadElement)()

        For Each objhead As CHeadElement In HeadElementsCol
            Dim newobj As New CHeadElement
            objhead.CopyTo(newobj)
            m_tempHeadElementsCol.Add(newobj)
        Next

        m_tempPointSequences = New List(Of CPointSequence)

        For Each objdeck As CPointSequence In colptseq
            Dim newobj As New CPointSequence
            objdeck.CopyTo(newobj)
            m_tempPointSequences.Add(newobj)
        Next
        'gantry warning missing deck error
        m_tempGantrySetupCalib = New DCC.GantryDCC.CSetupCalibration
        m_tempGantrySetupCalib.XAxisCalib.MaxAbsoluteInMM = GantrySetUp.XAxisCalib.MaxAbsoluteInMM
        m_tempGantrySetupCalib.XAxisCalib.MinAbsoluteInMM = GantrySetUp.XAxisCalib.MinAbsoluteInMM
        m_tempGantrySetupCalib.YAxisCalib.MaxAbsoluteInMM = GantrySetUp.YAxisCalib.MaxAbsoluteInMM
        m_tempGantrySetupCalib.YAxisCalib.MinAbsoluteInMM = GantrySetUp.YAxisCalib.MinAbsoluteInMM
        m_tempGantrySetupCalib.ZAxisCalib.MaxAbsoluteInMM = GantrySetUp.ZAxisCalib.MaxAbsoluteInMM
        m_tempGantrySetupCalib.ZAxisCalib.MinAbsoluteInMM = GantrySetUp.ZAxisCalib.MinAbsoluteInMM
    End Sub

End Class
