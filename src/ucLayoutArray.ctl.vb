' Groups several ucLayout controls into a control array built on the VB6 compatibility base class,
' which stores the controls and their indices. As an extender provider, it gives each ucLayout an
' Index property in the designer. It re-raises the six deck events of every member control as its
' own events, so one handler serves all layouts. A control's events are wired only for array
' events that already have a subscriber when HookUpControlEvents runs for it.
Option Strict Off
Option Explicit On

''' <summary>
''' The designer pairs this attribute with the GetIndex, SetIndex, ShouldSerializeIndex and
''' ResetIndex methods below by their names to show and persist an Index on each ucLayout.
''' </summary>
<System.ComponentModel.ProvideProperty("Index", GetType(MileVia.Maestro.DeckLayoutUI.ucLayout))> _
Public Class ucLayoutArray
    Inherits Microsoft.VisualBasic.Compatibility.VB6.BaseOcxArray
    Implements System.ComponentModel.IExtenderProvider


    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Function CanExtend(ByVal target As Object) As Boolean Implements ComponentModel.IExtenderProvider.CanExtend
        ' Only ucLayout instances can get an Index. Any other component returns False without
        ' consulting the base class.
        If TypeOf target Is DeckLayoutUI.ucLayout Then
            Return BaseCanExtend(target)
        Else
            Return False
        End If
    End Function

    Public Function GetIndex(ByVal o As DeckLayoutUI.ucLayout) As Short
        Return BaseGetIndex(o)
    End Function

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub SetIndex(ByVal o As DeckLayoutUI.ucLayout, ByVal Index As Short)
        BaseSetIndex(o, Index, False)
    End Sub

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Function ShouldSerializeIndex(ByVal o As DeckLayoutUI.ucLayout) As Boolean
        Return BaseShouldSerializeIndex(o)
    End Function

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub ResetIndex(ByVal o As DeckLayoutUI.ucLayout)
        BaseResetIndex(o)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyBase.New(Container)
    End Sub

    ''' <summary>
    ''' Default property, so layouts(2) returns the control whose Index is 2. The base class returns
    ''' Object, which is cast back to ucLayout here.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Short) As DeckLayoutUI.ucLayout
        Get
            Item = CType(BaseGetItem(Index), DeckLayoutUI.ucLayout)
        End Get
    End Property

    ''' <summary>
    ''' Tells the base class which control type this array manages.
    ''' </summary>
    Protected Overrides Function GetControlInstanceType() As System.Type
        Return GetType(MileVia.Maestro.DeckLayoutUI.ucLayout)
    End Function

    Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        Dim ctl As DeckLayoutUI.ucLayout = CType(o, DeckLayoutUI.ucLayout)
        ' DeckDeleteItemEvent is the hidden delegate field behind the DeckDeleteItem event below.
        ' It is Nothing until something subscribes, and then that control's event is not
        ' forwarded. The same check applies to each of the five events that follow.
        If Not DeckDeleteItemEvent Is Nothing Then
            AddHandler ctl.DeckDeleteItem, New MileVia.Maestro.DeckLayoutUI.ucLayout.DeckDeleteItemEventHandler(AddressOf HandleDeckDeleteItem)
        End If
        If Not DeckEditItemEvent Is Nothing Then
            AddHandler ctl.DeckEditItem, New MileVia.Maestro.DeckLayoutUI.ucLayout.DeckEditItemEventHandler(AddressOf HandleDeckEditItem)
        End If
        If Not DeckMoveItemEvent Is Nothing Then
            AddHandler ctl.DeckMoveItem, New MileVia.Maestro.DeckLayoutUI.ucLayout.DeckMoveItemEventHandler(AddressOf HandleDeckMoveItem)
        End If
        If Not DeckNewItemEvent Is Nothing Then
            AddHandler ctl.DeckNewItem, New MileVia.Maestro.DeckLayoutUI.ucLayout.DeckNewItemEventHandler(AddressOf HandleDeckNewItem)
        End If
        If Not DeckRightClickItemEvent Is Nothing Then
            AddHandler ctl.DeckRightClickItem, New MileVia.Maestro.DeckLayoutUI.ucLayout.DeckRightClickItemEventHandler(AddressOf HandleDeckRightClickItem)
        End If
        If Not DeckSelectItemEvent Is Nothing Then
            AddHandler ctl.DeckSelectItem, New MileVia.Maestro.DeckLayoutUI.ucLayout.DeckSelectItemEventHandler(AddressOf HandleDeckSelectItem)
        End If
    End Sub

    ''' <summary>
    ''' The original sender is passed through unchanged, so a handler can call GetIndex(sender) to
    ''' find which layout raised the event.
    ''' </summary>
    Private Sub HandleDeckDeleteItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckDeleteItemEventArgs)
        RaiseEvent DeckDeleteItem(sender, e)
    End Sub

    Private Sub HandleDeckEditItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckEditItemEventArgs)
        RaiseEvent DeckEditItem(sender, e)
    End Sub

    Private Sub HandleDeckMoveItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckMoveItemEventArgs)
        RaiseEvent DeckMoveItem(sender, e)
    End Sub

    Private Sub HandleDeckNewItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckNewItemEventArgs)
        RaiseEvent DeckNewItem(sender, e)
    End Sub

    Private Sub HandleDeckRightClickItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckRightClickItemEventArgs)
        RaiseEvent DeckRightClickItem(sender, e)
    End Sub

    Private Sub HandleDeckSelectItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckSelectItemEventArgs)
        RaiseEvent DeckSelectItem(sender, e)
    End Sub

    ''' <summary>
    ''' These signatures match the ucLayout events one for one, so each handler above can relay its
    ''' arguments without converting them.
    ''' </summary>
    Public Event DeckDeleteItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckDeleteItemEventArgs)
    Public Event DeckEditItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckEditItemEventArgs)
    Public Event DeckMoveItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckMoveItemEventArgs)
    Public Event DeckNewItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckNewItemEventArgs)
    Public Event DeckRightClickItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckRightClickItemEventArgs)
    Public Event DeckSelectItem(ByVal sender As Object, ByVal e As MileVia.Maestro.DeckLayoutUI.ucLayout.DeckSelectItemEventArgs)
End Class
