' Lets a user add a new guest or change an existing one, with the mode taken from
' frmGuestData.mowd ("add" or "edit"). fillType must run first: it loads the nationality list,
' then either clears the inputs and proposes the next guest_id, or reads the existing row and
' keeps its values in the form's string fields. On save, ValidData gates the write and NewCommand
' builds a parameterised ADO command on the shared connection Cnn. In edit mode, CheckChanges then
' compares the kept values with the inputs to write audit lines. After a successful write, the
' shared recordset rs is requeried, frmGuestData.fill redraws the list, and this form is disposed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmGuestDataEdit
	Inherits System.Windows.Forms.Form
    Dim RoomCode As Short
    Dim arrR, rNo, sNo As Object
    ''' <summary>
    ''' The string fields hold the guest values as fillType read them in edit mode. CheckChanges
    ''' compares them with the inputs after the update, so they must be set before the user changes
    ''' any text and must stay untouched until the save.
    ''' </summary>
    Dim strFNAme, strLName, strIM, strAge, strSex, strNationality As String
    Dim strAddress, strTelephone, strCell, strEmail, strFax As String
    Dim strCompany As String

    ''' <summary>
    ''' Doubles each single quote so text can sit inside a quoted SQL literal; for example it's
    ''' becomes it''s.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Builds a text command whose "?" markers are filled by position from values, so the order of
    ''' values must match the order of markers in sql. Strings go in as wide-character parameters
    ''' sized to their length, with a floor of 1, so an empty string still gets size 1. Every other
    ''' value goes in as a 32-bit integer. The command is not executed here; callers call Execute on
    ''' it or pass it to Recordset.Open.
    ''' </summary>
    Private Function NewCommand(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = sql
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each v As Object In values
            If TypeOf v Is String Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(v)), v))
            Else
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, v))
            End If
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Checks the required inputs in a fixed order and stops at the first empty one, moving focus
    ''' there and showing its message, so the user sees one problem at a time. Cell and fax numbers
    ''' are never required, and the email is only checked when it is non-empty. The result stays
    ''' False, the function default, unless a branch sets it to True.
    ''' </summary>
    Private Function ValidData() As Boolean
        Dim errMsg As String
        If txtLN.Text = "" Then
            txtLN.Focus()
            errMsg = "Please Enter Last Name..."
        ElseIf txtFN.Text = "" Then
            txtFN.Focus()
            errMsg = "Please Enter First Name..."
        ElseIf txtMI.Text = "" Then
            txtMI.Focus()
            errMsg = "Please Enter Middle Name..."
        ElseIf txtAddress.Text = "" Then
            txtAddress.Focus()
            errMsg = "Please Enter Address..."
        ElseIf txtAge.Text = "" Then
            txtAge.Focus()
            errMsg = "Please Enter Age..."
        ElseIf Combo2.Text = "" Then
            Combo2.Focus()
            errMsg = "Please Enter Sex..."
        ElseIf Combo3.Text = "" Then
            Combo3.Focus()
            errMsg = "Please Enter Nationality..."
        ElseIf txtTelNo.Text = "" Then
            txtTelNo.Focus()
            errMsg = "Please Enter the Telephone Number..."
        ElseIf txtCompany.Text = "" Then
            txtCompany.Focus()
            errMsg = "Please Enter Company..."
        ElseIf txtEmail.Text <> "" Then
            If System.Text.RegularExpressions.Regex.IsMatch( _
            Trim(txtEmail.Text), "\A(?:[a-z0-9!#$%&'*+/=?^_`{|}~-]+" & _
            "(?:\.[a-z0-9!#$%&'*+/=?^_`{|}~-]+)*@(?:[a-z0-9](?:[a-z0" & _
            "-9-]*[a-z0-9])?\.)+[a-z0-9](?:[a-z0-9-]*[a-z0-9])?)\Z", _
            System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            Else
                MsgBox("Please input valid Email Address!")
                txtEmail.Focus()
                ' Leaving here returns False with the email message already shown, so the general
                ' message below is skipped.
                Exit Function
            End If
            ValidData = True
        Else
            ValidData = True
        End If
        ' errMsg is only shown when a required field was empty, because the email failure has
        ' already returned.
        If ValidData = False Then
            MsgBox(errMsg)
        End If
    End Function

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Try

            ' When validation fails, nothing is written and the form stays open for correction.
            If ValidData() Then
                If frmGuestData.mowd = "edit" Then
                    ' The values follow the order of the markers, first name before last name,
                    ' with the guest_id from data(0) converted by CInt as the last one.
                    ' CheckChanges must run after the update while the kept original values are
                    ' still in the fields.
                    NewCommand("update guest set first_name = ?, last_name = ?, MI = ?, Address = ?, Age = ?, Sex = ?, Nationality = ?, tel_no = ?, Company = ?, cell_no = ?, fax_no = ?, email = ? where guest_id = ?", txtFN.Text, txtLN.Text, txtMI.Text, txtAddress.Text, txtAge.Text, Combo2.Text, Combo3.Text, txtTelNo.Text, txtCompany.Text, txtCellNo.Text, txtFaxNo.Text, txtEmail.Text, CInt(data(0).Text)).Execute()
                    CheckChanges()
                ElseIf frmGuestData.mowd = "add" Then
                    ' The new guest_id comes from _data_0, which fillType filled with MAX+1. Blank
                    ' cell and fax numbers are stored as "0" and a blank email as "none", whereas
                    ' the edit path above stores blanks as they are.
                    NewCommand("INSERT INTO guest (guest_id, last_name, first_name, mi, address, age, sex, nationality, tel_no, company, cell_no, fax_no, email) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", CInt(_data_0.Text), txtLN.Text, txtFN.Text, txtMI.Text, txtAddress.Text, txtAge.Text, Combo2.Text, Combo3.Text, txtTelNo.Text, txtCompany.Text, IIf(txtCellNo.Text = "", "0", txtCellNo.Text), IIf(txtFaxNo.Text = "", "0", txtFaxNo.Text), IIf(txtEmail.Text = "", "none", txtEmail.Text)).Execute()
                End If
                ' Requery refreshes the shared recordset rs, so frmGuestData.fill sees the new or
                ' changed row before this form is disposed.
                rs.Requery(1)
                frmGuestData.fill()
                Me.Dispose()
            End If

        Catch ex As Exception
            ' Any failure during the write is only logged; the form stays open and the user gets
            ' no message.
            WriteLog("There occured some error while Loading data_frmGuestDataEdit_filltype" & Environment.NewLine & ex.Message)
        End Try
    End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
	End Sub

    Private Sub Combo2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.Leave

    End Sub

    Private Sub Combo3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo3.SelectedIndexChanged
        
    End Sub

    Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.SelectedIndexChanged
        
    End Sub

    Private Sub Combo3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo3.Leave
        
    End Sub

    Private Sub txtAddress_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddress.Enter
        
    End Sub

    ''' <summary>
    ''' Accepts digits 0-9 (codes 48 to 57) and codes up to 8, which include Backspace. Since And
    ''' binds tighter than Or, '7' (55) passes, Backspace (8) passes, and '-' (45) is rejected by
    ''' marking the event handled.
    ''' </summary>
    Private Sub txtCellNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCellNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fax numbers use the same digit-and-Backspace filter as the cell number.
    ''' </summary>
    Private Sub txtFaxNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit filter, but it works by setting the ByRef code to 0 instead of through
    ''' KeyPressEventArgs, so a key is only blocked if the caller passes its code in and honours the
    ''' change.
    ''' </summary>
    Private Sub txtNRate_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' The inverse of the numeric filter: any key that is not a digit passes. Typing 'A' (65) is
    ''' kept while '3' (51) is swallowed, and Backspace (8) passes either way.
    ''' </summary>
    Private Sub txtLN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtFN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtMI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMI.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtSex_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        
    End Sub

    ''' <summary>
    ''' Age takes digits only, so its text is numeric or empty, and ValidData catches an empty age.
    ''' </summary>
    Private Sub txtAge_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNationality_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        
    End Sub

    Private Sub txtNationality_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtTelNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtDeposit_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
    End Sub

    Private Sub gigamit_nana_choi()
        MsgBox("Room Number Already Exist! Please enter another Room Number", MsgBoxStyle.Critical)
    End Sub

    Private Sub Command2_Click()
        Me.Dispose()
    End Sub

	''' <summary>
	''' Must be called after mowd is set on frmGuestData and before the user edits, because it both
	''' fills the inputs and takes the snapshot CheckChanges depends on. Errors are only logged.
	''' </summary>
	Public Sub fillType()
        Try

            Combo3.Items.Clear()
            ' check_RS2 is called before each Open of rs2 so the shared recordset can be reopened.
            ' The countries come back sorted by cName.
            check_RS2()
            rs2.Open("select * from country order by cName", Cnn)
            Do While rs2.EOF = False
                Combo3.Items.Add(rs2.Fields("cName").Value)
                rs2.MoveNext()
            Loop
            If frmGuestData.mowd = "add" Then
                txtLN.Text = ""
                txtFN.Text = ""
                txtMI.Text = ""
                txtAddress.Text = ""
                txtAge.Text = ""
                Combo2.Text = ""
                Combo3.Text = ""
                txtTelNo.Text = ""
                txtCompany.Text = ""
                txtCellNo.Text = ""
                txtFaxNo.Text = ""
                txtEmail.Text = ""
                check_RStemp()
                ' Proposes the next id as the highest guest_id plus one, so 41 gives 42. On an
                ' empty table MAX returns NULL and the id falls back to 1.
                rstemp.Open("select MAX(guest_id)+1 as gID from guest", Cnn)
                _data_0.Text = IIf(IsDBNull(rstemp.Fields("gID").Value) = True, 1, rstemp.Fields("gID").Value)

            ElseIf frmGuestData.mowd = "edit" Then
                check_RS2()
                ' The guest row is read through a parameterised command keyed on the id shown in
                ' data(0).
                rs2.Open(NewCommand("select * from guest where guest_id = ? order by guest_id asc", CInt(data(0).Text)))
                If rs2.RecordCount > 0 Then
                    txtLN.Text = rs2.Fields("last_name").Value
                    txtFN.Text = rs2.Fields("first_name").Value
                    ' Appending "" turns a database NULL into an empty string before it reaches a
                    ' text box; the two name fields above are assigned without it.
                    txtMI.Text = rs2.Fields("MI").Value & ""
                    txtAddress.Text = rs2.Fields("Address").Value & ""
                    txtAge.Text = rs2.Fields("Age").Value & ""
                    Combo2.Text = rs2.Fields("Sex").Value & ""
                    Combo3.Text = rs2.Fields("Nationality").Value & ""
                    txtTelNo.Text = rs2.Fields("tel_no").Value & ""
                    txtCompany.Text = rs2.Fields("company").Value & ""
                    txtCellNo.Text = rs2.Fields("cell_no").Value & ""
                    txtFaxNo.Text = rs2.Fields("fax_no").Value & ""
                    txtEmail.Text = rs2.Fields("email").Value & ""

                    ' The values are copied from the text boxes after loading, so the snapshot
                    ' holds exactly what the user first saw, with NULLs already turned into empty
                    ' strings.
                    strLName = txtLN.Text
                    strFNAme = txtFN.Text
                    strIM = txtMI.Text
                    strAddress = txtAddress.Text
                    strAge = txtAge.Text
                    strCompany = txtCompany.Text
                    strTelephone = txtTelNo.Text
                    strCell = txtCellNo.Text
                    strFax = txtFaxNo.Text
                    strNationality = Combo3.Text
                    strSex = Combo2.Text
                    strEmail = txtEmail.Text


                End If
            End If
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmGuestDataEdit_filltype" & Environment.NewLine & ex.Message)
        End Try
    End Sub

	Private Sub Combo1_Click()
		Dim Combo1 As Object
		sNo = Combo1.ItemData(Combo1.ListIndex)
	End Sub

	Private Sub frmGuestDataEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


    End Sub

	Private Sub lblDBLoc_Click()

	End Sub


	Private Sub Text1_Change()
		Dim Text1 As Object

        data(0).Text = Text1.Text

	End Sub

    Private Sub Text1_KeyPress(ByRef KeyAscii As Short)
        If KeyAscii >= 48 And KeyAscii <= 57 Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' Cancel closes the form. Update runs the same validated, parameterised update as the edit
    ''' path of cmdClose_Click, then requeries and refreshes, but writes no audit lines because
    ''' CheckChanges is not called here.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Try

            Select Case eventArgs.button.Key
                Case "Cancel"
                    Me.Close()
                Case "Update"
                    If ValidData() = True Then
                        NewCommand("update guest set first_name = ?, last_name = ?, MI = ?, Address = ?, Age = ?, Sex = ?, Nationality = ?, tel_no = ?, Company = ?, cell_no = ?, fax_no = ?, email = ? where guest_id = ?", txtFN.Text, txtLN.Text, txtMI.Text, txtAddress.Text, txtAge.Text, Combo2.Text, Combo3.Text, txtTelNo.Text, txtCompany.Text, txtCellNo.Text, txtFaxNo.Text, txtEmail.Text, CInt(data(0).Text)).Execute()
                        rs.Requery(1)
                        frmGuestData.fill()
                        Me.Dispose()
                    End If
            End Select

        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmGuestDataEdit_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Link Debtor first calls frmCustomerList.loadItem(0) and then reads the chosen customer id
    ''' from Text2. A value of 0 makes the handler leave before the room table is touched.
    ''' </summary>
    Private Sub Toolbar2_ButtonClick(ByVal Button As MSComctlLib.Button)
        Dim CustomerLink As Object
        Try


            Select Case Button.Key
                Case "Link Debtor"
                    frmCustomerList.loadItem(0)
                    If Text2.Text = 0 Then Exit Sub
                    ' Stores the customer id, converted by CShort, and sets CustomerLinked to 1
                    ' for the room whose room_no equals data(0).
                    NewCommand("update room set CustomerID = ?, CustomerLinked = 1 where room_no = ?", CShort(Text2.Text), data(0).Text).Execute()
                    check_RStemp()
                    rstemp = getRS("select * from Customer WHERE CustomerID = " & CShort(Text2.Text))
                    CustomerLink.Caption = "Linked to " & rstemp.Fields("Customer_InvoiceName").Value
            End Select


        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmGuestDataEdit_Toolbar2_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Un-Link clears the room's link by writing CustomerID 0 and CustomerLinked 0 for the room in
    ''' data(0).
    ''' </summary>
    Private Sub Toolbar3_ButtonClick(ByVal Button As MSComctlLib.Button)
        Dim CustomerLink As Object
        Try

            Select Case Button.Key
                Case "Un-Link"
                    NewCommand("update room set CustomerID = 0, CustomerLinked = 0 where room_no = ?", data(0).Text).Execute()
                    CustomerLink.Caption = "Not Linked"
            End Select

        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmGuestDataEdit_Toolbar3_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one audit line through AuditTrack for each compared field whose input differs from
    ''' the value kept by fillType. Ten fields are compared: last, first and middle name, age,
    ''' address, nationality, telephone, email, fax and company. Each message names the guest by the
    ''' original first and last name, so a last name changed from A to B reads "... LastName: from A
    ''' to  B for Guest &lt;first&gt; A". If nothing changed, nothing is written.
    ''' </summary>
    Private Sub CheckChanges()
        Dim c As Integer = 0
        Dim strge As String
        Dim strSQL As String
        If txtLN.Text <> strLName Then
            strge = " LastName: from " & strLName & " to  " & txtLN.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If
        If txtFN.Text <> strFNAme Then
            strge = " FirstName: from " & strFNAme & " to  " & txtFN.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If
        If strIM <> txtMI.Text Then
            strge = " Initial: from " & strIM & " to  " & txtMI.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If
        If strAge <> txtAge.Text Then
            strge = " Age: from " & strAge & " to  " & txtAge.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If
        If strAddress <> txtAddress.Text Then
            strge = " Guest Address: from " & strAddress & " to  " & txtAddress.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If
        If Combo3.Text <> strNationality Then
            strge = " Guest Nationality: from " & strNationality & " to  " & Combo3.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If

        If txtTelNo.Text <> strTelephone Then
            strge = " Guest Telephone: from " & strTelephone & " to  " & txtTelNo.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If

        If strEmail <> txtEmail.Text Then
            strge = " Guest Email: from " & strEmail & " to  " & txtEmail.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If

        If txtFaxNo.Text <> strFax Then
            strge = " Guest Fax: from " & strFax & " to  " & txtFaxNo.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If

        If strCompany <> txtCompany.Text Then
            strge = " Guest Company: from " & strCompany & " to  " & txtCompany.Text & " for Guest " & strFNAme & " " & strLName
            strSQL = userLogin & " has  changed " & strge
            AuditTrack(strSQL)
        End If


    End Sub

End Class
