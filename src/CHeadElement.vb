' Holds one head element's teach point, tray state text and teach tip height, and gives head
' elements an order and a stored form. The designation lives on the teach point, not in a field of
' its own. IsGreater orders elements by the enum of the designation and then by the teach-state
' enum. Save and Load write and read the fields inside a tagged object, and Load fills a missing
' or unreadable tip height from defaults chosen by designation and state.
Imports MileVia.Shared.GeneralInterfaces
Imports System.String
Imports MileVia.Maestro.MaestroInterfaces

Public Class CHeadElement

    Private m_LocationTeaching As CTeachPoint
    Private m_strState As String
    Private m_sngTeachTipHeight As Single
    ''' <summary>
    ''' Short tags that name the stored object and fields; Save and Load must use the same ones for
    ''' archives to read back.
    ''' </summary>
    Private Const TAG_HEADELEMENT As String = "HEle"
    Private Const TAG_STATE As String = "St"
    Private Const TAG_TEACH_TIP_HEIGHT As String = "TH"

    'Maestro specific - These defaults are relative to the predefined teach point @50mm 
    'above the rail which is 84.2mm above deck
    Private Const DEFAULT_Z8_TEACHTIP_HEIGHT As Double = 52.2
    Private Const DEFAULT_HVH_TEACHTIP_HEIGHT As Double = 52.2
    Private Const DEFAULT_LVH_TEACHTIP_HEIGHT As Short = 33
    Private Const DEFAULT_INL_TEACHTIP_HEIGHT As Double = 52.2


    Private Sub ClassInitialize()
        ' Created here so Designation and Load can be used on a new element without setting
        ' TeachPoint first.
        m_LocationTeaching = New CTeachPoint
    End Sub

    Public Sub New()
        Call ClassInitialize()
    End Sub

    Public Property Designation() As String
        Get
            Designation = m_LocationTeaching.Designation
        End Get
        Set(ByVal Value As String)
            m_LocationTeaching.Designation = Value
        End Set
    End Property

    Public Property TeachPoint() As CTeachPoint
        Get
            TeachPoint = m_LocationTeaching
        End Get
        Set(ByVal Value As CTeachPoint)
            m_LocationTeaching = Value
        End Set
    End Property
    Public Property State() As String
        Get
            State = m_strState
        End Get
        Set(ByVal Value As String)
            m_strState = Value
        End Set
    End Property
    Public Property TeachTipHeight() As Single
        Get
            TeachTipHeight = m_sngTeachTipHeight
        End Get
        Set(ByVal value As Single)
            m_sngTeachTipHeight = value
        End Set
    End Property
    Public Function IsGreater(ByRef objHeadElement As CHeadElement) As Boolean
        Dim eDesignation As enumDCCs
        Dim eState As enumHeadDCCTeachStates
        Dim eOtherDesignation As enumDCCs
        Dim eOtherState As enumHeadDCCTeachStates

        eDesignation = ModUtilities.GetDCCEnum(Designation)
        eState = GetDCCTeachStateEnum(State)


        eOtherDesignation = ModUtilities.GetDCCEnum(objHeadElement.Designation)
        eOtherState = GetDCCTeachStateEnum(objHeadElement.State)


        ' Compares designation enums first and uses the teach-state enum only to break a tie. For
        ' example, the same designation with state enums 3 and 1 gives True, and an equal
        ' designation and state gives False.
        If eDesignation > eOtherDesignation Then
            IsGreater = True
        Else
            If eDesignation = eOtherDesignation Then
                If eState > eOtherState Then
                    IsGreater = True
                Else
                    IsGreater = False
                End If
            Else
                IsGreater = False
            End If
        End If
    End Function

    Public Sub CopyTo(ByRef AnotherHeadElement As CHeadElement)
        AnotherHeadElement.State = Me.State
        AnotherHeadElement.Designation = Me.Designation
        AnotherHeadElement.TeachTipHeight = Me.TeachTipHeight
        ' Copies into the other element's existing teach point instead of sharing this one.
        Me.TeachPoint.CopyTo(AnotherHeadElement.TeachPoint)
    End Sub

    Public Sub Save(ByRef aPersistObject As IGPersistObject)
        aPersistObject.BeginObjectSave(TAG_HEADELEMENT)
        aPersistObject.SaveStringField(TAG_STATE, m_strState)
        ' Field order here must match Load: state, teach point, then tip height.
        m_LocationTeaching.Save(aPersistObject)
        aPersistObject.SaveSingleField(TAG_TEACH_TIP_HEIGHT, m_sngTeachTipHeight)
        aPersistObject.EndObjectSave(TAG_HEADELEMENT)
    End Sub

    Public Sub Load(ByRef aPersistObject As IGPersistObject)
        aPersistObject.BeginObjectLoad(TAG_HEADELEMENT)
        m_strState = aPersistObject.LoadStringField(TAG_STATE)
        m_LocationTeaching.Load(aPersistObject)
        'Version 3.6.6
        'Added tip height usage as part of Maestro Prober Enhancements
        'Not loading values if in an archive prior to the sandwich and tip release
        'If no tip height found in a maestro archive use DEFAULT
        'As of version 5.1 use TrayType (STATE) and DesignationEnum for default tip height.
        On Error GoTo USE_DEFAULT
        m_sngTeachTipHeight = 0.0F
        ' The string field is converted to Single on assignment.
        m_sngTeachTipHeight = aPersistObject.LoadStringField(TAG_TEACH_TIP_HEIGHT)

USE_DEFAULT:

        ' A zero height, whether read or left by a failure, is replaced. A Z8 designation gets
        ' 52.2; an InL designation gets 52.2 for the HVH-96 tip state and 33 for either LVH
        ' disposable-tip state. Any other combination keeps 0.
        If m_sngTeachTipHeight = 0.0 Then
            If GetDCCEnum(m_LocationTeaching.Designation) = enumDCCs.deviceZ8 Then
                m_sngTeachTipHeight = DEFAULT_Z8_TEACHTIP_HEIGHT
            ElseIf GetDCCEnum(m_LocationTeaching.Designation) = enumDCCs.deviceInL Then
                If m_strState = "HVH-96 Disposable Tips" Then
                    m_sngTeachTipHeight = DEFAULT_HVH_TEACHTIP_HEIGHT
                ElseIf m_strState = "LVH-96 Disposable Tips" Then
                    m_sngTeachTipHeight = DEFAULT_LVH_TEACHTIP_HEIGHT
                ElseIf m_strState = "LVH-384 Disposable Tips" Then
                    m_sngTeachTipHeight = DEFAULT_LVH_TEACHTIP_HEIGHT
                End If
            End If
        End If

        aPersistObject.EndObjectLoad(TAG_HEADELEMENT)
    End Sub

    Public Function GetHeadElementEnum() As enumDCCs
        Return GetDCCEnum(Me.m_LocationTeaching.Designation)
    End Function


End Class
