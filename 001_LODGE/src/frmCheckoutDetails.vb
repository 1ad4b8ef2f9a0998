' Lists the overdue, still-open room stays and starts checkout for the chosen one. fillR fills the
' grid from room_transaction joined to guest. For each row, SetStatusColur stores in the first
' cell's Tag the stay number, or 0 when the room has no open transaction. Entering a cell copies
' that Tag into SelectedRoomTranNo, and cmdCheckout hands it to frmCheckout as a menu call and
' reloads the list after the dialog closes. A shared default instance is kept in the style of VB6
' forms.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Friend Class frmCheckoutDetails
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmCheckoutDetails
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' A new form is created when there is none yet or the old one has been disposed. The flag
    ''' tells the constructor to register that form as the default.
    ''' </summary>
    Public Shared Property DefInstance() As frmCheckoutDetails
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCheckoutDetails()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmCheckoutDetails)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Private SelectedRoomResNo As String
    Private StatusCellIndex As Integer
    Private SelectedRoomTranNo As Integer

    Public Sub New()
        MyBase.New()
        ' Outside DefInstance, the form becomes the default only if it is the assembly's
        ' entry-point type. A failed reflection lookup is ignored.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dispose()
    End Sub
    Private Sub frmCheckoutDetails_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        fillR()
    End Sub
    ''' <summary>
    ''' fill on frmMain is hidden while fillCal rebuilds it, then shown again.
    ''' </summary>
    Private Sub frmCheckoutDetails_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        frmMain.fill.Visible = False
        Call frmMain.fillCal()
        frmMain.fill.Visible = True
    End Sub
    Private Sub fillR()
        GvSearchResult.Rows.Clear()
        GvSearchResult.Columns.Clear()
        check_RS()
        ' Only transactions with Status other than 1 whose lenght_of_stay, shown as the checkout
        ' date, is before today are listed.
        rs.Open("select room_transaction.room_no,room_transaction.room_trans_no,room_transaction.room_trans_date,room_transaction.lenght_of_stay,guest.first_name,guest.last_name from room_transaction inner join guest  on room_transaction.guest_id=guest.guest_id  where Status<>1 and lenght_of_stay < '" & Today & "';", Cnn)
        ' An empty result disposes the form. This also happens when fillR runs again after a
        ' checkout and no stays are left.
        If rs.BOF Or rs.EOF Then
            Dispose()
        Else
            GvSearchResult.Columns.Add("room_no", "Room No")
            GvSearchResult.Columns.Add("first_name", "First Name")
            GvSearchResult.Columns.Add("last_name", "Last Name")
            GvSearchResult.Columns.Add("room_trans_date", "Date Reserved")
            GvSearchResult.Columns.Add("lenght_of_stay", "Check Out Date")

            While rs.EOF = False
                ' The stay number is attached before the row is added: adding the first row enters its cell.
                Dim row As New DataGridViewRow
                row.CreateCells(GvSearchResult, New String() {rs.Fields("room_no").Value, rs.Fields("first_name").Value, rs.Fields("last_name").Value, rs.Fields("room_trans_date").Value, rs.Fields("lenght_of_stay").Value})
                SetStatusColur(row)
                GvSearchResult.Rows.Add(row)
                rs.MoveNext()
            End While
            ' The else branch guarantees at least one row, so Rows(0) exists. Its first cell is
            ' deselected so that nothing looks chosen at first.
            GvSearchResult.Rows(0).Cells(0).Selected = False
        End If
    End Sub
    Private Function SetStatusColur(ByVal row As DataGridViewRow) As Boolean
        Try
            check_RS1()
            ' rs1 is used here so that rs keeps its position on the row fillR is adding.
            rs1.Open("Select * from Room_transaction where status<>1 and room_no='" & Replace(CStr(row.Cells(0).Value), "'", "''") & "'", Cnn)
            ' A Tag of 0 means no open transaction, so Checkout answers "CheckedOut already!". A
            ' swallowed error leaves the Tag empty, which has the same result. Otherwise the Tag is
            ' the stay of the row, which fillR is adding from rs.
            If (rs1.RecordCount <> 0) Then
                row.Cells(0).Tag = rs.Fields("room_trans_no").Value
            Else
                row.Cells(0).Tag = 0
            End If
        Catch ex As Exception

        End Try
    End Function
    Private Sub ll_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As DataGridViewCellEventArgs) Handles GvSearchResult.CellClick

        ' A click only queries reservations when the first-cell value held in SelectedRoomResNo is
        ' numeric.
        If Not IsNumeric(SelectedRoomResNo) Then
            Return
        End If
        check_RStemp()
        rstemp.Open("select * from room_reservation where room_res_no = " & SelectedRoomResNo & " order by room_res_no asc", Cnn)

    End Sub

    Private Sub GvSearchResult_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GvSearchResult.CellEnter
        ' Both values come from the first cell of the entered row: its text, and the stay number
        ' stored in its Tag.
        SelectedRoomResNo = GvSearchResult.Rows(e.RowIndex).Cells(0).Value
        SelectedRoomTranNo = Convert.ToInt32(modUtilities.Val(CStr(GvSearchResult.Rows(e.RowIndex).Cells(0).Tag)))
    End Sub

    Private Sub cmdCheckout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheckout.Click
        Try
            If GvSearchResult.Rows.Count > 0 Then
                If SelectedRoomTranNo <> 0 Then
                    ' These two properties must be set before ShowDialog so that frmCheckout_Load
                    ' takes its menu path for this stay.
                    frmCheckout.isMenuCall = True
                    frmCheckout.RoomTransNo = SelectedRoomTranNo
                    frmCheckout.ShowDialog(Me)
                    ' The list is rebuilt after the modal dialog closes so that it follows the
                    ' current status of each stay.
                    fillR()
                Else
                    MsgBox("CheckedOut already!")
                End If
            Else
                MsgBox("No data found for CheckOut!")
            End If
        Catch ex As Exception
            MsgBox("There occurred some error while checking out!.." & vbTab & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If MsgBox("Are you sure you want to Exit ?" & System.Environment.NewLine & "Undo this step will close the 4LODGE !", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' This ends the whole process with exit code 0, not just this form.
            System.Environment.Exit(0)
        End If

    End Sub
End Class
