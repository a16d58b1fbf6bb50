' Keeps the deck layout used for calibration: a list of deck elements keyed by designation, a
' reference location, a press-station flag and two head-type numbers. Every element enters the
' list through AddDeckElement, which first drops an element with the same designation and then
' inserts the new one at the place given by CDeckElement.IsGreater; AddRandomDeckElement and Load
' both go through it. AddRandomDeckElement takes coordinates from a built-in table keyed by
' designation. It fills in the relative coordinates only when an element for the reference
' location is already stored. Save and Load walk the same fields in the same order through an
' IGPersistObject, and Load empties the list before refilling it.
Imports MileVia.Shared.GeneralInterfaces

Public Class CDeckSetupCalib

    '-- the list of deck elements present in the system
    Private m_collDeckElements As List(Of CDeckElement)
    '-- the designation of the deck location that is used as reference point
    Private m_ReferenceLoc As String
    ''' <summary>
    ''' Exposed as PressStation and persisted by Save and Load as an integer field that sits outside
    ''' the DCal block.
    ''' </summary>
    Private m_blnPressStationPresent As Boolean
    '-- property that stores the teaching head type
    Private m_intTHeadTyp As Short
    '-- property that stores the teaching hread type for display in GUI
    Private m_strTHeadTypText As String
    '-- Property that shows the Head Type, depending on which the Head Offset will be calculated from the Robot teach
    Private m_intHeadTyp As Short

    '-- constants used for saving and loading
    Private Const TAG_DECKSETUPCALIB As String = "DCal"
    ''' <summary>
    ''' Each element block is named with this tag plus its 1-based position in the list, e.g.
    ''' "DEl1", "DEl2".
    ''' </summary>
    Private Const TAG_DECKELEMENT As String = "DEl"
    Private Const TAG_NUMBERDECKELEMENTS As String = "NoEl"
    Private Const TAG_REFERENCELOC As String = "RefLoc"
    Private Const TAG_TEACHINGHEADTYPE As String = "THdTyp"
    Private Const TAG_HEADTYPE As String = "HdTyp"


    ' ************************************************************************************
    ' Class Initialize
    '     - init teaching head type
    ' ************************************************************************************
    Private Sub ClassInitialize()
        ' The list must exist before any other member runs, because AddDeckElement, the lookup
        ' property, Save, Load and RemoveAll all use it without checking for Nothing.
        m_collDeckElements = New List(Of CDeckElement)
        ' Both head types start at 5. Load later overwrites THeadTyp from storage, while HeadTyp
        ' keeps this value until its property is set, since neither Save nor Load touches it.
        m_intTHeadTyp = 5
        m_intHeadTyp = 5
    End Sub

    Public Sub New()
        ClassInitialize()
    End Sub

    ''' <summary>
    ''' Keeps the list ordered and without repeated designations. The old entry for the designation
    ''' is removed, then the new element goes in front of the first existing element that reports
    ''' IsGreater against it. Example: with [e1, e2, e3] where only e2 and e3 are greater, the
    ''' result is [e1, new, e2, e3]. On an empty list, or when no element is greater, the new one is
    ''' appended. The ordering holds only while every element arrives through this method.
    ''' </summary>
    Public Sub AddDeckElement(ByVal aDeckElement As CDeckElement)
        RemoveDeckElementForLocation(aDeckElement.Designation)
        '-- remove the same element form the collection in case it exists (replace the element if it exists)
        RemoveDeckElementForLocation(aDeckElement.Designation)
        '-- insert the deck element in the collection
        Dim inta As Integer
        Dim aPrevDeckElement As CDeckElement
        ' The scan runs from the front, and the first greater element fixes the index, so existing
        ' elements that compare equal stay ahead of the new one and keep their insertion order.
        For inta = 0 To m_collDeckElements.Count() - 1
            aPrevDeckElement = m_collDeckElements(inta)
            If aPrevDeckElement.IsGreater(aDeckElement) Then
                '-- add the deck element before the previous deck element
                m_collDeckElements.Insert(inta, aDeckElement)
                ' Leaving here is required: if the loop went on, the final Add would put a second
                ' copy of the element at the end.
                Exit Sub
            End If
        Next

        '-- insert the deck element at the end of the collection
        m_collDeckElements.Add(aDeckElement)
    End Sub
    ''' <summary>
    ''' Builds an element for strDesignation from the coordinate table, derives its relative
    ''' coordinates from the reference element, gives it the eLowerLeftP1 push direction and stores
    ''' it via AddDeckElement. A designation outside A0 to D5 still produces and stores an element,
    ''' but its teach point axes are left as CDeckElement creates them. strDesignation is passed
    ''' ByRef but never assigned, so the caller's variable is not changed.
    ''' </summary>
    Public Sub AddRandomDeckElement(ByRef strDesignation As String)

        Dim aDeckElement As CDeckElement
        Dim aReferenceDeckElement As CDeckElement
        aReferenceDeckElement = Nothing
        aDeckElement = New CDeckElement
        '-- if a reference point is established
        If m_ReferenceLoc <> "" Then
            ' The lookup runs before the new element is added, so it reads whatever is currently
            ' stored there. If no element is stored under the reference location it yields
            ' Nothing, and every relative-coordinate block below is skipped.
            aReferenceDeckElement = Me.DeckElementForLocation(m_ReferenceLoc)
        End If
        aDeckElement.Designation = strDesignation
        ' The letter picks X (A 300.5, B 200.68, C 99.3, D -1) and the digit picks Y (0 is 747, 1
        ' is 603, 2 is 459.2, 3 is 316, 4 is 172.2, 5 is about 28.9); Z is -99 in every case. Each
        ' relative axis is this element's value minus the reference element's value on the same
        ' axis.
        Select Case strDesignation
            Case "A0"
                aDeckElement.TeachPoint.Xaxis = 300.5
                aDeckElement.TeachPoint.Yaxis = 747
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    ' Example: if the reference element holds (200.68, 603, -99), then A0 gets
                    ' XaxisRel 300.5 - 200.68, about 99.82, YaxisRel 747 - 603 = 144 and ZaxisRel
                    ' -99 - (-99) = 0.
                    aDeckElement.TeachPoint.XaxisRel = 300.5 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 747 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "A1"
                aDeckElement.TeachPoint.Xaxis = 300.5
                aDeckElement.TeachPoint.Yaxis = 603
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 300.5 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 603 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "A2"
                aDeckElement.TeachPoint.Xaxis = 300.5
                aDeckElement.TeachPoint.Yaxis = 459.2
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 300.5 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 459.2 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "A3"
                aDeckElement.TeachPoint.Xaxis = 300.5
                aDeckElement.TeachPoint.Yaxis = 316
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 300.5 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 316 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "A4"
                aDeckElement.TeachPoint.Xaxis = 300.5
                aDeckElement.TeachPoint.Yaxis = 172.2
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 300.5 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 172.2 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "A5"
                aDeckElement.TeachPoint.Xaxis = 300.5
                aDeckElement.TeachPoint.Yaxis = 28.899999999999977
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 300.5 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 28.899999999999977 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If

            ' The B entries repeat the A rows with X set to 200.68; between columns only X
            ' changes, and between rows of one column only Y changes.
            Case "B0"
                aDeckElement.TeachPoint.Xaxis = 200.68
                aDeckElement.TeachPoint.Yaxis = 747
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 200.68 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 747 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "B1"
                aDeckElement.TeachPoint.Xaxis = 200.68
                aDeckElement.TeachPoint.Yaxis = 603
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 200.68 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 603 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "B2"
                aDeckElement.TeachPoint.Xaxis = 200.68
                aDeckElement.TeachPoint.Yaxis = 459.2
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 200.68 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 459.2 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "B3"
                aDeckElement.TeachPoint.Xaxis = 200.68
                aDeckElement.TeachPoint.Yaxis = 316
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 200.68 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 316 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "B4"
                aDeckElement.TeachPoint.Xaxis = 200.68
                aDeckElement.TeachPoint.Yaxis = 172.2
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 200.68 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 172.2 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "B5"
                aDeckElement.TeachPoint.Xaxis = 200.68
                aDeckElement.TeachPoint.Yaxis = 28.899999999999977
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 200.68 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 28.899999999999977 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If

            ' Against a reference in the A column, relative X for the C entries is 99.3 - 300.5,
            ' about -201.2.
            Case "C0"
                aDeckElement.TeachPoint.Xaxis = 99.3
                aDeckElement.TeachPoint.Yaxis = 747
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 99.3 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 747 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "C1"
                aDeckElement.TeachPoint.Xaxis = 99.3
                aDeckElement.TeachPoint.Yaxis = 603
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 99.3 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 603 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "C2"
                aDeckElement.TeachPoint.Xaxis = 99.3
                aDeckElement.TeachPoint.Yaxis = 459.2
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 99.3 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 459.2 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "C3"
                aDeckElement.TeachPoint.Xaxis = 99.3
                aDeckElement.TeachPoint.Yaxis = 316
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 99.3 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 316 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "C4"
                aDeckElement.TeachPoint.Xaxis = 99.3
                aDeckElement.TeachPoint.Yaxis = 172.2
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 99.3 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 172.2 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "C5"
                aDeckElement.TeachPoint.Xaxis = 99.3
                aDeckElement.TeachPoint.Yaxis = 28.899999999999977
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = 99.3 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 28.899999999999977 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If

            ' The D column uses an X of -1, so against an A reference its relative X is -1 - 300.5
            ' = -301.5.
            Case "D0"
                aDeckElement.TeachPoint.Xaxis = -1
                aDeckElement.TeachPoint.Yaxis = 747
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = -1 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 747 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "D1"
                aDeckElement.TeachPoint.Xaxis = -1
                aDeckElement.TeachPoint.Yaxis = 603
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = -1 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 603 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "D2"
                aDeckElement.TeachPoint.Xaxis = -1
                aDeckElement.TeachPoint.Yaxis = 459.2
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = -1 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 459.2 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "D3"
                aDeckElement.TeachPoint.Xaxis = -1
                aDeckElement.TeachPoint.Yaxis = 316
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = -1 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 316 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "D4"
                aDeckElement.TeachPoint.Xaxis = -1
                aDeckElement.TeachPoint.Yaxis = 172.2
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = -1 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 172.2 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
            Case "D5"
                aDeckElement.TeachPoint.Xaxis = -1
                aDeckElement.TeachPoint.Yaxis = 28.899999999999977
                aDeckElement.TeachPoint.Zaxis = -99
                '-- fill in the relative coordinates
                If Not aReferenceDeckElement Is Nothing Then
                    aDeckElement.TeachPoint.XaxisRel = -1 - aReferenceDeckElement.TeachPoint.Xaxis
                    aDeckElement.TeachPoint.YaxisRel = 28.899999999999977 - aReferenceDeckElement.TeachPoint.Yaxis
                    aDeckElement.TeachPoint.ZaxisRel = -99 - aReferenceDeckElement.TeachPoint.Zaxis
                End If
        End Select
        ' For the reference location itself, the relative axes are set to its absolute values,
        ' overriding the differences computed above. Example: with reference "B1", the new B1 gets
        ' relative (200.68, 603, -99), not (0, 0, 0). When the reference element was already
        ' stored with these same values, the differences above would have been 0 on every axis.
        If strDesignation = m_ReferenceLoc Then
            aDeckElement.TeachPoint.XaxisRel = aDeckElement.TeachPoint.Xaxis
            aDeckElement.TeachPoint.YaxisRel = aDeckElement.TeachPoint.Yaxis
            aDeckElement.TeachPoint.ZaxisRel = aDeckElement.TeachPoint.Zaxis

        End If
        '-- insert the deck element direction on the panel
        aDeckElement.PushDirection = enumPlatePushDirections.eLowerLeftP1
        '-- Add the new deck element in the collection
        AddDeckElement(aDeckElement)
        ' By this point AddDeckElement has placed the element and replaced any earlier one with
        ' the same designation. Later elements that use this location as their reference therefore
        ' read the new coordinates.
        aReferenceDeckElement = Nothing
    End Sub
    ''' <summary>
    ''' Removes only the first element whose designation matches; a designation that is not present
    ''' leaves the list unchanged.
    ''' </summary>
    Public Sub RemoveDeckElementForLocation(ByVal aLocationDesignation As String)
        '--- remove the same element form the collection if it exists
        Dim aDeckElement As CDeckElement
        For Each aDeckElement In m_collDeckElements
            If aDeckElement.Designation = aLocationDesignation Then
                m_collDeckElements.Remove(aDeckElement)
                ' The method must end right after Remove, because continuing a For Each over a
                ' List(Of T) that has just been changed throws InvalidOperationException.
                Exit Sub
            End If
        Next
    End Sub

    '*******************************************************************************
    ' This routine returns a deck element given a deck location
    '*******************************************************************************
    Default Public ReadOnly Property DeckElementForLocation(ByVal aLocationDesignation As String) As CDeckElement
        Get
            ' As the Default property it lets callers index the object directly, e.g. setup("A0").
            ' It returns the first element with that designation, or Nothing when none matches.
            Dim aDeckElement As CDeckElement
            Dim aReturnedDeckElement As CDeckElement
            '-- Set the returned deck elment to Nothing
            aReturnedDeckElement = Nothing
            ' Any runtime error during the scan jumps to ErrorHandler, which returns Nothing, so
            ' callers cannot tell a failed scan from a missing designation and must check for
            ' Nothing either way.
            On Error GoTo ErrorHandler
            '-- iterate through all the deck elements and return the deck element with the given designation
            For Each aDeckElement In m_collDeckElements
                If aDeckElement.Designation = aLocationDesignation Then
                    aReturnedDeckElement = aDeckElement
                    Exit For
                End If
            Next
            DeckElementForLocation = aReturnedDeckElement
            Exit Property
