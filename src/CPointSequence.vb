Imports MileVia.Shared.GeneralInterfaces

''' <summary>
''' Class to store choreography point information
''' </summary>
Public Class CPointSequence

    'Member variables for the class
    Private m_strName As String
    ''' <summary>
    ''' Holds the points in playback order. Load and CreateDefaultChoreograph replace the whole
    ''' list, while AddChoreographPoint and CopyTo append to it.
    ''' </summary>
    Private m_colChoreographPoints As List(Of CPointSequencePoint)

    'XML tags for recording/playback
    Const TAG_CHOREOGRAPHPOINT As String = "PSPt"
    ''' <summary>
    ''' Each point is stored in its own section named from the point tag plus a 1-based index,
    ''' for example PSPt1, PSPt2. Changing any of these tags stops previously saved sequences
    ''' from loading.
    ''' </summary>
    Const TAG_NUMBERPOINTS As String = "NoPt"
    Const TAG_CHOREOGRAPHNAME As String = "PSNa"

#Region "Initialisation"
    ''' <summary>
    ''' Initialises the class.
    ''' </summary>
    Private Sub ClassInitialize()

        'Initialise the collection
        m_colChoreographPoints = New List(Of CPointSequencePoint)

    End Sub
    ''' <summary>
    ''' Default constructor.
    ''' </summary>
    Public Sub New()

        'Initialise the class
        Call ClassInitialize()

    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Get or set the name of the choreograph.
    ''' </summary>
    Public Property Name() As String
        Get
            Name = m_strName
        End Get
        Set(ByVal Value As String)
            'Set the value
            m_strName = Value
        End Set
    End Property
    ''' <summary>
    ''' Get the number of points in the choreograph.
    ''' </summary>
    Public ReadOnly Property Count() As Short
        Get
            ' The Integer count of the list is narrowed to Short here, so this property can
            ' only report up to 32767 points.
            Count = (m_colChoreographPoints).Count
        End Get
    End Property

#End Region

