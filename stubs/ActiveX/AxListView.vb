' Stand-in for AxMSComctlLib.AxListView, the Windows Forms wrapper of the ListView ActiveX control
' of MSComctlLib (Microsoft Windows Common Controls), which cannot be hosted under Mono. It is a
' Windows Forms ListView in Details view, one whole row selected at a time.
'
' Column headers: the COM control kept them in its design-time state, which the designer reads
' from the form's .resx as "<name>.OcxState" and sets through OcxState. That state is an
' ActiveX.OcxState (see OcxState.vb) whose Columns setting lists the headers:
'   <data name="lv.OcxState" type="ActiveX.OcxState, ActiveX">
'     <value>Columns=Room No,60|Type,100|Status,80</value>
'   </data>
' Each header is "Text[,width in pixels[,L|R|C]]" (100 pixels, left-aligned when left out).
' With no entry (GetObject gives Nothing) the list has no headers to start with, and a blank
' header is added for every column a row fills (ListItems.Add, SubItems(n)), so that each
' column shows and no SubItems(n) fails.
'
' Events: a click on a row raises ClickEvent, a double click DblClick; keys, Enter and Leave are
' the control's own.
Imports System.ComponentModel

Namespace Global.AxMSComctlLib

    Public Class AxListView
        Inherits System.Windows.Forms.ListView
        Implements ISupportInitialize

        Public Event ClickEvent As EventHandler
        Public Event DblClick As EventHandler

        Private mState As System.Windows.Forms.AxHost.State
        Private ReadOnly mListItems As MSComctlLib.ListItems

        Public Sub New()
            MyBase.New()
            View = System.Windows.Forms.View.Details
            FullRowSelect = True
            GridLines = True
            HideSelection = False
            MultiSelect = False
            mListItems = New MSComctlLib.ListItems(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' The state is applied as soon as it is set, so nothing is left to do here.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Setting a state puts up the column headers it names.
        ''' </summary>
        Public Property OcxState() As System.Windows.Forms.AxHost.State
            Get
                Return mState
            End Get
            Set(ByVal Value As System.Windows.Forms.AxHost.State)
                mState = Value
                Dim state As ActiveX.OcxState = TryCast(Value, ActiveX.OcxState)
                If state Is Nothing Then Exit Property
                Columns.Clear()
                Dim spec As String
                For Each spec In Split(state.Setting("Columns"), "|")
                    If spec <> "" Then AddColumn(spec)
                Next
            End Set
        End Property

        Private Sub AddColumn(ByVal Spec As String)
            Dim parts As New List(Of String)(Split(Spec, ","))
            Dim align As System.Windows.Forms.HorizontalAlignment = System.Windows.Forms.HorizontalAlignment.Left
            Dim width As Integer = 100
            If parts.Count > 1 Then
                Select Case UCase(Trim(parts(parts.Count - 1)))
                    Case "L"
                        parts.RemoveAt(parts.Count - 1)
                    Case "R"
                        align = System.Windows.Forms.HorizontalAlignment.Right
                        parts.RemoveAt(parts.Count - 1)
                    Case "C"
                        align = System.Windows.Forms.HorizontalAlignment.Center
                        parts.RemoveAt(parts.Count - 1)
                End Select
            End If
            If parts.Count > 1 AndAlso IsNumeric(parts(parts.Count - 1)) Then
                width = CInt(parts(parts.Count - 1))
                parts.RemoveAt(parts.Count - 1)
            End If
            Columns.Add(Join(parts.ToArray(), ","), width, align)
        End Sub

        ''' <summary>
        ''' Adds blank headers until the list has at least Count columns.
        ''' </summary>
        Friend Sub EnsureColumns(ByVal Count As Integer)
            Do While Columns.Count < Count
                Columns.Add("", 100)
            Loop
        End Sub

        Public ReadOnly Property ListItems() As MSComctlLib.ListItems
            Get
                Return mListItems
            End Get
        End Property

        ''' <summary>
        ''' The selected row, or Nothing when none is selected.
        ''' </summary>
        Public ReadOnly Property SelectedItem() As MSComctlLib.ListItem
            Get
                If SelectedItems.Count = 0 Then Return Nothing
                Return ItemOf(SelectedItems(0))
            End Get
        End Property

        Friend Function ItemOf(ByVal Row As System.Windows.Forms.ListViewItem) As MSComctlLib.ListItem
            Return CType(Row.Tag, MSComctlLib.ListItem)
        End Function

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, e)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub

    End Class

End Namespace
