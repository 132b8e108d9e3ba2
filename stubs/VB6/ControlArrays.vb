' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (TextBoxArray, LabelArray, ...):
' controls kept by index, and each control's events raised again by the array with the control as sender.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ' What every array shares: the index <-> control maps, and the hooking of a control's events, which
    ' waits for EndInit while the form's InitializeComponent is still setting the controls up.
    Public MustInherit Class BaseControlArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly ByIndex As New Dictionary(Of Short, Object)
        Private ReadOnly ByControl As New Dictionary(Of Object, Short)
        Private ReadOnly Pending As New List(Of Object)
        Private Initializing As Boolean

        Protected Sub New(ByVal Container As IContainer)
            MyBase.New()
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        ' Adds the array's handlers to the control's events.
        Protected MustOverride Sub HookUpControlEvents(ByVal o As Object)

        Protected Sub BaseSetIndex(ByVal o As Object, ByVal Index As Short)
            Dim Old As Short
            Dim Known As Boolean = ByControl.TryGetValue(o, Old)
            If Known Then ByIndex.Remove(Old)
            ByIndex(Index) = o
            ByControl(o) = Index
            If Known Then Return
            If Initializing Then Pending.Add(o) Else HookUpControlEvents(o)
        End Sub

        Protected Function BaseGetIndex(ByVal o As Object) As Short
            Dim Index As Short
            If o Is Nothing OrElse Not ByControl.TryGetValue(o, Index) Then
                Throw New ArgumentException("The object is not an element of this control array.")
            End If
            Return Index
        End Function

        Protected Function BaseGetItem(ByVal Index As Short) As Object
            Dim o As Object = Nothing
            If Not ByIndex.TryGetValue(Index, o) Then
                Throw New IndexOutOfRangeException("Control array element " & Index & " doesn't exist.")
            End If
            Return o
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
            For Each o As Object In Pending
                HookUpControlEvents(o)
            Next
            Pending.Clear()
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray
        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event TextChanged As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event MouseClick As MouseEventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As TextBox
            Get
                Return CType(BaseGetItem(Index), TextBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As TextBox, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As TextBox) As Short
            Return BaseGetIndex(o)
        End Function

        ''' <summary>
        ''' This stub hooks and re-raises only these six TextBox events, with the box as sender; the
        ''' library's TextBoxArray offers the control's other events as well, so a handler added for
        ''' any event not declared above cannot be written against this stub.
        ''' </summary>
        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As TextBox = CType(o, TextBox)
            AddHandler c.Enter, Sub(s, e) RaiseEvent Enter(s, e)
            AddHandler c.Leave, Sub(s, e) RaiseEvent Leave(s, e)
            AddHandler c.KeyDown, Sub(s, e) RaiseEvent KeyDown(s, e)
            AddHandler c.TextChanged, Sub(s, e) RaiseEvent TextChanged(s, e)
            AddHandler c.DoubleClick, Sub(s, e) RaiseEvent DoubleClick(s, e)
            AddHandler c.MouseClick, Sub(s, e) RaiseEvent MouseClick(s, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray
        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As Label
            Get
                Return CType(BaseGetItem(Index), Label)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As Label, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As Label) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As Label = CType(o, Label)
            AddHandler c.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

    Public Class PictureBoxArray
        Inherits BaseControlArray
        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As PictureBox
            Get
                Return CType(BaseGetItem(Index), PictureBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As PictureBox, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As PictureBox) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As PictureBox = CType(o, PictureBox)
            AddHandler c.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray
        Public Event CheckStateChanged As EventHandler
        Public Event MouseUp As MouseEventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As CheckBox
            Get
                Return CType(BaseGetItem(Index), CheckBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As CheckBox, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As CheckBox) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As CheckBox = CType(o, CheckBox)
            AddHandler c.CheckStateChanged, Sub(s, e) RaiseEvent CheckStateChanged(s, e)
            AddHandler c.MouseUp, Sub(s, e) RaiseEvent MouseUp(s, e)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray
        Public Event DropDown As EventHandler
        Public Event Leave As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As ComboBox
            Get
                Return CType(BaseGetItem(Index), ComboBox)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As ComboBox, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As ComboBox) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As ComboBox = CType(o, ComboBox)
            AddHandler c.DropDown, Sub(s, e) RaiseEvent DropDown(s, e)
            AddHandler c.Leave, Sub(s, e) RaiseEvent Leave(s, e)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray
        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As Button
            Get
                Return CType(BaseGetItem(Index), Button)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As Button, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As Button) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As Button = CType(o, Button)
            AddHandler c.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

    Public Class ToolStripMenuItemArray
        Inherits BaseControlArray
        Public Event Click As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As ToolStripMenuItem
            Get
                Return CType(BaseGetItem(Index), ToolStripMenuItem)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As ToolStripMenuItem, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As ToolStripMenuItem) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
            Dim c As ToolStripMenuItem = CType(o, ToolStripMenuItem)
            AddHandler c.Click, Sub(s, e) RaiseEvent Click(s, e)
        End Sub
    End Class

    Public Class StatusStripArray
        Inherits BaseControlArray

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As StatusStrip
            Get
                Return CType(BaseGetItem(Index), StatusStrip)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As StatusStrip, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        End Sub
    End Class

    Public Class ToolStripArray
        Inherits BaseControlArray

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As ToolStrip
            Get
                Return CType(BaseGetItem(Index), ToolStrip)
            End Get
        End Property

        Public Sub SetIndex(ByVal o As ToolStrip, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As ToolStrip) As Short
            Return BaseGetIndex(o)
        End Function

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        End Sub
    End Class

    Public Class ImageListArray
        Inherits BaseControlArray

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Sub SetIndex(ByVal o As ImageList, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        End Sub
    End Class

    Public Class TimerArray
        Inherits BaseControlArray

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Sub SetIndex(ByVal o As System.Windows.Forms.Timer, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        ''' <summary>
        ''' This stub hooks no events, so a timer's Tick is never re-raised through the array,
        ''' unlike the library's TimerArray, which raises Tick with the firing timer as sender.
        ''' </summary>
        Protected Overrides Sub HookUpControlEvents(ByVal o As Object)
        End Sub
    End Class

End Namespace
