Imports MileVia.Shared.GeneralInterfaces

''' <summary>
''' The point sequences of a setup calibration. A new collection holds the default of every
''' pre-defined sequence; a loaded one holds what was stored plus the default of any pre-defined
''' sequence the stored data lacks.
''' </summary>
Public Class CColPointSequences

    Private m_colPointSequences As List(Of CPointSequence)

    'XML tags for recording/playback
    Const TAG_POINTSEQUENCES As String = "PSqs"
    Const TAG_POINTSEQUENCE As String = "PSeq"
    Const TAG_NUMBERSEQUENCES As String = "NoPS"

    ''' <summary>
    ''' The pre-defined sequences: the CHOREOGRAPH_ names that CPointSequence.CreateDefaultChoreograph
    ''' builds.
    ''' </summary>
    Private Shared ReadOnly m_strDefNames() As String = { _
        CHOREOGRAPH_DEFAULT_APPROACH, CHOREOGRAPH_DEFAULT_RETRACT, _
        CHOREOGRAPH_LOADARRAY_FRONTAPPROACH, CHOREOGRAPH_LOADARRAY_BACKAPPROACH, CHOREOGRAPH_LOADARRAY_RETRACT, _
        CHOREOGRAPH_PARKARRAY_APPROACH, CHOREOGRAPH_PARKARRAY_FRONTRETRACT, CHOREOGRAPH_PARKARRAY_BACKRETRACT, _
        CHOREOGRAPH_LOADTIPS_APPROACH, CHOREOGRAPH_LOADTIPS_RETRACT, _
        CHOREOGRAPH_EJECTTIPS_MAINARRAY_APPROACH, CHOREOGRAPH_EJECTTIPS_MAINARRAY_RETRACT, _
        CHOREOGRAPH_EJECTTIPS_Z8_APPROACH, CHOREOGRAPH_EJECTTIPS_Z8_RETRACT, _
        CHOREOGRAPH_LVHFRONTPS_LOADTIPS_APPROACH, CHOREOGRAPH_LVHFRONTPS_LOADTIPS_RETRACT, _
        CHOREOGRAPH_LVHREARPS_LOADTIPS_APPROACH, CHOREOGRAPH_LVHREARPS_LOADTIPS_RETRACT, _
        CHOREOGRAPH_LOADPPARRAY_FRONTAPPROACH, CHOREOGRAPH_LOADPPARRAY_BACKAPPROACH, CHOREOGRAPH_LOADPPARRAY_RETRACT, _
        CHOREOGRAPH_PARKPPARRAY_APPROACH, CHOREOGRAPH_PARKPPARRAY_FRONTRETRACT, CHOREOGRAPH_PARKPPARRAY_BACKRETRACT, _
        CHOREOGRAPH_LOADPPARRAY_SNAPONLOWER, CHOREOGRAPH_LOADPPARRAY_SNAPONRAISE, _
        CHOREOGRAPH_PARKPPARRAY_EJECTLOWER, CHOREOGRAPH_PARKPPARRAY_EJECTRAISE}

    Public Sub New()
        m_colPointSequences = DefChoreographyNames
    End Sub

    Public ReadOnly Property ColPointSequences() As List(Of CPointSequence)
        Get
            Return m_colPointSequences
        End Get
    End Property

    ''' <summary>
    ''' A new list holding the default of each pre-defined sequence.
    ''' </summary>
    Public ReadOnly Property DefChoreographyNames() As List(Of CPointSequence)
        Get
            Dim colDefaults As New List(Of CPointSequence)
            For Each strName As String In m_strDefNames
                colDefaults.Add(CreateDefault(strName))
            Next
            Return colDefaults
        End Get
    End Property

    Private Function CreateDefault(ByVal strName As String) As CPointSequence
        Dim objPointSequence As New CPointSequence
        objPointSequence.CreateDefaultChoreograph(strName)
        Return objPointSequence
    End Function

    ''' <summary>
    ''' Nothing when no sequence has the name.
    ''' </summary>
    Public Function SearchForChoreograph(ByVal strName As String) As CPointSequence
        For Each objPointSequence As CPointSequence In m_colPointSequences
            If objPointSequence.Name = strName Then
                Return objPointSequence
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Appended last, after the sequences already held.
    ''' </summary>
    Public Sub AddPointSequence(ByVal objPointSequence As CPointSequence)
        m_colPointSequences.Add(objPointSequence)
    End Sub

    ''' <summary>
    ''' The stored sequence of that name, else a default made for it (not added to the collection).
    ''' </summary>
    Public Function GetChoreograph(ByVal strName As String, ByVal eType As enumTypeChoreograph) As CPointSequence
        GetChoreograph = SearchForChoreograph(strName)
        If GetChoreograph Is Nothing Then
            GetChoreograph = CreateDefault(strName)
        End If
    End Function

    ''' <summary>
    ''' The count is written first and sequence tags are numbered from 1, as in PSeq1 and PSeq2.
    ''' </summary>
    Public Sub Save(ByRef aPersistObject As IGPersistObject)
        Dim idx As Integer
        aPersistObject.BeginObjectSave(TAG_POINTSEQUENCES)
        aPersistObject.SaveIntegerField(TAG_NUMBERSEQUENCES, m_colPointSequences.Count)
        For idx = 1 To m_colPointSequences.Count
            aPersistObject.BeginObjectSave(TAG_POINTSEQUENCE & idx)
            m_colPointSequences.Item(idx - 1).Save(aPersistObject)
            aPersistObject.EndObjectSave(TAG_POINTSEQUENCE & idx)
        Next idx
        aPersistObject.EndObjectSave(TAG_POINTSEQUENCES)
    End Sub

    Public Sub Load(ByRef aPersistObject As IGPersistObject)
        Dim idx As Integer
        Dim objPointSequence As CPointSequence

        m_colPointSequences = New List(Of CPointSequence)
        aPersistObject.BeginObjectLoad(TAG_POINTSEQUENCES, False)
        For idx = 1 To aPersistObject.LoadIntegerField(TAG_NUMBERSEQUENCES)
            objPointSequence = New CPointSequence
            aPersistObject.BeginObjectLoad(TAG_POINTSEQUENCE & idx, False)
            objPointSequence.Load(aPersistObject)
            aPersistObject.EndObjectLoad(TAG_POINTSEQUENCE & idx)
            m_colPointSequences.Add(objPointSequence)
        Next idx
        aPersistObject.EndObjectLoad(TAG_POINTSEQUENCES)

        ' A default is made for each pre-defined sequence that is not in the stored data.
        For Each strName As String In m_strDefNames
            If SearchForChoreograph(strName) Is Nothing Then
                m_colPointSequences.Add(CreateDefault(strName))
            End If
        Next
    End Sub

End Class
