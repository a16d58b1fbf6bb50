' Stand-in for the VB6 compatibility library's control arrays and GetItemString, which cannot be had
' here: an array keeps its controls by index and raises each control's events with the control as
' sender.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_Controls As New SortedList(Of Short, Object)
        Private m_blnInitializing As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public ReadOnly Property Count() As Short
            Get
                Return CShort(m_Controls.Count)
            End Get
        End Property

        Protected MustOverride Function GetControlInstanceType() As Type

        ''' <summary>
        ''' Wires the control's events to the array's; arrays with events override it.
        ''' </summary>
        Protected Overridable Sub HookUpControlEvents(ByVal o As Object)
        End Sub

        Protected Function BaseCanExtend(ByVal target As Object) As Boolean
            Return GetControlInstanceType().IsInstanceOfType(target)
        End Function

        ''' <summary>
        ''' -1 when the control is not in the array.
        ''' </summary>
        Protected Function BaseGetIndex(ByVal o As Object) As Short
            Dim position As Integer = m_Controls.IndexOfValue(o)
            Return If(position < 0, -1S, m_Controls.Keys(position))
        End Function

        Protected Sub BaseSetIndex(ByVal o As Object, ByVal Index As Short, Optional ByVal fIsReset As Boolean = False)
            BaseResetIndex(o)
            m_Controls(Index) = o
            If Not m_blnInitializing Then HookUpControlEvents(o)
        End Sub

        Protected Function BaseShouldSerializeIndex(ByVal o As Object) As Boolean
            Return BaseGetIndex(o) >= 0
        End Function

        Protected Sub BaseResetIndex(ByVal o As Object)
            Dim Index As Short = BaseGetIndex(o)
            If Index >= 0 Then m_Controls.Remove(Index)
        End Sub

        Protected Function BaseGetItem(ByVal Index As Short) As Object
            Return m_Controls(Index)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_blnInitializing = True
        End Sub

        ''' <summary>
        ''' The controls indexed while initializing are wired here, once their array is complete.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_blnInitializing = False
            For Each o As Object In m_Controls.Values
                HookUpControlEvents(o)
            Next
        End Sub
    End Class

    Public MustInherit Class BaseOcxArray
        Inherits BaseControlArray

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public MustInherit Class ControlArray(Of T As Control)
        Inherits BaseControlArray

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return CType(BaseGetItem(Index), T)
            End Get
        End Property

        Public Function GetIndex(ByVal o As T) As Short
            Return BaseGetIndex(o)
        End Function

        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Protected Overrides Function GetControlInstanceType() As Type
            Return GetType(T)
        End Function
    End Class

    Public Class ButtonArray
        Inherits ControlArray(Of Button)
        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        ''' <summary>
        ''' Only Click is forwarded here; the library's ButtonArray also raises the other events of
        ''' its buttons, such as Enter and KeyDown.
        ''' </summary>
        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, Button).Click, Sub(sender, e) RaiseEvent Click(sender, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits ControlArray(Of TextBox)
        Public Event Validating As CancelEventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        ''' <summary>
        ''' Only Validating is forwarded here; the library's TextBoxArray also raises TextChanged,
        ''' KeyPress and the other events of its text boxes.
        ''' </summary>
        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, TextBox).Validating, Sub(sender, e) RaiseEvent Validating(sender, e)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits ControlArray(Of ComboBox)
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, ComboBox).SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    Public Class ListBoxArray
        Inherits ControlArray(Of ListBox)
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            AddHandler CType(o, ListBox).SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    ''' <summary>
    ''' No events are forwarded in this stub, while the library's LabelArray raises its labels'
    ''' Click and other events.
    ''' </summary>
    Public Class LabelArray
        Inherits ControlArray(Of Label)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits ControlArray(Of GroupBox)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Module Support
        ''' <summary>
        ''' The text of the item at Index; "" for -1 (nothing selected).
        ''' </summary>
        Public Function GetItemString(ByVal LB As ListBox, ByVal Index As Integer) As String
            Return If(Index < 0, "", LB.GetItemText(LB.Items(Index)))
        End Function

        Public Function GetItemString(ByVal CB As ComboBox, ByVal Index As Integer) As String
            Return If(Index < 0, "", CB.GetItemText(CB.Items(Index)))
        End Function
    End Module

End Namespace
