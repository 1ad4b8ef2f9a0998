' Stand-in for the ListItems collection of the COM library MSComctlLib (Microsoft Windows Common
' Controls): the rows of the stand-in AxListView, counted from 1 or found by key.

Namespace Global.MSComctlLib

    Public Class ListItems
        Implements IListItems

        Private ReadOnly mOwner As AxMSComctlLib.AxListView

        Friend Sub New(ByVal Owner As AxMSComctlLib.AxListView)
            mOwner = Owner
        End Sub

        Public Property Count() As Integer Implements IListItems.Count
            Get
                Return mOwner.Items.Count
            End Get
            Set(ByVal Value As Integer)
                Throw New NotSupportedException("Count cannot be set.")
            End Set
        End Property

        ''' <summary>
        ''' A position from 1, or the key the item was added with.
        ''' </summary>
        Default Public ReadOnly Property ControlDefault(ByVal Index As Object) As ListItem Implements IListItems.ControlDefault
            Get
                If TypeOf Index Is String Then
                    If Not mOwner.Items.ContainsKey(CStr(Index)) Then Throw New ArgumentException("Element not found", "Index")
                    Return mOwner.ItemOf(mOwner.Items(CStr(Index)))
                End If
                Return mOwner.ItemOf(mOwner.Items(CInt(Index) - 1))
            End Get
        End Property

        ''' <summary>
        ''' Adds a row at the end, or before position Index. Text may be any value (an ADODB field
        ''' converts to its value) and is shown as its text. Icons are not shown.
        ''' </summary>
        Public Function Add(Optional ByRef Index As Object = Nothing, Optional ByRef Key As Object = Nothing, Optional ByRef Text As Object = Nothing, Optional ByRef Icon As Object = Nothing, Optional ByRef SmallIcon As Object = Nothing) As ListItem
            Dim row As New System.Windows.Forms.ListViewItem(If(Text Is Nothing, "", CStr(Text)))
            If Key IsNot Nothing Then
                If mOwner.Items.ContainsKey(CStr(Key)) Then Throw New ArgumentException("Key is not unique in collection", "Key")
                row.Name = CStr(Key)
            End If
            Dim item As New ListItem(mOwner, row)
            mOwner.EnsureColumns(1)
            If Index Is Nothing Then
                mOwner.Items.Add(row)
            Else
                mOwner.Items.Insert(CInt(Index) - 1, row)
            End If
            ' Like the COM control, a list that had no rows selects its first one.
            If mOwner.Items.Count = 1 Then
                row.Selected = True
                row.Focused = True
            End If
            Return item
        End Function

        Private Function IListItems_Add(ByRef Index As Object, ByRef Key As Object, ByRef Text As Object, ByRef Icon As Object, ByRef SmallIcon As Object) As ListItem Implements IListItems.Add
            Return Add(Index, Key, Text, Icon, SmallIcon)
        End Function

        Public Sub Clear() Implements IListItems.Clear
            mOwner.Items.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim rows As New List(Of ListItem)
            Dim row As System.Windows.Forms.ListViewItem
            For Each row In mOwner.Items
                rows.Add(mOwner.ItemOf(row))
            Next
            Return rows.GetEnumerator()
        End Function

    End Class

End Namespace