ErrorHandler:
            DeckElementForLocation = Nothing
        End Get
    End Property

    '************************************************************************************
    ' This property returns the collection of all the deck elements
    '************************************************************************************
    Public ReadOnly Property DeckElementsCol() As List(Of CDeckElement)
        Get
            ' Returns the live list, not a copy. Callers that add, remove or reorder through it
            ' change this object's state and bypass the replacement and ordering rules of
            ' AddDeckElement.
            DeckElementsCol = m_collDeckElements
        End Get
    End Property

    Public Property ReferenceLoc() As String
        Get
            Return m_ReferenceLoc
        End Get
        Set(ByVal Value As String)
            ' Only the string is stored. Setting it does not check that an element exists at that
            ' location, and it does not recompute the relative coordinates of elements already in
            ' the list.
            m_ReferenceLoc = Value
        End Set
    End Property

    Public Property PressStation() As Boolean
        Get
            Return m_blnPressStationPresent
        End Get
        Set(ByVal Value As Boolean)
            m_blnPressStationPresent = Value
        End Set
    End Property

    Public Property THeadTyp() As Short
        Get
            Return m_intTHeadTyp
        End Get
        Set(ByVal Value As Short)
            ' Persisted under THdTyp by Save and restored by Load, which converts the stored
            ' integer with CShort.
            m_intTHeadTyp = Value
        End Set
    End Property

    Public Property THeadTypText() As String
        Get
            Return m_strTHeadTypText
        End Get
        Set(ByVal Value As String)
            ' Kept in memory only; Save and Load neither write nor read this text.
            m_strTHeadTypText = Value
        End Set
    End Property

    Public Property HeadTyp() As Short
        Get
            Return m_intHeadTyp
        End Get
        Set(ByVal Value As Short)
            ' Not persisted by Save or Load, so after a Load it still holds its previous value,
            ' which is 5 for a new instance.
            m_intHeadTyp = Value
        End Set
    End Property

    '*******************************************************************************
    ' Save object to persistent storage
    '*******************************************************************************
    Public Sub Save(ByRef aPersistObject As IGPersistObject)
        Dim aDeckElement As CDeckElement
        Dim intb As Short

        ' Written before BeginObjectSave, so the flag lies outside the DCal block; Load reads it
        ' at the same point, and the two orders must stay in step. CShort turns True into -1 and
        ' False into 0.
        aPersistObject.SaveIntegerField(TAG_PRESS_STATION, CShort(m_blnPressStationPresent))
        aPersistObject.BeginObjectSave(TAG_DECKSETUPCALIB)
        ' Inside the block the fields go in the order RefLoc, THdTyp, NoEl, then one block per
        ' element; Load reads them back in exactly this order, so reordering here requires the
        ' same change there.
        aPersistObject.SaveStringField(TAG_REFERENCELOC, m_ReferenceLoc)
        aPersistObject.SaveIntegerField(TAG_TEACHINGHEADTYPE, m_intTHeadTyp)
        '-- save the number of deck elements
        aPersistObject.SaveIntegerField(TAG_NUMBERDECKELEMENTS, m_collDeckElements.Count)
        '-- save all the deck elements
        For intb = 1 To CShort(m_collDeckElements.Count)
            ' The counter is 1-based for the block names while the list is 0-based, hence intb -
            ' 1. With three elements, blocks DEl1 to DEl3 hold list items 0 to 2. CShort on a
            ' count beyond the Short range throws OverflowException before any element is written.
            aDeckElement = m_collDeckElements(intb - 1)
            aPersistObject.BeginObjectSave(TAG_DECKELEMENT & CStr(intb))
            aDeckElement.Save(aPersistObject)
            aPersistObject.EndObjectSave(TAG_DECKELEMENT & CStr(intb))
        Next
        aPersistObject.EndObjectSave(TAG_DECKSETUPCALIB)
    End Sub

    '******************************************************************************* 
    ' Load object from persistent storage
    '*******************************************************************************
    Public Sub Load(ByRef aPersistObject As IGPersistObject)
        Dim aDeckElement As CDeckElement
        Dim intDeckElemIndex As Short
        Dim intNbDeckElements As Short

        ' The flag is read before the DCal block is opened, which matches where Save wrote it;
        ' CBool turns any nonzero stored value, such as the -1 Save writes for True, into True.
        m_blnPressStationPresent = CBool(aPersistObject.LoadIntegerField(TAG_PRESS_STATION))
        '-- first remove all the existing objects
        RemoveAll()
        '-- load the deck setup object
        aPersistObject.BeginObjectLoad(TAG_DECKSETUPCALIB, False)

        '-- load the reference location
        m_ReferenceLoc = aPersistObject.LoadStringField(TAG_REFERENCELOC)
        '-- load the teaching point type
        m_intTHeadTyp = CShort(aPersistObject.LoadIntegerField(TAG_TEACHINGHEADTYPE))
        '-- load the deck elements
        '-- load the number of deck elements
        intNbDeckElements = CShort(aPersistObject.LoadIntegerField(TAG_NUMBERDECKELEMENTS))
        '-- load each of the deck elements
        For intDeckElemIndex = 1 To intNbDeckElements
            ' A fresh element is created for each block, so no state from a previous block carries
            ' over into the next one.
            aDeckElement = New CDeckElement
            '-- open a deck element object
            aPersistObject.BeginObjectLoad(TAG_DECKELEMENT & CStr(intDeckElemIndex), False)
            '-- load the new deck element
            aDeckElement.Load(aPersistObject)
            '-- close the deck element
            aPersistObject.EndObjectLoad(TAG_DECKELEMENT & CStr(intDeckElemIndex))
            '-- Add the new deck element in the collection
            AddDeckElement(aDeckElement)
        Next
        ' Every element went in through AddDeckElement, so the list is ordered by IsGreater
        ' whatever order the blocks were saved in. A later block that repeats a designation
        ' replaces the earlier one.
        aPersistObject.EndObjectLoad(TAG_DECKSETUPCALIB)
    End Sub

    ''' <summary>
    ''' Empties the element list only; the reference location, press-station flag and head types
    ''' keep their values.
    ''' </summary>
    Public Sub RemoveAll()
        m_collDeckElements.Clear()
    End Sub

End Class
