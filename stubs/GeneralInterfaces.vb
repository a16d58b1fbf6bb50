' Stand-in for the controller program's persist interface and its XML persist object. The
' controller program hands an IGPersistObject to Save and Load; CXmlPersistObject is a small
' working one that nests objects as XML elements and keeps each field as text.
Imports System.Globalization
Imports System.Xml

Namespace MileVia.[Shared].GeneralInterfaces

    Public Interface IGPersistObject
        Sub BeginObjectSave(ByVal strTag As String)
        Sub EndObjectSave(ByVal strTag As String)
        Sub BeginObjectLoad(ByVal strTag As String, Optional ByVal blnRequired As Boolean = True)
        Sub EndObjectLoad(ByVal strTag As String)
        Sub SaveIntegerField(ByVal strTag As String, ByVal nValue As Integer)
        Sub SaveStringField(ByVal strTag As String, ByVal strValue As String)
        Sub SaveSingleField(ByVal strTag As String, ByVal sngValue As Single)
        Sub SaveDoubleField(ByVal strTag As String, ByVal dblValue As Double)
        Function LoadIntegerField(ByVal strTag As String) As Integer
        Function LoadStringField(ByVal strTag As String) As String
        Function LoadSingleField(ByVal strTag As String) As Single
        Function LoadDoubleField(ByVal strTag As String) As Double
    End Interface

    ''' <summary>
    ''' Objects are nested XML elements named by their tags; fields are child elements holding
    ''' their value as invariant text. Loading a field or object that is not stored raises an error.
    ''' </summary>
    Public Class CXmlPersistObject
        Implements IGPersistObject

        Private m_Document As XmlDocument
        Private m_Current As XmlElement

        Public Sub New()
            m_Document = New XmlDocument()
            m_Current = CType(m_Document.AppendChild(m_Document.CreateElement("Persist")), XmlElement)
        End Sub

        Public Sub WriteToFile(ByVal strPath As String)
            m_Document.Save(strPath)
        End Sub

        Public Sub ReadFromFile(ByVal strPath As String)
            m_Document.Load(strPath)
            m_Current = m_Document.DocumentElement
        End Sub

        Private Function StoredChild(ByVal strTag As String) As XmlElement
            Dim element As XmlElement = m_Current.Item(strTag)
            If element Is Nothing Then
                Throw New KeyNotFoundException("'" & strTag & "' is not stored in '" & m_Current.Name & "'")
            End If
            Return element
        End Function

        Private Sub CloseObject(ByVal strTag As String)
            If m_Current.Name <> strTag Then
                Throw New InvalidOperationException("'" & strTag & "' is not the open object ('" & m_Current.Name & "' is)")
            End If
            m_Current = CType(m_Current.ParentNode, XmlElement)
        End Sub

        Public Sub BeginObjectSave(ByVal strTag As String) Implements IGPersistObject.BeginObjectSave
            m_Current = CType(m_Current.AppendChild(m_Document.CreateElement(strTag)), XmlElement)
        End Sub

        Public Sub EndObjectSave(ByVal strTag As String) Implements IGPersistObject.EndObjectSave
            CloseObject(strTag)
        End Sub

        ''' <summary>
        ''' The flag is taken in the callers' form; a missing object always raises.
        ''' </summary>
        Public Sub BeginObjectLoad(ByVal strTag As String, Optional ByVal blnRequired As Boolean = True) Implements IGPersistObject.BeginObjectLoad
            m_Current = StoredChild(strTag)
        End Sub

        Public Sub EndObjectLoad(ByVal strTag As String) Implements IGPersistObject.EndObjectLoad
            CloseObject(strTag)
        End Sub

        Public Sub SaveStringField(ByVal strTag As String, ByVal strValue As String) Implements IGPersistObject.SaveStringField
            m_Current.AppendChild(m_Document.CreateElement(strTag)).InnerText = strValue
        End Sub

        Public Sub SaveIntegerField(ByVal strTag As String, ByVal nValue As Integer) Implements IGPersistObject.SaveIntegerField
            SaveStringField(strTag, nValue.ToString(CultureInfo.InvariantCulture))
        End Sub

        Public Sub SaveSingleField(ByVal strTag As String, ByVal sngValue As Single) Implements IGPersistObject.SaveSingleField
            SaveStringField(strTag, sngValue.ToString("R", CultureInfo.InvariantCulture))
        End Sub

        Public Sub SaveDoubleField(ByVal strTag As String, ByVal dblValue As Double) Implements IGPersistObject.SaveDoubleField
            SaveStringField(strTag, dblValue.ToString("R", CultureInfo.InvariantCulture))
        End Sub

        Public Function LoadStringField(ByVal strTag As String) As String Implements IGPersistObject.LoadStringField
            Return StoredChild(strTag).InnerText
        End Function

        Public Function LoadIntegerField(ByVal strTag As String) As Integer Implements IGPersistObject.LoadIntegerField
            Return Integer.Parse(LoadStringField(strTag), CultureInfo.InvariantCulture)
        End Function

        Public Function LoadSingleField(ByVal strTag As String) As Single Implements IGPersistObject.LoadSingleField
            Return Single.Parse(LoadStringField(strTag), CultureInfo.InvariantCulture)
        End Function

        Public Function LoadDoubleField(ByVal strTag As String) As Double Implements IGPersistObject.LoadDoubleField
            Return Double.Parse(LoadStringField(strTag), CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