#Region "XML Functions"

    ''' <summary>
    ''' Loads a choreograph from an XML node.
    ''' </summary>
    Public Sub Load(ByRef aPersistObject As IGPersistObject)

        ' Points are read from sections PSPt1 to PSPtN, where N is the stored point count.
        ' These names must match what Save writes.
        Dim nIndex As Short
        Dim objChoreographPoint As CPointSequencePoint

        'Set the name of the object
        m_strName = aPersistObject.LoadStringField(TAG_CHOREOGRAPHNAME)

        'Reset the point collection
        m_colChoreographPoints = Nothing
        ' Any points held before the load are discarded, so afterwards the sequence holds only
        ' what was stored.
        m_colChoreographPoints = New List(Of CPointSequencePoint)

        ' The count is read before any point section because it decides how many sections to
        ' open. A count of zero or less skips the loop and leaves the sequence empty, with
        ' only the name loaded.
        Dim nNumChoreographPoints As Short = aPersistObject.LoadIntegerField(TAG_NUMBERPOINTS)

        'Loop around the choreography save section and load the stored choreograph points
        For nIndex = 1 To nNumChoreographPoints

            'Get the XML settings for the choreograph
            aPersistObject.BeginObjectLoad(TAG_CHOREOGRAPHPOINT & nIndex, False)
            'Create a new point sequence object
            objChoreographPoint = New CPointSequencePoint()
            'Set the new point from the XML
            objChoreographPoint.Load(aPersistObject)
            'Close the XML section
            aPersistObject.EndObjectLoad(TAG_CHOREOGRAPHPOINT & nIndex)
            'Add the choreograph to the collection
            m_colChoreographPoints.Add(objChoreographPoint)

        Next nIndex

    End Sub
    ''' <summary>
    ''' Saves the current choreography to an XML node.
    ''' </summary>
    Public Sub Save(ByRef aPersistObject As IGPersistObject)

        ' The name is written first, then the count, then one section per point. Load reads
        ' them back in the same order and relies on the count to know how many sections exist.
        Dim nIndex As Short
        Dim objPoint As CPointSequencePoint

        'Save the sequence name
        aPersistObject.SaveStringField(TAG_CHOREOGRAPHNAME, m_strName)

        ' Section numbers run from 1 while the list is 0-based, hence the nIndex - 1 lookup
        ' below. For example, list item 0 is saved as PSPt1 and list item 2 as PSPt3.
        Dim nNumChoreographPoints As Short = m_colChoreographPoints.Count

        'Save the number of choreography points
        aPersistObject.SaveIntegerField(TAG_NUMBERPOINTS, nNumChoreographPoints)

        'Loop around each choreograph point and output it
        For nIndex = 1 To nNumChoreographPoints

            'Get the required choreograph point as an object
            objPoint = m_colChoreographPoints.Item(nIndex - 1)

            'Create the XML section for the point
            aPersistObject.BeginObjectSave(TAG_CHOREOGRAPHPOINT & nIndex)
            'Save the choreograph point
            objPoint.Save(aPersistObject)
            'Close the XML section
            aPersistObject.EndObjectSave(TAG_CHOREOGRAPHPOINT & nIndex)

        Next nIndex

    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Gets a choreograph point from a collection of points.
    ''' </summary>
    Public Function GetChoreographPoint(ByVal nIndex As Short) As CPointSequencePoint

        'Check the supplied index and validate
        If nIndex < 0 Or nIndex >= m_colChoreographPoints.Count Then
            ' Valid indexes run from 0 to Count - 1. Any other index returns Nothing rather
            ' than throwing, so callers must check the result.
            GetChoreographPoint = Nothing
            Exit Function
        End If

        'Return the requested point
        GetChoreographPoint = m_colChoreographPoints.Item(nIndex)

    End Function
    ''' <summary>
    ''' Creates a default choreograph point if one requested choreograph can not be found in the database.
    ''' </summary>
    ''' <remarks>
    ''' This function provides default choreographs .
    ''' </remarks>
    Public Sub CreateDefaultChoreograph(ByVal strName As String)

        ' Any existing points are cleared first. A name that matches none of the cases below
        ' leaves the sequence named but with no points. Each point is given as X, Y, Z and
        ' speed, and every default has speed 0 and leaves the relative values at 0.
        Dim objChoreographPoint As CPointSequencePoint

        'Reset the point collection
        m_colChoreographPoints = Nothing
        m_colChoreographPoints = New List(Of CPointSequencePoint)

        'Set the name of the choreograph
        m_strName = strName

        'Create the default choreograph requested
        Select Case m_strName

            ' The requested name is compared against these literal names, so callers must pass
            ' them spelled exactly as written here.
            Case "Default_Approach"

                'Default approach GTY Z moves up until empty
                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "Default_Retract"

                'Default retract GTY Z moves down until empty
                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadArray_FrontApproach"

                'Start with Z down until empty, then front, then left, then forward, then Z, then up right, then back.
                objChoreographPoint = New CPointSequencePoint()
                ' Front variants use X -90 and the matching Back variants use X 90, with the
                ' rest of each pair identical. Keep the pair in step when changing either one.
                objChoreographPoint.SetLocationAndSpeed(-90.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadArray_BackApproach"

                'Start with Z down until empty, then front, then left, then forward, then Z, then up right, then back.
                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(90.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadArray_Retract"

                'For load array we go back to home.
                objChoreographPoint = New CPointSequencePoint()
                ' This single point, with Z 70 and X and Y at 0, is also used by
                ' LoadTips_Retract and LoadPPArray_Retract, and as the first point of
                ' ParkArray_Approach and ParkPPArray_Approach.
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "ParkArray_Approach"

                'When running park array function there is always a tip holder on the deck.
                'As a result, the idea here is that we are already over the correct position (rotation has taken place).
                'So, we just need to move up until empty, and back down so as to push the tip holder in as far
                'as possible, then retract up a little under software control.

                objChoreographPoint = New CPointSequencePoint()
                ' Z goes to 70 first and then back to 0, giving the up-then-down order
                ' described above. Swapping the two points reverses that order.
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "ParkArray_FrontRetract"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(-90.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                ' The first point moves only X, and this second point then raises Z to 70
                ' while X is held at -90.
                objChoreographPoint.SetLocationAndSpeed(-90.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "ParkArray_BackRetract"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(90.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(90.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadTips_Approach"

                'When loading tips we go to z home at the start.
                'We then go forward (to track in) and left to close the fingers.
                'We then need to move down slowly until the tip holder stops the pins.

                'First of all.. move back a little

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 7.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadTips_Retract"

                'After loading tips we simply go back to home position.
                'For nozzle engage in open deck, you have to move up from lvh

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "EjectTips_MainArrayApproach"

                'To eject tips we are already over the point.
                'The Z8 head will move down onto the main array so no movement required here.

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "EjectTips_MainArrayRetract"

                'Raise up once the Z8 head has come off the main array.

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 20.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "EjectTips_Z8Approach"

                objChoreographPoint = New CPointSequencePoint()
                ' Y moves from -90 to -16 with Z held at 38, and Z drops to 0 only once Y is
                ' at -16. The last point then returns Y to 0. Reordering these points changes
                ' which axis moves first.
                objChoreographPoint.SetLocationAndSpeed(0.0, -90.0, 38.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, -16.0, 38.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, -16.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            'We move up a little before releasing the tip holder.  We also back off a little more.
            Case "EjectTips_Z8Retract"

                objChoreographPoint = New CPointSequencePoint()
                ' Z rises to 20 first, and Y then moves to -50 with Z held at that height.
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 20.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, -50.0, 20.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadTips_LVHFrontApproach"

                'Start with Y and X moved to Home, then Z down to LVH.
                objChoreographPoint = New CPointSequencePoint()
                ' Z is set to -2 from the first point and held there while X returns from -90
                ' to 0. Only the final point brings Z to 0.
                objChoreographPoint.SetLocationAndSpeed(-90.0, 0.0, -2.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, -2.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadTips_LVHFrontRetract"

                'Go up slightly to separate tip from nozzle, then Z up to home, then Y and X home.
                objChoreographPoint = New CPointSequencePoint()
                ' This retract runs the approach in reverse. Z goes to -2 with X still at 0,
                ' then X moves to -90 with Z held at -2.
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, -2.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(-90.0, 0.0, -2.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadTips_LVHRearApproach"

                'Start with Y and X moved to Home, then Z down to LVH.
                'Second one makes sure we move down to LVH
                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(90.0, 0.0, -2.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, -2.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadTips_LVHRearRetract"

                'Go up slightly to separate tip from nozzle, then Z up to home, then Y and X home.
                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, -2.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(90.0, 0.0, -2.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            'When running LoadPPArray_FrontApproach, we go ff, then fl, then f until empty

            Case "LoadPPArray_FrontApproach"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(-90.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadPPArray_BackApproach"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(90.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            'When running load PPArray_Back, we raise z up then home y and x.

            Case "LoadPPArray_Retract"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            'When running ParkPPArray_Approach, we go up to empty and then down until the tip holder is pushed in

            Case "ParkPPArray_Approach"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            'When running park PPArray_FrontRetract, we go ff, then z to empty.

            Case "ParkPPArray_FrontRetract"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(-90.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(-90.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            'When running ParkPPArray_BackRetract, we go ff, then z to empty.
            Case "ParkPPArray_BackRetract"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(90.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(90.0, 0.0, 70.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadPPArray_SnapOnLower"

                objChoreographPoint = New CPointSequencePoint()

                ' SnapOnLower moves Z to -5 and SnapOnRaise moves it to 5, so the pair uses
                ' equal and opposite Z values.
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, -5.0, 0.0)

                ' Add it to the collection.
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "LoadPPArray_SnapOnRaise"

                objChoreographPoint = New CPointSequencePoint()

                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 5.0, 0.0)

                ' Add it to the collection.
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "ParkPPArray_EjectLower"

                objChoreographPoint = New CPointSequencePoint()
                ' This is a single point with every value at 0.
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 0.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)

            Case "ParkPPArray_EjectRaise"

                objChoreographPoint = New CPointSequencePoint()
                objChoreographPoint.SetLocationAndSpeed(0.0, 0.0, 5.0, 0.0)
                m_colChoreographPoints.Add(objChoreographPoint)
        End Select

    End Sub
    ''' <summary>
    '''  Adds a choreography point to the points collection for the object.
    ''' </summary>
    Public Sub AddChoreographPoint(ByRef objChoreographPoint As CPointSequencePoint)

        'Add the choreograph point to the collection
        m_colChoreographPoints.Add(objChoreographPoint)

    End Sub
    ''' <summary>
    ''' Removes a choreography point from the points collection for the object.
    ''' </summary>
    Public Sub RemoveChoreographyPoint(ByVal index As Short)

        ' The index is 0-based, as in GetChoreographPoint. Here, though, an out-of-range index
        ' makes RemoveAt throw an ArgumentOutOfRangeException instead of returning quietly.
        m_colChoreographPoints.RemoveAt(index)

    End Sub
    ''' <summary>
    ''' Copies one choreography set to another.
    ''' </summary>
    Public Sub CopyTo(ByRef AnotherPointSequence As CPointSequence)

        ' Points are appended to the target without clearing it first. Copying into a sequence
        ' that already has points therefore gives its old points followed by these. The
        ' target's name is overwritten.
        Dim objChoreographPoint As CPointSequencePoint
        Dim objCopiedChoreographPoint As CPointSequencePoint
        Dim nIndex As Short

        ' Copy properties.
        AnotherPointSequence.Name = Name

        ' Each point is copied into a new CPointSequencePoint, so later edits to a point in
        ' either sequence leave the other unchanged. With an empty sequence the loop runs from
        ' 0 to -1 and does nothing, so only the name is copied.
        For nIndex = 0 To (Count - 1)

            ' Get point from this object.
            objChoreographPoint = GetChoreographPoint(nIndex)

            ' Create another new point.
            objCopiedChoreographPoint = New CPointSequencePoint()

            ' Copy this point.
            objChoreographPoint.CopyTo(objCopiedChoreographPoint)

            ' Add the point to the AnotherPointSequence object.
            AnotherPointSequence.AddChoreographPoint(objCopiedChoreographPoint)

        Next nIndex

    End Sub

#End Region


End Class
