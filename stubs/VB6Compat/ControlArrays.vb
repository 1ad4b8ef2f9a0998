' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (the VB6 upgrade compatibility
' library, not available here): TextBoxArray, LabelArray, GroupBoxArray, CheckBoxArray, PanelArray, ButtonArray.
' The designers build them (New(components), SetIndex, BeginInit/EndInit), the forms read them by index,
' load and unload elements at run time and handle the elements' events through the array.
Imports System.ComponentModel

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public MustInherit Class BaseControlArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly controls As New SortedList(Of Short, Control)
        Private ReadOnly hooked As New List(Of Control)

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Hooks the element's events to the array's events (each array type knows its own).
        Protected MustOverride Sub HookUpControlEvents(ByVal o As Control)

        Protected Sub BaseSetIndex(ByVal o As Control, ByVal Index As Short)
            Dim i As Integer = controls.IndexOfValue(o)
            If i >= 0 Then controls.RemoveAt(i)
            controls(Index) = o
            If Not hooked.Contains(o) Then
                hooked.Add(o)
                HookUpControlEvents(o)
            End If
        End Sub

        Protected Function BaseGetIndex(ByVal o As Object) As Short
            Dim i As Integer = controls.IndexOfValue(TryCast(o, Control))
            If i < 0 Then Throw New ArgumentException("Control is not an element of this control array.")
            Return controls.Keys(i)
        End Function

        Protected Function BaseGetItem(ByVal Index As Short) As Control
            Dim o As Control = Nothing
            If Not controls.TryGetValue(Index, o) Then Throw New IndexOutOfRangeException("Control array element '" & Index & "' doesn't exist.")
            Return o
        End Function

        Public ReadOnly Property Count() As Short
            Get
                Return CShort(controls.Count)
            End Get
        End Property

        Public Function LBound() As Short
            If controls.Count = 0 Then Return 0
            Return controls.Keys(0)
        End Function

        Public Function UBound() As Short
            If controls.Count = 0 Then Return -1
            Return controls.Keys(controls.Count - 1)
        End Function

        ' VB6 Load: a new element copying the lowest element's properties (size, font, colours, parent ...),
        ' invisible until the code shows it; its events come through the array like the others.
        Public Sub Load(ByVal Index As Short)
            If controls.ContainsKey(Index) Then Throw New ArgumentException("Control array element '" & Index & "' already exists.")
            Dim template As Control = BaseGetItem(LBound())
            Dim o As Control = CType(Activator.CreateInstance(template.GetType()), Control)
            For Each p As PropertyDescriptor In TypeDescriptor.GetProperties(template)
                Select Case p.Name
                    Case "Name", "Visible", "Parent", "TabIndex", "Controls", "Site", "DataBindings"
                    Case Else
                        If Not p.IsReadOnly AndAlso p.SerializationVisibility = DesignerSerializationVisibility.Visible AndAlso p.ShouldSerializeValue(template) Then
                            Try
                                p.SetValue(o, p.GetValue(template))
                            Catch
                            End Try
                        End If
                End Select
            Next
            o.Name = template.Name & "_" & Index
            o.Visible = False
            If template.Parent IsNot Nothing Then template.Parent.Controls.Add(o)
            BaseSetIndex(o, Index)
        End Sub

        Public Sub Unload(ByVal Index As Short)
            Dim o As Control = BaseGetItem(Index)
            controls.Remove(Index)
            hooked.Remove(o)
            If o.Parent IsNot Nothing Then o.Parent.Controls.Remove(o)
            o.Dispose()
        End Sub
    End Class

    ''' <summary>The typed part every array shares: T is the element type the designers and forms use.</summary>
    Public MustInherit Class ControlArray(Of T As Control)
        Inherits BaseControlArray

        Protected Sub New()
        End Sub

        Protected Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            BaseSetIndex(o, Index)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            Return BaseGetIndex(o)
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return CType(BaseGetItem(Index), T)
            End Get
        End Property

        ' An array whose elements' events the forms handle through it overrides this.
        Protected Overrides Sub HookUpControlEvents(ByVal o As Control)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits ControlArray(Of TextBox)

        Public Event Enter As EventHandler
        Public Event Leave As EventHandler
        Public Event TextChanged As EventHandler
        Public Event KeyDown As KeyEventHandler
        Public Event KeyPress As KeyPressEventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpControlEvents(ByVal o As Control)
            AddHandler o.Enter, Sub(sender, e) RaiseEvent Enter(sender, e)
            AddHandler o.Leave, Sub(sender, e) RaiseEvent Leave(sender, e)
            AddHandler o.TextChanged, Sub(sender, e) RaiseEvent TextChanged(sender, e)
            AddHandler o.KeyDown, Sub(sender, e) RaiseEvent KeyDown(sender, e)
            AddHandler o.KeyPress, Sub(sender, e) RaiseEvent KeyPress(sender, e)
        End Sub
    End Class

    Public Class LabelArray
        Inherits ControlArray(Of Label)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits ControlArray(Of GroupBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits ControlArray(Of CheckBox)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class PanelArray
        Inherits ControlArray(Of Panel)

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class ButtonArray
        Inherits ControlArray(Of Button)

        Public Event Click As EventHandler

        Public Sub New()
        End Sub

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookUpControlEvents(ByVal o As Control)
            AddHandler o.Click, Sub(sender, e) RaiseEvent Click(sender, e)
        End Sub
    End Class

End Namespace
