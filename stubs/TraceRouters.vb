' Stand-ins for the trace routers of the controller program; each hands its entries on to
' System.Diagnostics.Trace.
Namespace CaliperTrace
    Public Class TraceRouter
        Public Sub TraceInformation(ByVal strProcedure As String, ByVal strNotes As String)
            Trace.WriteLine(strProcedure & ": " & strNotes, "Information")
        End Sub
    End Class
End Namespace

Namespace PeltaNex
    Public Class TraceRouter
        Inherits CaliperTrace.TraceRouter
    End Class
End Namespace
