' Stand-in for the control-array class that the VB6 upgrade wrote for the cash-up form's three
' MSFlexGrid controls (the upgrade's own file is not in the tree). The form names it
' LODGE.AxMSFlexGridArray. Grids are put in by SetIndex and found by index; their EnterCell,
' LeaveCell and Enter events are raised again by the array with the grid as sender.
Imports System.ComponentModel

Public Class AxMSFlexGridArray
    Inherits Component
    Implements ISupportInitialize

    Public Event EnterCell As EventHandler
    Public Event LeaveCell As EventHandler
    Public Event Enter As EventHandler

    Private ReadOnly mGrids As New SortedDictionary(Of Short, AxMSFlexGridLib.AxMSFlexGrid)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal Container As IContainer)
        MyBase.New()
        Container.Add(Me)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Public Sub SetIndex(ByVal Grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal Index As Short)
        mGrids(Index) = Grid
        AddHandler Grid.EnterCell, AddressOf OnEnterCell
        AddHandler Grid.LeaveCell, AddressOf OnLeaveCell
        AddHandler Grid.Enter, AddressOf OnEnter
    End Sub

    Public Function GetIndex(ByVal Grid As AxMSFlexGridLib.AxMSFlexGrid) As Short
        Dim pair As KeyValuePair(Of Short, AxMSFlexGridLib.AxMSFlexGrid)
        For Each pair In mGrids
            If pair.Value Is Grid Then Return pair.Key
        Next
        Throw New ArgumentException("The grid is not in this array.", "Grid")
    End Function

    Default Public ReadOnly Property Item(ByVal Index As Short) As AxMSFlexGridLib.AxMSFlexGrid
        Get
            Return mGrids(Index)
        End Get
    End Property

    Public Function LBound() As Short
        Return mGrids.Keys.First()
    End Function

    Public Function UBound() As Short
        Return mGrids.Keys.Last()
    End Function

    Private Sub OnEnterCell(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent EnterCell(sender, e)
    End Sub

    Private Sub OnLeaveCell(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent LeaveCell(sender, e)
    End Sub

    Private Sub OnEnter(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Enter(sender, e)
    End Sub

End Class
