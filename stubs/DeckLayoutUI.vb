' Stand-in for the controller program's deck map: draws the deck's locations A0..D5 (rows A..D,
' columns 0..5), marks the highlighted one and raises DeckSelectItem when a location is clicked.
Imports MileVia.Shared.DCCInterfaces

Namespace MileVia.Maestro.DeckLayoutUI

    Public Class ucLayout
        Inherits UserControl

        Private Const ROWS As String = "ABCD"
        Private Const COLUMNS As Integer = 6
        Private m_strHighlighted As String = ""

        Public Property AllowEdit As Boolean
        Public Property Platform As enumPlatformTypes
        Public Property ShowPlateDetails As Boolean
        Public Property ShowIncububatorDeck As Boolean
        Public Property ShowMDCReaderDeck As Boolean
        Public Property ShowTwister2Decks As Boolean

        Public Class DeckItemEventArgs
            Inherits EventArgs
            Public ReadOnly LocationDesignation As String
            Public Sub New(ByVal strLocation As String)
                LocationDesignation = strLocation
            End Sub
        End Class

        Public Class DeckSelectItemEventArgs
            Inherits DeckItemEventArgs
            Public Sub New(ByVal strLocation As String)
                MyBase.New(strLocation)
            End Sub
        End Class

        Public Class DeckDeleteItemEventArgs
            Inherits EventArgs
        End Class

        Public Class DeckEditItemEventArgs
            Inherits EventArgs
        End Class

        Public Class DeckMoveItemEventArgs
            Inherits EventArgs
        End Class

        Public Class DeckNewItemEventArgs
            Inherits EventArgs
        End Class

        Public Class DeckRightClickItemEventArgs
            Inherits EventArgs
        End Class

        Public Event DeckSelectItem(ByVal sender As Object, ByVal e As DeckSelectItemEventArgs)
        Public Event DeckDeleteItem(ByVal sender As Object, ByVal e As DeckDeleteItemEventArgs)
        Public Event DeckEditItem(ByVal sender As Object, ByVal e As DeckEditItemEventArgs)
        Public Event DeckMoveItem(ByVal sender As Object, ByVal e As DeckMoveItemEventArgs)
        Public Event DeckNewItem(ByVal sender As Object, ByVal e As DeckNewItemEventArgs)
        Public Event DeckRightClickItem(ByVal sender As Object, ByVal e As DeckRightClickItemEventArgs)

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub HighlightLocation(ByVal strLocation As String)
            m_strHighlighted = strLocation
            Invalidate()
        End Sub

        ''' <summary>
        ''' What a click on the location does: raises DeckSelectItem for it.
        ''' </summary>
        Public Sub SelectLocation(ByVal strLocation As String)
            RaiseEvent DeckSelectItem(Me, New DeckSelectItemEventArgs(strLocation))
        End Sub

        Private Function CellBounds(ByVal nRow As Integer, ByVal nColumn As Integer) As Rectangle
            Dim nWidth As Integer = (ClientSize.Width - 1) \ COLUMNS
            Dim nHeight As Integer = (ClientSize.Height - 1) \ ROWS.Length
            Return New Rectangle(nColumn * nWidth, nRow * nHeight, nWidth, nHeight)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For nRow As Integer = 0 To ROWS.Length - 1
                For nColumn As Integer = 0 To COLUMNS - 1
                    Dim strLocation As String = ROWS(nRow) & nColumn
                    Dim cell As Rectangle = CellBounds(nRow, nColumn)
                    If strLocation = m_strHighlighted Then e.Graphics.FillRectangle(Brushes.LightGreen, cell)
                    e.Graphics.DrawRectangle(Pens.Black, cell)
                    TextRenderer.DrawText(e.Graphics, strLocation, Font, cell, ForeColor)
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            For nRow As Integer = 0 To ROWS.Length - 1
                For nColumn As Integer = 0 To COLUMNS - 1
                    If CellBounds(nRow, nColumn).Contains(e.Location) Then SelectLocation(ROWS(nRow) & nColumn)
                Next
            Next
        End Sub

    End Class

End Namespace
