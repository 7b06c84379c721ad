' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (the VB6 upgrade library), which Mono lacks.
Imports System.ComponentModel
Imports System.Windows.Forms
Namespace Microsoft.VisualBasic.Compatibility.VB6
    ''' <summary>
    ''' The elements of a VB6 control array by their index; the designers fill it with SetIndex.
    ''' For Each runs through the elements in index order.
    ''' </summary>
    Public MustInherit Class ControlArray(Of T As Component)
        Inherits Component
        Implements ISupportInitialize, IEnumerable

        Private ReadOnly m_Items As New SortedDictionary(Of Short, T)

        Protected Sub New(Container As IContainer)
            Container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(Index As Short) As T
            Get
                Return m_Items(Index)
            End Get
        End Property

        Public Function Count() As Short
            Return CShort(m_Items.Count)
        End Function

        Public Sub SetIndex(o As T, Index As Short)
            m_Items(Index) = o
            HookEvents(o)
        End Sub

        Public Function GetIndex(o As T) As Short
            Return m_Items.First(Function(kv) kv.Value Is o).Key
        End Function

        ''' <summary>Hands the element's events on to the array's own, with the element as sender.</summary>
        Protected Overridable Sub HookEvents(o As T)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.Values.GetEnumerator()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits ControlArray(Of CheckBox)
        Public Event CheckStateChanged As EventHandler
        Public Event Validating As CancelEventHandler
        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub
        ''' <summary>
        ''' This stub passes on only CheckStateChanged and Validating, unlike the library's
        ''' CheckBoxArray, which also raises its elements' other events, such as Click.
        ''' </summary>
        Protected Overrides Sub HookEvents(o As CheckBox)
            AddHandler o.CheckStateChanged, Sub(sender, e) RaiseEvent CheckStateChanged(sender, e)
            AddHandler o.Validating, Sub(sender, e) RaiseEvent Validating(sender, e)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits ControlArray(Of RadioButton)
        Public Event CheckedChanged As EventHandler
        Public Event Validating As CancelEventHandler
        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub
        Protected Overrides Sub HookEvents(o As RadioButton)
            AddHandler o.CheckedChanged, Sub(sender, e) RaiseEvent CheckedChanged(sender, e)
            AddHandler o.Validating, Sub(sender, e) RaiseEvent Validating(sender, e)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits ControlArray(Of TextBox)
        Public Event Validating As CancelEventHandler
        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub
        Protected Overrides Sub HookEvents(o As TextBox)
            AddHandler o.Validating, Sub(sender, e) RaiseEvent Validating(sender, e)
        End Sub
    End Class

    Public Class ToolStripMenuItemArray
        Inherits ControlArray(Of ToolStripMenuItem)
        Public Event Click As EventHandler
        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub
        Protected Overrides Sub HookEvents(o As ToolStripMenuItem)
            AddHandler o.Click, Sub(sender, e) RaiseEvent Click(sender, e)
        End Sub
    End Class

    ''' <summary>
    ''' ComboBoxArray, GroupBoxArray and LabelArray here pass on none of their elements' events,
    ''' unlike the library's arrays, which raise them (Click, for one) with the element as sender.
    ''' </summary>
    Public Class ComboBoxArray
        Inherits ControlArray(Of ComboBox)
        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits ControlArray(Of GroupBox)
        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)
        Public Sub New(Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class
End Namespace
