' Lists countries and lets the user add, edit or delete them through a dialog. The shared
' recordset rs, opened on Cnn in country-name order, feeds fill, which rebuilds the list view.
' Edit and add record their mode in mowd, then open the data dialog modally over frmMain. Every
' handler logs its exceptions instead of raising them.
Option Strict Off
Option Explicit On

Partial Friend Class frmCountry
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Holds "add" or "edit", set just before the data dialog opens.
    ''' </summary>
    Public mowd As String
    Private Sub frmCountry_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        check_RS()
        rs.Open("select * from country order by cName asc", Cnn)
        fill()
    End Sub

    Sub fill()
        Dim i As Short
        Try
            lv.ListItems.Clear()
            Do Until rs.EOF
                ' Field 0, the id, becomes the item text, and field 1 becomes sub-item 1. The
                ' inner loop copies only that one column.
                lst = lv.ListItems.Add(, , rs.Fields(0).Value)
                For i = 1 To 1
                    lst.SubItems(i) = rs.Fields(i).Value
                Next i
                rs.MoveNext()
            Loop
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmCountry_fill" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DblClick
        Try
            mowd = "edit"
            ' The id goes into a hidden, read-only box, so an edit changes only the name in the
            ' second box.
            frmCountryData.data.Item(0).Text = lv.SelectedItem.Text
            frmCountryData.data.Item(0).ReadOnly = True
            frmCountryData.data.Item(0).Visible = False
            frmCountryData.data.Item(1).Text = lv.SelectedItem.SubItems(1)
            frmCountryData.Text1.Visible = False

            frmCountryData.ShowDialog(frmMain)
            check_RS()
            ' The recordset is reopened after the dialog closes, so later reads see the changes.
            rs.Open("select * from country order by cName asc", Cnn)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmCountry_lv_DblClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all four buttons and picks the action from each button's Tag.
    ''' </summary>
    Private Sub Btndelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btndelete.Click, BtnEdit.Click, BtnClose.Click, BtnAdd.Click
        Try
            Select Case sender.Tag
                Case "Add"
                    mowd = "add"
                    mowd = "add"
                    frmCountryData.ShowDialog(frmMain)

                Case "Edit"
                    lv_DblClick(lv, New System.EventArgs())

                Case "Trash"
                    If MsgBox("Are you sure do you want to delete " & lv.SelectedItem.SubItems(1), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The item text is converted with CShort, so it must be a whole number
                        ' from -32768 to 32767. Any other value throws, and the error is logged.
                        Cnn.Execute("delete from country where cID = " & CShort(lv.SelectedItem.Text))
                        rs.Requery()
                        fill()
                    End If

                Case "Close"
                    Me.Dispose()
            End Select
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmCountry_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub
End Class
