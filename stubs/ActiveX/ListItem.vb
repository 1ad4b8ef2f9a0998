' Stand-in for the ListItem, ListSubItems and ListSubItem classes of the COM library MSComctlLib
' (Microsoft Windows Common Controls): one row of the stand-in AxListView, kept in a Windows Forms
' ListViewItem. Text is the first column; SubItems(n) is column n + 1, as in the COM control.

Namespace Global.MSComctlLib

    Public Class ListItem
        Implements IListItem

        Friend ReadOnly Item As System.Windows.Forms.ListViewItem
        Private ReadOnly mOwner As AxMSComctlLib.AxListView

        Friend Sub New(ByVal Owner As AxMSComctlLib.AxListView, ByVal Item As System.Windows.Forms.ListViewItem)
            mOwner = Owner
            Me.Item = Item
            Item.Tag = Me
        End Sub

        Public Property [Default]() As String Implements IListItem.Default
            Get
                Return Text
            End Get
            Set(ByVal Value As String)
                Text = Value
            End Set
        End Property

        Public Property Text() As String Implements IListItem.Text
            Get
                Return Item.Text
            End Get
            Set(ByVal Value As String)
                Item.Text = Value
            End Set
        End Property

        Public Property Selected() As Boolean Implements IListItem.Selected
            Get
                Return Item.Selected
            End Get
            Set(ByVal Value As Boolean)
                Item.Selected = Value
            End Set
        End Property

        ''' <summary>
        ''' A column past the last one filled reads as "". Setting it fills the columns before it with ""
        ''' and lets the list add a header for it when it has none.
        ''' </summary>
        Default Public Property SubItems(ByVal Index As Short) As String Implements IListItem.SubItems
            Get
                If Index < Item.SubItems.Count Then Return Item.SubItems(Index).Text
                Return ""
            End Get
            Set(ByVal Value As String)
                Do While Item.SubItems.Count <= Index
                    Item.SubItems.Add("")
                Loop
                Item.SubItems(Index).Text = Value
                mOwner.EnsureColumns(Index + 1)
            End Set
        End Property

        Public Property ListSubItems() As ListSubItems Implements IListItem.ListSubItems
            Get
                Return New ListSubItems(Me)
            End Get
            Set(ByVal Value As ListSubItems)
                Throw New NotSupportedException("ListSubItems cannot be replaced.")
            End Set
        End Property

    End Class

    ''' <summary>
    ''' The columns after the first of one ListItem, counted from 1.
    ''' </summary>
    Public Class ListSubItems

        Private ReadOnly mItem As ListItem

        Friend Sub New(ByVal Item As ListItem)
            mItem = Item
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As ListSubItem
            Get
                Return New ListSubItem(mItem, Index)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' One column of a ListItem. Its text stands for it where a String is wanted, as the COM
    ''' object's default property did.
    ''' </summary>
    Public Class ListSubItem

        Private ReadOnly mItem As ListItem
        Private ReadOnly mIndex As Short

        Friend Sub New(ByVal Item As ListItem, ByVal Index As Short)
            mItem = Item
            mIndex = Index
        End Sub

        Public Property Text() As String
            Get
                Return mItem.SubItems(mIndex)
            End Get
            Set(ByVal Value As String)
                mItem.SubItems(mIndex) = Value
            End Set
        End Property

        Public Shared Widening Operator CType(ByVal SubItem As ListSubItem) As String
            Return SubItem.Text
        End Operator

        Public Shared Operator =(ByVal SubItem As ListSubItem, ByVal Text As String) As Boolean
            Return SubItem.Text = Text
        End Operator

        Public Shared Operator <>(ByVal SubItem As ListSubItem, ByVal Text As String) As Boolean
            Return SubItem.Text <> Text
        End Operator

    End Class

End Namespace
