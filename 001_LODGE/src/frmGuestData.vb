' A guest list form that loads the guest table into the list view through the shared rs recordset,
' narrows it with a free-text search, and lets the user add, edit, delete, refresh or export
' guests to a CSV file. It also works as a picker. getGuest raises a flag and shows the form
' modally, and a double-click then copies the chosen row's name, address, telephone and ID into
' private fields that getGuest hands back after the dialog closes. Load, search and refresh each
' call check_RS before reopening rs, and fill then rebuilds the list from it.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmGuestData
	Inherits System.Windows.Forms.Form
    Public ritche, mowd As String
    ''' <summary>
    ''' These hold the picked guest between the double-click and getGuest's return; nothing resets
    ''' them, so closing without a pick returns the previous values.
    ''' </summary>
    Dim sLocalName, sLocalAdd, sLocalTel As String
    Dim bLocalGetGuest As Boolean
    Dim lLocalGuestID As Integer

    ''' <summary>
    ''' bLocalGetGuest is true only while ShowDialog blocks, which makes a double-click return a
    ''' pick instead of opening the editor.
    ''' </summary>
    Public Sub getGuest(ByRef lGuestID As Integer, ByRef sName As String, ByRef sAdd As String, ByRef sTel As String)
        bLocalGetGuest = True
        ShowDialog()
        bLocalGetGuest = False

        lGuestID = lLocalGuestID
        sName = sLocalName
        sAdd = sLocalAdd
        sTel = sLocalTel

    End Sub

    Private Sub Command4_Click()
        Dispose()
    End Sub

    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        rsFILTER()
    End Sub

    Sub rsFILTER()
        Try
            Dim final_string As String
            Dim t As String
            Dim sSearch As String
            ' An empty or blank search shows a message and leaves the current list untouched.
            If Trim(txtsearch.Text) = "" Then MsgBox("Please type something to search!..") : Exit Sub
            txtsearch.Text = Trim(txtsearch.Text)
            final_string = ""
            ' Doubling single quotes keeps the term inside the SQL string literals built below.
            sSearch = Replace(txtsearch.Text, "'", "''")

            ' Numeric terms also match the number-like columns. For example, "55" is tried against
            ' guest_id, tel_no, age, cell_no and fax_no as well as the text columns, while "Cruz"
            ' is tried only against the text columns.
            If IsNumeric(txtsearch.Text) Then
                final_string = " guest_id like '%" & sSearch & "%' OR " & _
                    "tel_no like '%" & sSearch & "%' OR " & _
                    "age like '%" & sSearch & "%' OR " & _
                    "cell_no like '%" & sSearch & "%' OR " & _
                    "fax_no like '%" & sSearch & "%' "

            End If


            ' OR is added only when the numeric part exists, so the WHERE clause never starts with
            ' a dangling OR.
            final_string = final_string & IIf(final_string.Trim = "", " ", " OR ") & _
                    " last_name like '%" & sSearch & "%' OR " & _
                    "first_name like '%" & sSearch & "%' OR " & _
                    "mi like '%" & sSearch & "%' OR " & _
                    "address like '%" & sSearch & "%' OR " & _
                    "sex like '%" & sSearch & "%' OR " & _
                    "nationality like '%" & sSearch & "%' OR " & _
                    "company like '%" & sSearch & "%' OR " & _
                    "email like '%" & sSearch & "%' OR " & _
                    "tax_no like '%" & sSearch & "%' "

            check_RS()

            t = "Select * from Guest Where " & final_string & " Order By guest_id"

            rs.Open(t, Cnn)
            fill()
            Exit Sub

        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->rsFilter() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub frmGuestData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        check_RS()
        rs.Open("select * from guest", Cnn)
        fill()
    End Sub

    Sub fill()
        lv.ListItems.Clear()
        ' fill reads from rs's current position to EOF, so rs must be freshly opened or requeried
        ' first.
        While Not rs.EOF
            lst = lv.ListItems.Add(, , rs.Fields(0).Value)
            ' Fields 1 to 9 go into subitems 1 to 9, with nulls shown as empty strings. Column 0
            ' is the item text, which the double-click and delete code treat as the guest ID.
            For i As Short = 1 To 9
                lst.SubItems(i) = IIf(IsDBNull(rs.Fields(i).Value), "", rs.Fields(i).Value)
            Next
            rs.MoveNext()
        End While
    End Sub

    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DblClick
        mowd = "edit"
        Try
            If lv.SelectedItem.Text = "" Then Exit Sub

            If bLocalGetGuest Then
                ' The name is subitem 2, a space, then subitem 1. The address is subitem 4 and the
                ' telephone is subitem 8.
                sLocalName = lv.SelectedItem.SubItems(2) & " " & lv.SelectedItem.SubItems(1)
                sLocalAdd = lv.SelectedItem.SubItems(4)
                sLocalTel = lv.SelectedItem.SubItems(8)
                lLocalGuestID = CInt(lv.SelectedItem.Text)
                ' Close ends the ShowDialog in getGuest, which then copies these fields out.
                Close()
                Exit Sub
            End If

            ' In normal mode the row's ID is placed in the editor's first box and locked, with
            ' mowd already set to "edit".
            frmGuestDataEdit.data(0).Text = lv.SelectedItem.Text
            frmGuestDataEdit.data(0).ReadOnly = True
            frmGuestDataEdit.fillType()
            frmGuestDataEdit.ShowDialog(frmMain)
            Exit Sub

        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmGuestData_lv_DblClick" & vbNewLine _
                  & ex.Message)
        End Try
    End Sub

    Public Sub CreateFile()
        Dim FSO As New Scripting.FileSystemObject
        Dim sLocalBuffer As String
        Dim i As Short
        Dim sLocalFile As String

        Try
            Dim lLocalCount As Object
            lLocalCount = 0
            ' The CSV goes in the application path, and any existing copy is deleted first.
            sLocalFile = VB6.GetPath & "\4LODGE_Customer.csv"

            If FSO.FileExists(sLocalFile) Then

                FSO.DeleteFile(sLocalFile, True)

            End If
            check_RStemp()
            rstemp.Open("select * from guest", Cnn)

            'write header
            FileOpen(1, sLocalFile, OpenMode.Output)

            ' The header and rows are written only when RecordCount is positive. Otherwise the
            ' file is closed empty and no message is shown.
            If rstemp.RecordCount > 0 Then
                For i = 0 To rstemp.Fields.Count - 1
                    sLocalBuffer &= """" & rstemp.Fields(i).Name & ""","
                Next i
                sLocalBuffer = Microsoft.VisualBasic.Left(sLocalBuffer, Microsoft.VisualBasic.Len(sLocalBuffer) - 1)      'take out the last comma
                PrintLine(1, sLocalBuffer)
                While (rstemp.EOF = False)
                    'create row
                    sLocalBuffer = ""
                    For i = 0 To rstemp.Fields.Count - 1
                        ' Only adVarWChar values are quoted, with inner quotes doubled, so He said
                        ' "hi" becomes "He said ""hi""". Other types are written raw.
                        If rstemp.Fields(i).Type = ADODB.DataTypeEnum.adVarWChar Then
                            sLocalBuffer = sLocalBuffer & """" & Replace("" & rstemp.Fields.Item(i).Value, """", """""") & Chr(34) & ","
                        Else
                            sLocalBuffer = sLocalBuffer & rstemp.Fields.Item(i).Value & ","
                        End If
                    Next i

                    sLocalBuffer = Microsoft.VisualBasic.Left(sLocalBuffer, Microsoft.VisualBasic.Len(sLocalBuffer) - 1)      'take out the last comma

                    PrintLine(1, sLocalBuffer)

                    rstemp.MoveNext()      'get next record
                End While
                FileClose(1)
                MsgBox("Guest File Exported and Saved as " & sLocalFile)
            Else
                FileClose(1)
            End If

        Catch ex As Exception
            ' This closes file handle 1 wherever the error happened, so the next export can reopen
            ' it.
            FileClose(1)
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured some error while Loading data_frmGuestData_CreateFile" & vbNewLine _
                     & ex.Message)

        End Try
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles BtnClose.Click, Btndelete.Click, BtnEdit.Click, BtnExport.Click, BtnRefresh.Click, BtnNew.Click
        Try
            ' One handler serves all six buttons and dispatches on the Tag string of whichever
            ' button raised Click.
            Select Case sender.Tag
                Case "New" 'Add 

                    mowd = "add"
                    frmGuestDataEdit.fillType()
                    frmGuestDataEdit.ShowDialog(frmMain)


                Case "Edit" 'Edit
                    ' Edit reuses the double-click path on the current selection.
                    lv_DblClick(lv, New System.EventArgs())

                Case "Trash" 'Delete

                    If MsgBox("Are you sure do you want to delete Guest No " & lv.SelectedItem.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The ID is converted with CInt so it is inserted as a number. Requery
                        ' then reruns rs's current query, so an active search filter survives the
                        ' refresh.
                        Cnn.Execute("delete from guest where guest_id = " & CInt(lv.SelectedItem.Text))
                        rs.Requery(1)
                        fill()
                    End If

                Case "Export" 'Export

                    CreateFile()

                Case "Refresh" 'Refresh

                    check_RS()

                    rs.Open("select * from guest", Cnn)

                    fill()

                Case "Close" 'Exit
                    Dispose()

            End Select


        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmGuestData_Toolbar1_ButtonClick" & vbNewLine _
                   & ex.Message)


        End Try
    End Sub
End Class
