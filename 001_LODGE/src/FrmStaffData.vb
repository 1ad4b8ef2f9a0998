Option Strict Off
Option Explicit On
''' <summary>
''' The employee list over user_employee, the parent frmEmpData ("Update Employee") reports back
''' to: ZenteBex tells it "add" or "edit", and fill() reloads the list from rs after it saves.
''' </summary>
Friend Class FrmStaffData
	Inherits System.Windows.Forms.Form
    Public ZenteBex As String

    Private Sub FrmStaffData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        check_RS()
        rs.Open("select * from user_employee order by employee_id", Cnn)
        fill()
    End Sub

    ''' <summary>
    ''' Lists rs from its current row to the end, so rs must be freshly opened or requeried first.
    ''' </summary>
    Sub fill()
        Try
            Dim lvar As ListViewItem
            LV.Items.Clear()
            Do While Not rs.EOF
                lvar = New ListViewItem(rs.Fields("employee_id").Value.ToString)
                lvar.SubItems.Add(rs.Fields("name").Value & "")
                lvar.SubItems.Add(rs.Fields("address").Value & "")
                lvar.SubItems.Add(rs.Fields("contact_no").Value & "")
                lvar.SubItems.Add(rs.Fields("position").Value & "")
                lvar.SubItems.Add(rs.Fields("user_name").Value & "")
                LV.Items.Add(lvar)
                rs.MoveNext()
            Loop
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_FrmStaffData_fill " & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub LV_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LV.DoubleClick
        Try
            ZenteBex = "edit"
            check_RStemp()
            rstemp.Open("select * from user_employee where employee_id = " & CInt(LV.SelectedItems(0).Text), Cnn)
            frmEmpData.data(0).Text = rstemp.Fields("employee_id").Value
            frmEmpData.data(1).Text = rstemp.Fields("name").Value & ""
            frmEmpData.data(2).Text = rstemp.Fields("address").Value & ""
            frmEmpData.data(3).Text = rstemp.Fields("contact_no").Value & ""
            frmEmpData.data(4).Text = rstemp.Fields("position").Value & ""
            frmEmpData.data(5).Text = rstemp.Fields("user_name").Value & ""
            frmEmpData.data(6).Text = rstemp.Fields("password").Value & ""
            frmEmpData.ShowDialog(Me)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_FrmStaffData_LV_DoubleClick " & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub BtnAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnAdd.Click, BtnEdit.Click, BtnClose.Click
        Select Case eventSender.Tag
            Case "Add"
                ZenteBex = "add"
                Dim i As Short
                For i = 0 To 6
                    frmEmpData.data(i).Text = ""
                Next
                frmEmpData.ShowDialog(Me)
            Case "Edit"
                LV_DoubleClick(LV, New System.EventArgs())
            Case "Close"
                Me.Dispose()
        End Select
    End Sub
End Class
