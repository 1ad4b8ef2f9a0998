' Settles one pool transaction: it lists the transaction's lines and lets the user pay it outright
' or charge it to an open room. The option buttons set the mode string bar ("payment", "charge" or
' "c") and fill the room lists. Command1 then writes the payment or charge row, and for a charge
' also rewrites the room's total_charges, before closing this form and frmPool. Load finds the
' next charge number, the pool transaction code and the receipt number, and a number typed into
' txtsearch pulls in that transaction's total, room transaction and guest. One handler after
' another reopens the shared recordsets rs, rs1, rs2 and rstemp, and each Open follows its
' matching check_ call.
Imports System.Text.RegularExpressions
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class Pool2
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As Pool2
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Hands out one shared instance and builds a fresh form when none exists or the last one was
	''' disposed; the initializing flag is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As Pool2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Pool2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Pool2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	''' <summary>
	''' The current mode, set by the option buttons and read by Command1 and the toolbar: "payment",
	''' "charge" (bill one of this guest's rooms) or "c" (bill any open room under a reference
	''' name).
	''' </summary>
	Public bar As String
	Public dept As String
	Dim ar As Short
	Dim tp As Short
	Dim Change As Short
    Public o As Short
    ''' <summary>
    ''' The next free charge number, found at load and used as charge_no in every charges insert.
    ''' </summary>
    Public c As Short
    ''' <summary>
    ''' The room's charges with this tab added; its text copy in totalcharj is what the update
    ''' writes to room_transaction.
    ''' </summary>
    Dim totcharj As Decimal
	''' <summary>
	''' Month then day as four digits, the prefix of every receipt number.
	''' </summary>
	Dim datenow As String
    Dim TransType As String

    ''' <summary>
    ''' Quotes a value as an SQL string literal and doubles any single quote, so it's becomes
    ''' 'it''s'.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return "'" & Replace(value, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' Lets a plain decimal such as "12.50" or "-3" through unquoted and quotes anything else, so
    ''' "1e3", "12," or an empty string reach the SQL as text literals rather than raw tokens.
    ''' </summary>
    Private Function SqlNumber(ByVal value As String) As String
        If value IsNot Nothing AndAlso Regex.IsMatch(value, "^\s*-?\d+(\.\d+)?\s*$") Then Return value
        Return SqlText(value)
    End Function

    ''' <summary>
    ''' In the any-room mode, picking a room loads its open room_transaction (status other than 1),
    ''' shows field 5 as the room's charges so far and turns Command1 on, which that mode keeps off
    ''' until a room is picked.
    ''' </summary>
    Private Sub cboRoomNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRoomNo.SelectedIndexChanged
        check_RS()
        rs.Open("select * from room_transaction where status<>1 and room_no = " & SqlText(cboRoomNo.Text), Cnn)

        tot.Text = rs.Fields(5).Value
        ' The room's charges so far plus this tab: a field value of 1200 plus "350" gives 1550.
        totcharj = rs.Fields(5).Value + lblTP.Text
        totalcharj.Text = CStr(totcharj)

        Command1.Enabled = True


    End Sub

    ''' <summary>
    ''' Does the same lookup as the cboRoomNo handler, for the guest's own rooms in charge mode, so
    ''' the total written on commit follows the chosen room.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        check_RS()
        rs.Open("select * from room_transaction where status<>1 and room_no = " & SqlText(Combo1.Text), Cnn)
        tot.Text = rs.Fields(5).Value
        totcharj = rs.Fields(5).Value + lblTP.Text
        totalcharj.Text = CStr(totcharj)

        Command1.Enabled = True


    End Sub

    ''' <summary>
    ''' Commits according to bar. A blank room or reference name only disables the button and leaves
    ''' both forms open.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If bar = "payment" Then
            check_RStemp()
            rstemp.Open("select * from payment", Cnn)
            ' The receipt number goes unquoted only when it is all digits, which holds only if the
            ' transaction code is numeric.
            Cnn.Execute("INSERT INTO payment (OR_no, trans_code, trans_no, date_paid, total) VALUES (" & SqlNumber(lblORNo.Text) & ", " & SqlText(Label12.Text) & ", " & SqlText(Label11.Text) & ", " & SqlText(lbldate.Text) & ", " & SqlText(lblTP.Text) & ")")
            Me.Close()

            frmPool.Close()

        ElseIf bar = "charge" Then
            If Combo1.Text = "" Then
                Command1.Enabled = False
            Else
                check_RS()
                rs.Open("select * from charges", Cnn)
                ' charge_no comes from c as found at load, room_trans_no from lblGNo as set by the
                ' search, and the amount is the tab total in lblTP.
                Cnn.Execute("INSERT INTO charges (charge_no, room_trans_no, trans_code, trans_no, amount, charge_date) VALUES (" & c & ", " & SqlText(lblGNo.Text) & ", " & SqlText(Label12.Text) & ", " & SqlText(Label11.Text) & ", " & SqlText(lblTP.Text) & ", " & SqlText(lbldate.Text) & ")")
                check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                ' Writes the total prepared by the room handlers or Command3 rather than adding to
                ' the stored value, and only on the room's open transaction.
                Cnn.Execute("update room_transaction set total_charges = " & SqlNumber(totalcharj.Text) & " where status<>1 and room_no = " & SqlText(Combo1.Text))

                Me.Close()

                frmPool.Close()
            End If

        ElseIf bar = "c" Then
            If txtName.Text = "" Then
                MsgBox("Please enter the Reference Name of the person who charges...", MsgBoxStyle.Information, "4LODGE")
                Command1.Enabled = False
            Else
                check_RS()
                rs.Open("select * from charges", Cnn)
                Cnn.Execute("INSERT INTO charges (charge_no, room_trans_no, trans_code, trans_no, reference_name, amount, charge_date) VALUES (" & c & ", " & SqlText(lblGNo.Text) & ", " & SqlText(Label12.Text) & ", " & SqlText(Label11.Text) & " , " & SqlText(txtName.Text) & ", " & SqlText(lblTP.Text) & ", " & SqlText(lbldate.Text) & ")")

                check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                ' The room comes from cboRoomNo here, not Combo1, because this mode lists every
                ' open room.
                Cnn.Execute("update room_transaction set total_charges = " & SqlNumber(totalcharj.Text) & " where status<>1 and room_no = " & SqlText(cboRoomNo.Text))

                Me.Close()

                frmPool.Close()
            End If
        End If
        ' Runs after every branch, including the blank-input ones that leave the form open.
        rs.Requery(1)

    End Sub

	''' <summary>
	''' Deletes the child rows in pool_details before their pool header row, then resets frmPool to
	''' an empty tab with zero totals.
	''' </summary>
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		If MsgBox("Are you sure do you want to cancel this transaction, All details will be deleted. ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
			
			Cnn.Execute("delete from pool_details where pool_trans_no = " & SqlNumber(txtsearch.Text))
			Cnn.Execute("delete from pool where pool_trans_no = " & SqlNumber(txtsearch.Text))
			rs.Requery()
			Me.Close()
			
			frmPool.Command1.Text = "<< Cancel <<"
			frmPool.cboGuestType.Visible = True
			frmPool.lvtran.ListItems.Clear()
			frmPool.Label99.Text = ""
			frmPool.total = 0
			frmPool.Gtotal = 0
			
			
		End If
	End Sub

	Private Sub Pool2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		

        TransType = "Pool"
        datenow = VB6.Format(Today, "mmdd")
		ar = 0
		tp = 0
		Change = 0
		totcharj = 0
		

		check_RS()
		' Val turns a non-numeric search text into 0, so the query stays well formed.
		rs.Open("Select * from pool_details where pool_trans_no = " & Val(txtsearch.Text), Cnn)
		fill2()

		
		' Probes upward for a free charge number. With no charges c stays 1; otherwise the loop
		' tries 2, 3 and so on and stops at the first number with no row, so charges 1 to 3 give
		' 4. Number 1 is chosen only when the table is empty.
		c = 1
		check_RS2()
		rs2.Open("select * from charges", Cnn)
		Do While rs2.RecordCount <> 0
			check_RS2()
			c = c + 1
			rs2.Open("select * from charges where charge_no = " & c, Cnn)
			
		Loop 
		lblChargeNo.Text = CStr(c)

        check_RS()
        rs.Open("select * from transaction_type", Cnn)
        ' Looks for the row whose Description is "Pool"; MoveLast then MoveNext lands on EOF,
        ' which ends the loop at the first match. With no match Label12 keeps its designer text.
        Do Until rs.EOF
            If TransType = rs.Fields("Description").Value Then
                Label12.Text = rs.Fields("trans_code").Value
                rs.MoveLast()
                rs.MoveNext()

            Else
                rs.MoveNext()

            End If
        Loop

        ' Starts in payment mode with the commit button on.
        Option1.Checked = True
        Option2.Checked = False
        Option3.Checked = False
        Command1.Enabled = True
        lbldate.Text = Today
        bar = "payment"
        ' The receipt number takes the transaction code, which is known only from here on.
        lblORNo.Text = datenow & Label11.Text & Label12.Text

    End Sub
	Private Sub fill22()
		Dim i As Short
		Dim lvtemp As Object
		lvtemp.ListItems.Clear()
		lvtemp.Refresh()
		' ListItems indexes start at 1, so i follows the item just added, and the first four
		' fields of each rs row fill its text and three subitems.
		i = 1
		Do While Not rs.EOF
			lvtemp.Refresh()
			

			lvtemp.ListItems.Add()
			lvtemp.ListItems(i).Text = rs.Fields(0).Value
			lvtemp.ListItems(i).SubItems(1) = rs.Fields(1).Value
			lvtemp.ListItems(i).SubItems(2) = rs.Fields(2).Value
			lvtemp.ListItems(i).SubItems(3) = rs.Fields(3).Value
			i = i + 1
			rs.MoveNext()
			
		Loop 
	End Sub
    ''' <summary>
    ''' Saves the same way from the toolbar, and only for the SAVE key. Payment writes the same
    ''' payment row. Charge uses a different set of charges columns keyed by the guest and room
    ''' labels, and updates the charges column with no status filter. Unlike Command1 it leaves
    ''' frmPool open, and it closes this form even after the blank-name message.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal Button As MSComctlLib.Button)
        Dim Toolbar1 As Object
        Select Case Button.Key
            Case Is = "SAVE"


                If bar = "payment" Then
                    check_RStemp()
                    rstemp.Open("select * from payment", Cnn)
                    Cnn.Execute("INSERT INTO payment (OR_no, trans_code, trans_no, date_paid, total) VALUES (" & SqlNumber(lblORNo.Text) & ", " & SqlText(Label12.Text) & ", " & SqlText(Label11.Text) & ", " & SqlText(lbldate.Text) & ", " & SqlText(lblTP.Text) & ")")

                ElseIf bar = "charge" Then
                    If txtName.Text = "" Then
                        MsgBox("Please enter the name of the person who charges...", MsgBoxStyle.Information, "4LODGE")

                        Toolbar1.Buttons(2).Enabled = False
                    Else
                        check_RS()
                        rs.Open("select * from charges", Cnn)
                        Cnn.Execute("INSERT INTO charges (charge_no, charge_date, guest_no, trans_type, amount, name) VALUES (" & c & ", " & SqlText(lbldate.Text) & ", " & SqlText(Label10.Text) & ", " & SqlText(Label7.Text) & ", " & SqlText(lblTP.Text) & ", " & SqlText(txtName.Text) & ")")
                        check_RS1()
                        rs1.Open("select * from room_transaction", Cnn)
                        Cnn.Execute("update room_transaction set charges = " & SqlNumber(totalcharj.Text) & " where room_no = " & SqlText(lblroomno.Text))

                    End If

                End If
                rs.Requery(1)

                Me.Close()
        End Select
    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        ' Only the option being checked acts; the one being cleared raises this event too.
        If eventSender.Checked Then
            bar = "payment"
            Frame1.Visible = True
            ' Clearing both room lists drops any room picked under the charge modes.
            Combo1.Items.Clear()
            cboRoomNo.Items.Clear()
            Command1.Enabled = True

            txtName.Text = ""
        End If

    End Sub

    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked Then
            bar = "charge"
            Frame4.Visible = True
            Frame1.Visible = False
            check_RS1()
            ' Lists the room number (field 3) of each open transaction for this guest; Combo1.Text
            ' ends on the last one, which is then loaded as the default room.
            rs1.Open("select * from room_transaction where guest_id = " & SqlNumber(txtGID.Text) & " and status<>1", Cnn)
            Do Until rs1.EOF
                Combo1.Items.Add(rs1.Fields(3).Value)
                Combo1.Text = rs1.Fields(3).Value
                rs1.MoveNext()
            Loop 

            cboRoomNo.Items.Clear()

            Command1.Enabled = True
            check_RS()
            rs.Open("select * from room_transaction where status<>1 and room_no = " & SqlText(Combo1.Text), Cnn)
            ' A guest with no open room leaves the totals unchanged and stops here.
            If rs.RecordCount = 0 Then Exit Sub
            tot.Text = rs.Fields(5).Value
            totcharj = rs.Fields(5).Value + lblTP.Text
            totalcharj.Text = CStr(totcharj)

            Command1.Enabled = True
        End If


    End Sub

    Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
        If eventSender.Checked Then
            bar = "c"
            Frame2.Visible = True
            Frame1.Visible = False
            Frame4.Visible = False

            check_RS1()
            ' Lists every open room, whoever holds it.
            rs1.Open("select * from room_transaction where status<>1", Cnn)
            Do Until rs1.EOF
                cboRoomNo.Items.Add(rs1.Fields(3).Value)
                rs1.MoveNext()
            Loop 


            Combo1.Items.Clear()

            ' The commit stays off until a reference name enables cboRoomNo and a room is picked
            ' there.
            Command1.Enabled = False
            cboRoomNo.Enabled = False

        End If
    End Sub
    Private Sub txtGID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGID.TextChanged
        ' A walk-in (the designer's text) has no guest row to show.
        If Not IsNumeric(txtGID.Text) Then Exit Sub
        check_RStemp()
        rstemp.Open("select * from guest where guest_id = " & SqlNumber(txtGID.Text), Cnn)
        ' Label4 shows guest fields 1, 2 and 3 as "A, B C."; an unknown id leaves it as it was.
        If rstemp.RecordCount > 0 Then Label4.Text = rstemp.Fields(1).Value & ", " & rstemp.Fields(2).Value & " " & rstemp.Fields(3).Value & "."

    End Sub
    Private Sub txtName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtName.TextChanged

        ' Only the empty string and runs of one, two, three or five spaces count as blank. A blank
        ' name clears and locks the room choice and the commit button.
        If txtName.Text = "" Or txtName.Text = " " Or txtName.Text = "  " Or txtName.Text = "   " Or txtName.Text = "     " Then
            cboRoomNo.Enabled = False
            Command1.Enabled = False
            cboRoomNo.Text = ""
        Else
            cboRoomNo.Enabled = True
        End If

    End Sub

	Private Sub txtsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtsearch.TextChanged
		' Any error ends the handler at Last without a message and keeps whatever was already
		' filled.
		On Error GoTo Last
		
		' rs still holds the previous query here, so an earlier search with no rows makes this one
		' list every pool line.
		If txtsearch.Text = "" Or rs.RecordCount = 0 Then
			check_RS()
			rs.Open("select * from pool_details", Cnn)
			fill2()
		Else
			check_RS()
            rs.Open("select * from pool_details where pool_trans_no = " & SqlNumber(txtsearch.Text), Cnn)
            fill2()

            check_RS1()
            rs1.Open("select * from pool where pool_trans_no = " & SqlNumber(txtsearch.Text), Cnn)
            If rs1.RecordCount <> 0 Then

                ' In the pool row, field 3 is the total, field 1 the room transaction number and
                ' field 0 the pool transaction number.
                lblTP.Text = rs1.Fields(3).Value
                lblGNo.Text = rs1.Fields(1).Value
                Label11.Text = rs1.Fields(0).Value
                Label9.Text = FormatNumber(CDec(rs1.Fields(3).Value), 2)
                ' Rebuilds the receipt number for the loaded transaction, so transaction 42 with
                ' code 7 gives the four-digit prefix followed by 427.
                lblORNo.Text = datenow & rs1.Fields(0).Value & Label12.Text
                check_RS2()
                rs2.Open("select * from room_transaction where room_trans_no = " & SqlNumber(lblGNo.Text), Cnn)
                ' Setting txtGID fires its TextChanged handler, which fills Label4 from the guest
                ' row.
                txtGID.Text = rs2.Fields(2).Value
                Label15.Text = rs2.Fields(3).Value

            End If
        End If
Last: 
	End Sub

    ''' <summary>
    ''' Both load paths call this after opening rs on pool_details.
    ''' </summary>
    Private Sub fill2()
        FillLines(lvtran)
    End Sub

    ''' <summary>
    ''' A negative result from VoidSelectedLine means nothing was voided. Otherwise s is the new tab
    ''' total, which goes to both labels and frmPool, and the room total is recomputed from the
    ''' stored charges, so tot 1200 and s 300 give 1500.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim s As Decimal = VoidSelectedLine(lvtran, "pool", "pool_details", "pool_trans_no", "swimmingpool_no", Val(txtsearch.Text))
        If s < 0 Then Exit Sub
        lblTP.Text = s
        Label9.Text = FormatNumber(s, 2)
        frmPool.Gtotal = s
        totcharj = Val(tot.Text) + s
        totalcharj.Text = totcharj
    End Sub

    ''' <summary>
    ''' Double-clicking a line voids it through Command3.
    ''' </summary>
    Private Sub lvtran_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Command3_Click(Command3, New System.EventArgs())
    End Sub
End Class
