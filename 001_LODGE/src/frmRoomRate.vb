' Shows room rates in a list view and opens the rate data dialog for adding or editing them. On
' load the form opens the recordset rs over room_rate ordered by rateDesc. fill walks rs to its
' end and looks up each rate's room type through rs1. Toolbar buttons route by their Tag, and
' edits reuse the double-click handler, which copies fields from the selected row into
' frmRoomRateData before showing it modally. A shared default instance is kept.
Option Strict Off
Option Explicit On
Friend Class frmRoomRate
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Default instance returned by DefInstance; it is replaced whenever it is Nothing or disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmRoomRate
    ''' <summary>
    ''' Set only while DefInstance builds a new form, so the constructor registers itself as the
    ''' default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public mowd As String
    Public CallInt As Integer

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

    Public Shared Property DefInstance() As frmRoomRate
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmRoomRate()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmRoomRate)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub frmRoomRate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        check_RS()
        ' rs must be open before fill, which reads from its current position and does not reopen
        ' it.
        rs.Open("select * from room_rate order by rateDesc", Cnn)
        fill()
    End Sub

    Sub fill()
        Try
            lv.ListItems.Clear()
            ' This loop leaves rs at EOF, so a second fill adds nothing unless rs is requeried
            ' first, as the delete case does.
            While (rs.EOF <> True)
                check_RS1()
                rs1.Open("select * from room_type where typeID = " & rs("typeID").Value, Cnn)
                ' A nonzero RecordCount counts as True, so a rate whose typeID has no room_type
                ' row is left out of the list.
                If rs1.RecordCount Then
                    lst = lv.ListItems.Add(, , rs1("typeDesc"))
                    lst.SubItems(1) = CStr(rs("rateDesc").Value)
                    lst.SubItems(2) = CStr(rs("rateFromDate").Value)
                    lst.SubItems(3) = CStr(rs("rateToDate").Value)
                    lst.SubItems(4) = FormatNumber(rs("rateWDay1Adult").Value, 2)
                    lst.SubItems(5) = FormatNumber(rs("rateWEnd1Adult").Value, 2)
                    ' Sub item 6 holds rateID, which the edit and delete paths read back.
                    lst.SubItems(6) = CStr(rs("rateID").Value)
                End If
                rs.MoveNext()
            End While
        Catch ex As Exception
            ' On error the list keeps whatever rows were added before the failure.
            WriteLog("There occured some error while Loading data_frmRoomRate_fill" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DblClick
        Try
            mowd = "edit"
            ' Sub item 1 is rateDesc, so _data_0 and TxtDesctiption get the same text, and _data_3
            ' gets the rateID.
            frmRoomRateData._data_0.Text = lv.SelectedItem(1)
            frmRoomRateData.TxtDesctiption.Text = lv.SelectedItem(1)
            frmRoomRateData._data_3.Text = lv.SelectedItem(6)
            ' Loading is set before LoadCombo and fillType run, and blnAdd is False for edits.
            frmRoomRateData.Loading = True
            Call frmRoomRateData.LoadCombo()
            frmRoomRateData.blnAdd = False
            Call frmRoomRateData.fillType()
            frmRoomRateData.ShowDialog(frmMain)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomRate_lv_DblClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click, BtnEdit.Click, BtnClose.Click
        Try
            ' The button's Tag, not its name, selects the action.
            Select Case sender.Tag
                Case "Add"
                    mowd = "add"
                    mowd = "add"
                    frmRoomRateData.blnAdd = True
                    frmRoomRateData.Loading = True
                    frmRoomRateData.ShowDialog(frmMain)

                Case "Edit"
                    ' Edit calls the double-click handler, so both paths fill the dialog the same
                    ' way.
                    Call lv_DblClick(Me.lv, New System.EventArgs())
                Case "Trash"
                    If MsgBox("Are you sure do you want to delete Rate " & lv.SelectedItem.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The row is deleted by its rateID, then rs is requeried and the list is
                        ' rebuilt.
                        Cnn.Execute("delete from room_rate where rateID = " & lv.SelectedItem(6))
                        rs.Requery(1)
                        fill()
                    End If
                Case "Close"
                    ' Rate rows with typeID 0 are deleted each time the form is closed through
                    ' this button.
                    Cnn.Execute("delete from room_rate where typeID=" & "0")
                    Me.Close()
            End Select
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomRate_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub

End Class
