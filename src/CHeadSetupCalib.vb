' Keeps calibrated head elements in a list sorted by CHeadElement.IsGreater and stores them as a
' counted series. AddHeadElement first removes any element with the same designation and state and
' then inserts in order, so adds made through it leave no such duplicates and the first item is
' the smallest. Load reads each stored element, drops those with legacy teach states or
' designations containing a fixed text, and re-adds the rest through AddHeadElement, which also
' re-sorts them. TranslateOldToNewArrayState maps those legacy state names to current ones.
Imports MileVia.Shared.GeneralInterfaces
Imports System.String
Public Class CHeadSetupCalib
    Private m_collHeadElements As List(Of CHeadElement)
    Private Const TAG_HEADSETUPCALIB As String = "HCal"
    Private Const TAG_HEADELEMENT As String = "HdEl"
    Private Const TAG_NUMBERHEADELEMENTS As String = "NoEl"

    Private Sub ClassInitialize()
        m_collHeadElements = New List(Of CHeadElement)
    End Sub
    Public Sub New()
        ClassInitialize()
    End Sub

    ''' <summary>
    ''' Returns the first element with the designation; a non-empty state must also match. The
    ''' result is Nothing when none match.
    ''' </summary>
    Default Public ReadOnly Property HeadElement(ByVal aHeadElementDesignation As String, _
                                         Optional ByVal strState As String = "") As CHeadElement
        Get
            Dim myHeadElement As CHeadElement
            For Each myHeadElement In m_collHeadElements
                If aHeadElementDesignation = myHeadElement.Designation Then
                    If strState = "" Then
                        Return myHeadElement
                    ElseIf strState = myHeadElement.State Then
                        Return myHeadElement
                    End If
                End If
            Next myHeadElement
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property HeadElementsCol() As List(Of CHeadElement)
        Get
            Return m_collHeadElements
        End Get
    End Property

    Public ReadOnly Property DefaultHeadElement() As CHeadElement
        Get
            ' The smallest element in sort order; List.Item throws ArgumentOutOfRangeException
            ' when the list is empty.
            Return m_collHeadElements.Item(0)
        End Get
    End Property

    Public Sub AddHeadElement(ByRef aHeadElement As CHeadElement)
        Dim idx As Short
        Dim myHeadElement As CHeadElement
        ' An empty state here removes every element of that designation, not just one.
        Call RemoveHeadElement(aHeadElement.Designation, aHeadElement.State)
        For idx = 0 To m_collHeadElements.Count() - 1
            myHeadElement = m_collHeadElements.Item(idx)
            ' Inserts before the first existing element that sorts above the new one, which keeps
            ' ascending order. With designation enums X<Y and a list of [X state 1, X state 3, Y
            ' state 1], an X state 2 element goes in at index 1. Equal-ranked elements keep
            ' insertion order, and if no element is greater the new one is appended.
            If myHeadElement.IsGreater(aHeadElement) Then
                m_collHeadElements.Insert(idx, aHeadElement)
                Exit Sub
            End If
        Next idx
        m_collHeadElements.Add(aHeadElement)

    End Sub

    Public Sub RemoveHeadElement(ByRef strDesignation As String, _
               Optional ByRef strState As String = "")
        Dim idx As Short
        Dim myHeadElement As CHeadElement
        For idx = 0 To m_collHeadElements.Count() - 1
            myHeadElement = m_collHeadElements.Item(idx)
            If strDesignation = myHeadElement.Designation Then
                ' With no state, removes one match and calls itself to rescan from the start,
                ' because RemoveAt shifts the indexes; this repeats until no element of the
                ' designation is left. With a state, only the first match is removed.
                If strState = "" Then
                    m_collHeadElements.RemoveAt(idx)
                    Call RemoveHeadElement(strDesignation, strState)
                    Exit Sub
                ElseIf strState = myHeadElement.State Then
                    m_collHeadElements.RemoveAt(idx)
                    Exit Sub
                End If
            End If

        Next idx

    End Sub

    Public Sub Save(ByRef aPersistObject As IGPersistObject)
        Dim idx As Short
        Dim myHeadElement As CHeadElement
        aPersistObject.BeginObjectSave(TAG_HEADSETUPCALIB)
        ' The count is written first so Load knows how many numbered sub-objects to read.
        aPersistObject.SaveIntegerField(TAG_NUMBERHEADELEMENTS, m_collHeadElements.Count)
        For idx = 1 To m_collHeadElements.Count()
            myHeadElement = m_collHeadElements.Item(idx - 1)
            ' Each element is wrapped in a sub-object tagged with its 1-based position; for
            ' example, the third element goes under the element tag plus 3.
            aPersistObject.BeginObjectSave(TAG_HEADELEMENT & idx)
            myHeadElement.Save(aPersistObject)
            aPersistObject.EndObjectSave(TAG_HEADELEMENT & idx)
        Next idx
        aPersistObject.EndObjectSave(TAG_HEADSETUPCALIB)
    End Sub

    Public Sub Load(ByRef aPersistObject As IGPersistObject)
        Dim idx As Short
        Dim maxIdx As Short
        Dim myHeadElement As CHeadElement
        Dim strTeachStates As List(Of String)

        aPersistObject.BeginObjectLoad(TAG_HEADSETUPCALIB)
        maxIdx = aPersistObject.LoadIntegerField(TAG_NUMBERHEADELEMENTS)
        strTeachStates = GetAllOldTeachStates()
        For idx = 1 To maxIdx
            myHeadElement = New CHeadElement
            aPersistObject.BeginObjectLoad(TAG_HEADELEMENT & idx)
            myHeadElement.Load(aPersistObject)
            aPersistObject.EndObjectLoad(TAG_HEADELEMENT & idx)

            ' Elements with legacy states or designations containing the fixed text are read but
            ' discarded. AddHeadElement re-sorts the rest, and a later element replaces an earlier
            ' one with the same designation and state.
            If Not IsOldTeachState(myHeadElement.State, strTeachStates) Then
                If Not myHeadElement.Designation.Contains("iSciclone") Then
                    Call AddHeadElement(myHeadElement)
                End If
            End If
        Next idx
        aPersistObject.EndObjectLoad(TAG_HEADSETUPCALIB)
    End Sub

    Private Function GetAllOldTeachStates() As List(Of String)
        Dim strTeachStates As New List(Of String)
        strTeachStates.Add("HVH-Tips96")
        strTeachStates.Add("LVH-Mandrel96")
        strTeachStates.Add("LVH-Mandrel384")
        strTeachStates.Add("LVH-Array96")
        strTeachStates.Add("LVH-Array384")
        strTeachStates.Add("LVH-Array96-A")
        strTeachStates.Add("LVH-Array384-A")
        strTeachStates.Add("LVH-Array3841536")
        strTeachStates.Add("LVH-PosPresArray")
        strTeachStates.Add("LVH-GenericArray1")
        strTeachStates.Add("LVH-GenericArray2")
        strTeachStates.Add("LVH-GenericArray3")
        strTeachStates.Add("LVH-GenericArray4")
        Return strTeachStates
    End Function

    Private Function IsOldTeachState(ByVal teachState As String, ByVal collOldTeachStates As List(Of String)) As Boolean
        ' Stays False unless some entry equals teachState; the loop does not stop at the first
        ' match.
        Dim bOldTeachState As Boolean = False

        For Each oldTeachState As String In collOldTeachStates
            ' A state counts as legacy only when it is one of the legacy names.
            If oldTeachState = teachState Then
                bOldTeachState = True
            End If
        Next oldTeachState

        Return bOldTeachState

    End Function

    Public Function TranslateOldToNewArrayState(ByRef strState As String) As String

        ' Accepts only the legacy names listed in GetAllOldTeachStates; any other value, including
        ' a current name, throws.
        Select Case strState
            Case "HVH-Tips96"
                Return "HVH-96 Disposable Tips"
            Case "LVH-Mandrel96"
                Return "LVH-96 Disposable Tips"
            Case "LVH-Mandrel384"
                Return "LVH-384 Disposable Tips"
            Case "LVH-Array96"
                Return "LVH-96 Cannula"
            Case "LVH-Array384"
                Return "LVH-384 Cannula"
            Case "LVH-Array96-A"
                Return "LVH-96 Cannula-a"
            Case "LVH-Array384-A"
                Return "LVH-384 Cannula-a"
            Case "LVH-Array3841536"
                Return "LVH-384/1536 Cannula"
            Case "LVH-PosPresArray"
                Return "LVH-Positive Pressure Array"
            Case "LVH-GenericArray1"
                Return "LVH-Generic Array1"
            Case "LVH-GenericArray2"
                Return "LVH-Generic Array2"
            Case "LVH-GenericArray3"
                Return "LVH-Generic Array3"
            Case "LVH-GenericArray4"
                Return "LVH-Generic Array4"
            Case Else
                Throw New Exception("Unknown Array")
        End Select

    End Function


End Class
