' Stand-in for the controller program's deck layout. It answers from what it is given: which
' device or "MainArray" stands on each location (with the device's teaching position), which
' locations may be the reference, and the instrument's attributes.
Namespace MileVia.Maestro.DeckArrangement

    Public Class CDeckArrangement

        Private ReadOnly m_TeachInformation As New Dictionary(Of String, String())
        Private ReadOnly m_ReferenceLocations As New List(Of String)
        Private ReadOnly m_Attributes As New Dictionary(Of String, String)

        ''' <summary>
        ''' strTeaching is the instrument or device name on the location ("MainArray" for an array
        ''' location); strPosition its teaching position, or "" for none.
        ''' </summary>
        Public Sub SetLocation(ByVal strLocation As String, ByVal strTeaching As String, Optional ByVal strPosition As String = "", Optional ByVal blnValidReference As Boolean = False)
            m_TeachInformation(strLocation) = {strTeaching, strPosition}
            If blnValidReference Then m_ReferenceLocations.Add(strLocation)
        End Sub

        Public Sub SetInstrumentAttribute(ByVal strInstrument As String, ByVal strAttribute As String, ByVal strValue As String)
            m_Attributes(strInstrument & "." & strAttribute) = strValue
        End Sub

        ''' <summary>
        ''' Leaves both outputs as they are for a location that holds nothing.
        ''' </summary>
        Public Sub GetTeachInformationForInstrumentLocation(ByVal strInstrument As String, ByVal strLocation As String, ByRef strTeaching As String, ByRef strPosition As String)
            Dim information() As String = Nothing
            If m_TeachInformation.TryGetValue(strLocation, information) Then
                strTeaching = information(0)
                strPosition = information(1)
            End If
        End Sub

        Public Function IsValidReferenceLocationForInstrument(ByVal strInstrument As String, ByVal strLocation As String) As Boolean
            Return m_ReferenceLocations.Contains(strLocation)
        End Function

        Public Function GetInstrumentAttribute(ByVal strInstrument As String, ByVal strAttribute As String, ByRef strValue As String) As Boolean
            Return m_Attributes.TryGetValue(strInstrument & "." & strAttribute, strValue)
        End Function

    End Class

End Namespace
