' Shows account allocation records in a list view and lets the user add, edit or delete them, or
' pick one and return its ID. Load opens the shared recordset rs, and fill walks it into the list.
' Column 6 of each row holds the record ID, which is what the pick, edit and delete paths all
' read. When the form is opened through fillType with loadType True, a double-click returns that
' ID. Otherwise a double-click opens frmAccAllocData for editing, the same way the Edit button
' does.
Option Strict Off
Option Explicit On
Friend Class frmAccAlloc
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public flag set to "add" or "edit" just before frmAccAllocData is shown.
    ''' </summary>
    Public mowd As String
    ''' <summary>
    ''' Pick-mode flag, set by fillType and cleared when the form closes.
    ''' </summary>
    Dim iloadType As Boolean
    Dim irbAType As Integer, irbID As Integer, irbWType As Integer
    Dim irbAdult As Integer
    Dim irbAccID As Integer
    Private Sub frmAccAlloc_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        check_RS()
        ' Rows come back sorted by description, so the list shows them in that order.
        rs.Open("select * from allocated_acc order by allocated_accDesc", Cnn, -1, -1) 'relaod acc alloc record set
        fill()
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the form closes, so irbAccID is read only after the user has picked
    ''' or closed.
    ''' </summary>
    Public Function fillType(ByRef loadType As Boolean, ByRef rbID As Integer, ByRef rbWType As Integer, ByRef rbAType As Integer, ByRef rbAdult As Integer) As Integer
        iloadType = loadType
        irbID = rbID
        irbWType = rbWType
        irbAType = rbAType
        irbAdult = rbAdult
        irbAccID = 0
        Me.ShowDialog()
        ' irbAccID is set only by a double-click in pick mode, so closing without a pick
        ' returns 0.
        fillType = irbAccID
    End Function
    Sub fill()
        Try
            lv.ListItems.Clear()
            ' Reads from wherever rs currently stands, so a recordset already at EOF leaves the
            ' list empty.
            Do While Not rs.EOF

                lst = lv.ListItems.Add(, , rs.Fields("allocated_accDesc"))
                ' Only a type of 0 shows as D; any other value shows as C.
                lst.SubItems(1) = IIf(rs.Fields("allocated_accType").Value = 0, "D", "C") 'account type 0=debit 1=credit
                lst.SubItems(2) = IIf(rs.Fields("allocated_accBank").Value, "Yes", "No") ' account is cash or bank
                lst.SubItems(3) = IIf(rs.Fields("allocated_accSale").Value, "Yes", "No") 'allocates the amount if goes into sale
                lst.SubItems(4) = IIf(rs.Fields("allocated_accVatable").Value, "Yes", "No") 'VATABLE ACCOUNTS
                ' Shown with two decimals, so 12.5 appears as "12.50"; the edit paths pass this
                ' text on as strFixedCost.
                lst.SubItems(5) = FormatNumber(rs.Fields("allocated_accFixCost").Value, 2) 'the account may have a fixed cost
                ' The ID column that the pick, edit and delete paths all read.
                lst.SubItems(6) = rs.Fields("allocated_accID").Value
                rs.MoveNext()
            Loop
        Catch ex As Exception
            ' On failure the rows added so far stay in the list.
            WriteLog("There occured some error while Loading data_frmAccAlloc_fill" & vbNewLine & ex.Message)
        End Try
    End Sub
    Private Sub frmAccAlloc_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        ' Clearing the flag means a later showing that skips fillType behaves in edit mode.
        iloadType = False
    End Sub
    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DblClick
        Try
            If iloadType = True Then
                ' Under Option Strict Off the subitem text converts implicitly to Integer.
                irbAccID = lv.SelectedItem.SubItems(6)
                Me.Close()
            Else
                mowd = "edit"
                'edit
                frmAccAllocData.data(3).Text = lv.SelectedItem.SubItems(6)
                frmAccAllocData.data(0).Text = lv.SelectedItem.Text
                frmAccAllocData.data(0).ReadOnly = True
                frmAccAllocData.Text1.Visible = False
                frmAccAllocData.strCode = lv.SelectedItem.Text
                frmAccAllocData.strFixedCost = lv.SelectedItem.SubItems(5) 'store Fixed cost
                frmAccAllocData.fillType()
                frmAccAllocData.ShowDialog(frmMain)
            End If
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmAccAlloc_lv_DblClick" & vbNewLine & ex.Message)
        End Try
    End Sub
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click, BtnAdd.Click, BtnClose.Click
        Try
            ' Tag is read late-bound, and each case matches a button's Tag text.
            Select Case sender.tag
                Case "Add"
                    mowd = "add"
                    mowd = "add"
                    frmAccAllocData.ShowDialog(frmMain)
                Case "Edit"
                    mowd = "edit"
                    'edit
                    frmAccAllocData.data(3).Text = lv.SelectedItem.SubItems(6)
                    frmAccAllocData.data(0).Text = lv.SelectedItem.Text
                    frmAccAllocData.data(0).ReadOnly = True
                    frmAccAllocData.Text1.Visible = False
                    frmAccAllocData.strCode = lv.SelectedItem.Text
                    frmAccAllocData.strFixedCost = lv.SelectedItem.SubItems(5) 'store Fixed cost
                    frmAccAllocData.fillType()
                    frmAccAllocData.ShowDialog(frmMain)
                Case "Trash"
                    If MsgBox("Are you sure do you want to delete Account Allocation " & lv.SelectedItem.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim cmd As New ADODB.Command
                        cmd.ActiveConnection = Cnn
                        cmd.CommandText = "delete from allocated_acc where allocated_accID = ?"
                        ' The ID is sent as a varchar parameter of up to 50 characters rather than
                        ' joined into the SQL.
                        cmd.Parameters.Append(cmd.CreateParameter("allocated_accID", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 50, lv.SelectedItem.SubItems(6)))
                        cmd.Execute()
                        ' Requery refreshes rs, and fill then clears and rebuilds the list without
                        ' the deleted row.
                        rs.Requery(1)
                        fill()
                    End If
                Case "Close"
                    Me.Dispose()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The first instance becomes the shared default when DefInstance is creating it, or when this
    ''' form is the entry point's type.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmAccAlloc
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Creates a new form when none exists or the last one was disposed. It sets
    ''' m_InitializingDefInstance while doing so, so the constructor stores that instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmAccAlloc
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAccAlloc
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAccAlloc)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
End Class
