Option Strict Off
Option Explicit On
imports ADODB
imports VB = Microsoft.VisualBasic
imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' A single shared default instance of the form is kept for callers that use Bar2.DefInstance.
''' </summary>
Friend Class Bar2
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As Bar2
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a fresh Bar2 on first access or once the previous one is disposed, so callers never
	''' get a disposed form. The flag is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As Bar2
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Bar2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Bar2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	''' <summary>
	''' Selects the action of Command1: "payment", "charge" (guest room) or "c" (walk-in with a
	''' reference name). Load and the three option buttons set it.
	''' </summary>
	Public bar As String
	Public dept As String
	Public o As Short
	''' <summary>
	''' Next free charge number, worked out in Load and written into every charges insert.
	''' </summary>
	Public c As Short
	Dim ar As Short
	Dim tp As Short
	Dim Change As Short
	''' <summary>
	''' The room's current charge total plus this bar bill. This is the value later written to
	''' room_transaction.total_charges.
	''' </summary>
	Dim totcharj As Decimal
	Dim datenow As String
	Dim TransType As String
	Dim nad As String
	
	''' <summary>
	''' Walk-in mode: shows the chosen active room's existing charges from column index 5 and the
	''' total after adding lblTP. When the field is numeric, the late-bound addition converts the
	''' label text, so 150 and "45" give 195.
	''' </summary>
	Private Sub cboRoomNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRoomNo.SelectedIndexChanged
		
		Call check_RS()
		rs.Open("select * from room_transaction where status<>1 and room_no = '" & Replace(cboRoomNo.Text, "'", "''") & "'", Cnn)
		tot.Text = rs.Fields(5).Value
		totcharj = rs.Fields(5).Value + lblTP.Text
		totalcharj.Text = totcharj
		Command1.Enabled = True
	End Sub
	
	''' <summary>
	''' Guest mode uses the same calculation as cboRoomNo, for the room picked in Combo1.
	''' </summary>
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		
		Call check_RS()
		rs.Open("select * from room_transaction where status<>1 and room_no = '" & Replace(Combo1.Text, "'", "''") & "'", Cnn)
		tot.Text = rs.Fields(5).Value
		totcharj = rs.Fields(5).Value + lblTP.Text
		totalcharj.Text = totcharj
		Command1.Enabled = True
	End Sub
	
	
	''' <summary>
	''' Each branch records the bar bill and then closes both this form and frmBar. Payment writes a
	''' payment row keyed by lblORNo. The two charge branches insert charge number c and overwrite
	''' the room's total_charges with totalcharj.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If bar = "payment" Then
            Call check_RStemp()
            rstemp.Open("select * from payment", Cnn)
            Cnn.Execute("INSERT INTO payment (OR_no, trans_code, trans_no, date_paid, total) VALUES (" & lblORNo.Text & ", '" & Label12.Text & "', '" & Label11.Text & "', '" & lbldate.Text & "', '" & lblTP.Text & "')")
            Close()
            frmBar.Close()
        ElseIf bar = "charge" Then
            ' Without a room there is nothing to charge, so the button is switched off instead of
            ' saving.
            If Combo1.Text = "" Then
                Command1.Enabled = False
            Else
                Call check_RS()
                rs.Open("select * from charges", Cnn)
                Cnn.Execute("INSERT INTO charges (charge_no, room_trans_no, trans_code, trans_no, amount, charge_date) VALUES (" & c & ", '" & lblGNo.Text & "', '" & Label12.Text & "', '" & Label11.Text & "', '" & lblTP.Text & "', '" & lbldate.Text & "')")
                Call check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                Cnn.Execute("update room_transaction set total_charges = " & totalcharj.Text & " where status<>1 and room_no = '" & Replace(Combo1.Text, "'", "''") & "'")
                Close()
                frmBar.Close()
            End If
        ElseIf bar = "c" Then
            ' A walk-in charge needs a reference name. The charge row has no guest link, so this
            ' name identifies who charged it.
            If txtName.Text = "" Then
                MsgBox("Please enter the Reference Name of the person who charges...", MsgBoxStyle.Information, "4LODGE")
                Command1.Enabled = False
            Else
                Call check_RS()
                rs.Open("select * from charges", Cnn)
                Cnn.Execute("INSERT INTO charges (charge_no, room_trans_no, trans_code, trans_no, reference_name, amount, charge_date) VALUES (" & c & ", '" & lblGNo.Text & "', '" & Label12.Text & "', '" & Label11.Text & "' , '" & Replace(txtName.Text, "'", "''") & "', '" & lblTP.Text & "', '" & lbldate.Text & "')")
                Call check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                Cnn.Execute("update room_transaction set total_charges = " & totalcharj.Text & " where status<>1 and room_no = '" & Replace(cboRoomNo.Text, "'", "''") & "'")
                Close()
                frmBar.Close()
            End If
        End If
        rs.Requery(1)
	End Sub

    ''' <summary>
    ''' Detail rows are deleted before the bar header, so no detail row is left for a removed
    ''' transaction. frmBar is then reset to an empty, cancelled state.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim response As Short
        response = MsgBox("Are you sure do you want to cancel this transaction, All details will be deleted. ", MsgBoxStyle.YesNo)
        If response = MsgBoxResult.Yes Then
            Cnn.Execute("delete from bar_details where bar_trans_no = " & txtsearch.Text)
            Cnn.Execute("delete from bar where bar_trans_no = " & txtsearch.Text)
            rs.Requery()
            Close()
            frmBar.Command1.Text = "<< Cancel <<"
            frmBar.cboGuestType.Visible = True
            frmBar.lvtran.ListItems.Clear()
            frmBar.Label8.Text = ""
            frmBar.amount = 0
            frmBar.TotalAmount = 0
        End If
    End Sub

    Private Sub Bar2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        TransType = "Bar"
        ' Month and day only, e.g. 7 March gives "0307". This becomes the prefix of the receipt
        ' number.
        datenow = VB6.Format(Today, "mmdd")
        ar = 0
        tp = 0
        Change = 0
        totcharj = 0
        Call check_RS()
        rs.Open("Select * from bar_details where bar_trans_no = " & Val(txtsearch.Text), Cnn)
        Call fill2()
        ' Searches for a free charge number. If the charges table is empty, c stays 1. Otherwise
        ' it counts up from 2 until no row has that charge_no. Charges 2 and 3 give c = 4, and
        ' charges 1 and 3 give c = 2.
        c = 1
        Call check_RS2()
        rs2.Open("select * from charges", Cnn)
        Do Until rs2.RecordCount = 0
            Call check_RS2()
            c = c + 1
            rs2.Open("select * from charges where charge_no = " & c, Cnn)
        Loop
        lblChargeNo.Text = c
        Call check_RS()
        rs.Open("select * from transaction_type", Cnn)
        ' Finds the "Bar" transaction type and copies its code. MoveLast then MoveNext pushes the
        ' cursor to EOF, which ends the loop after the first match.
        Do Until rs.EOF
            If TransType = rs.Fields("Description").Value Then
                Label12.Text = rs.Fields("trans_code").Value
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        Loop
        ' Payment is the default mode when the form opens.
        Option1.Checked = True
        lbldate.Text = Today
        bar = "payment"
        ' The receipt number takes the transaction code, which is known only from here on.
        lblORNo.Text = datenow & Label11.Text & Label12.Text
    End Sub

    ''' <summary>
    ''' Writes one list row per record, using the first four fields. n tracks the 1-based index of
    ''' the row just added.
    ''' </summary>
    Private Sub fill22()
        Dim n As Short
        Dim lvtran As Object
        lvtran.ListItems.Clear()
        lvtran.Refresh()
        n = 1
        Do While rs.EOF = False
            lvtran.Refresh()
            lvtran.ListItems.Add()
            lvtran.ListItems(n).Text = rs.Fields(0).Value
            lvtran.ListItems(n).SubItems(1) = rs.Fields(1).Value
            lvtran.ListItems(n).SubItems(2) = rs.Fields(2).Value
            lvtran.ListItems(n).SubItems(3) = rs.Fields(3).Value
            n = n + 1
            rs.MoveNext()
        Loop
    End Sub
	
	
	
	''' <summary>
	''' Payment needs no room, so both room lists are cleared and the button is enabled at once.
	''' </summary>
	Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
		If eventSender.Checked Then
			
			bar = "payment"
			Frame1.Visible = True
			Combo1.Items.Clear()
			cboRoomNo.Items.Clear()
			Command1.Enabled = True
			txtName.Text = ""
		End If
	End Sub
	
	''' <summary>
	''' Lists the active rooms (status&lt;&gt;1) of the guest in txtGID. Combo1 ends up showing the
	''' last room listed, and that room's charge total is loaded straight away.
	''' </summary>
	Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
		If eventSender.Checked Then
			
			bar = "charge"
			Frame4.Visible = True
			Frame1.Visible = False
			Dim chk As Object = True
			Call check_RS1()
			rs1.Open("select * from room_transaction where guest_id = " & txtGID.Text & " and status<>1", Cnn)
			Do Until rs1.EOF
				Combo1.Items.Add(rs1.Fields(3).Value)
				Combo1.Text = rs1.Fields(3).Value
				rs1.MoveNext()
			Loop 
			cboRoomNo.Items.Clear()
			Command1.Enabled = True
			Call check_RS()
			rs.Open("select * from room_transaction where status<>1 and room_no = '" & Replace(Combo1.Text, "'", "''") & "'", Cnn)
			' The guest has no active room, so there is no total to show.
			If rs.RecordCount = 0 Then Exit Sub
			tot.Text = rs.Fields(5).Value
			totcharj = rs.Fields(5).Value + lblTP.Text
			totalcharj.Text = totcharj
			Command1.Enabled = True
		End If
	End Sub
	''' <summary>
	''' Walk-in mode lists every active room. The room list and the button stay disabled until
	''' txtName_TextChanged sees a name.
	''' </summary>
	Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
		If eventSender.Checked Then
			
			bar = "c"
			Frame2.Visible = True
			Frame1.Visible = False
			Frame4.Visible = False
			Call check_RS1()
			rs1.Open("select * from room_transaction where status<>1", Cnn)
			Do Until rs1.EOF
				cboRoomNo.Items.Add(rs1.Fields(3).Value)
				rs1.MoveNext()
			Loop 
			Combo1.Items.Clear()
			Command1.Enabled = False
			cboRoomNo.Enabled = False
			
		End If
	End Sub

    ''' <summary>
    ''' Answering No saves the charge under the typed name and sets the room's charges to
    ''' totalcharj. Answering Yes skips saving and goes straight to requery and close.
    ''' </summary>
    Private Sub Toolbar2_ButtonClick(ByVal Button As MSComctlLib.Button)
        Dim Toolbar2 As Object
        If MsgBox("Would you like to add another charge to the same room? ", MsgBoxStyle.YesNo, "Extra Charges") = MsgBoxResult.No Then
            If txtName.Text = "" Then
                MsgBox("Please enter the name of the person who charges...", MsgBoxStyle.Information, "4LODGE")
                Toolbar2.Buttons(2).Enabled = False
            Else
                Call check_RS()
                rs.Open("select * from charges", Cnn)
                Cnn.Execute("INSERT INTO charges (charge_no, charge_date, guest_no, trans_type, amount, name) VALUES (" & c & ", '" & lbldate.Text & "', '" & Label10.Text & "', '" & Label7.Text & "', '" & lblTP.Text & "', '" & Replace(txtName.Text, "'", "''") & "')")
                Call check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                Cnn.Execute("update room_transaction set charges = " & totalcharj.Text & " where room_no = '" & lblroomno.Text & "'")
            End If
        End If
        rs.Requery(1)
        Close()
    End Sub
	
	Private Sub txtGID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGID.TextChanged
		' A walk-in (the designer's text) has no guest row to show.
		If Not IsNumeric(txtGID.Text) Then Exit Sub
		Call check_RStemp()
		rstemp.Open("select * from guest where guest_id = " & txtGID.Text, Cnn)
		' Builds the display name as "field1, field2 field3." from the guest row.
		If rstemp.RecordCount > 0 Then Label4.Text = rstemp.Fields(1).Value & ", " & rstemp.Fields(2).Value & " " & rstemp.Fields(3).Value & "."
	End Sub
	
	Private Sub txtName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtName.TextChanged
		' Treats an empty box, or one, two, three or five spaces, as no name. Blanking the room
		' and disabling Command1 means a walk-in charge cannot be saved without a name.
		If txtName.Text = "" Or txtName.Text = " " Or txtName.Text = "  " Or txtName.Text = "   " Or txtName.Text = "     " Then
			cboRoomNo.Enabled = False
			Command1.Enabled = False
			cboRoomNo.Text = ""
		Else
			cboRoomNo.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Loads the bar transaction typed in the box. Its total, room transaction number and
	''' transaction number come from the bar row, and the receipt number is rebuilt as date +
	''' transaction number + code. Any error, such as reading a field when the room query returns no
	''' row, ends the handler silently.
	''' </summary>
	Private Sub txtsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtsearch.TextChanged
		On Error GoTo ErrHandler
		
		If txtsearch.Text = "" Or rs.RecordCount = 0 Then
			Call check_RS()
			rs.Open("select * from bar_details", Cnn)
			Call fill2()
		Else
			Call check_RS()
			rs.Open("select * from bar_details where bar_trans_no = " & txtsearch.Text,  Cnn)
			Call fill2()
			Call check_RS1()
			rs1.Open("select * from bar where bar_trans_no = " & txtsearch.Text, Cnn)
			If rs1.RecordCount <> 0 Then
				lblTP.Text = rs1.Fields(3).Value
				lblGNo.Text = rs1.Fields(1).Value
				Label11.Text = rs1.Fields(0).Value
				lblORNo.Text = datenow & rs1.Fields(0).Value & Label12.Text
				
				' A room transaction number of "0" marks a walk-in, so only the walk-in charge
				' option is allowed. Otherwise only the guest charge option is.
				If lblGNo.Text = "0" Then
					Option2.Enabled = False
					Option3.Enabled = True
				Else
					Option2.Enabled = True
					Option3.Enabled = False
				End If
				
				Call check_RS2()
				rs2.Open("select * from room_transaction where room_trans_no = " & lblGNo.Text,  Cnn)
				' Setting txtGID fires txtGID_TextChanged, which fills in the guest's name.
				txtGID.Text = rs2.Fields(2).Value
				
				Dim rnoc As Object = rs2.Fields(3).Value
			End If
		End If
		
		Exit Sub
		
ErrHandler: 
	End Sub

    Private Sub fill2()
        FillLines(lvtran)
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' A negative result means no line was voided, and the totals stay as they are. Otherwise s
        ' is the new bill total.
        Dim s As Decimal = VoidSelectedLine(lvtran, "bar", "bar_details", "bar_trans_no", "liquor_no", Val(txtsearch.Text))
        If s < 0 Then Exit Sub
        lblTP.Text = s
        frmBar.TotalAmount = s
        ' The room total is recomputed from the shown charges, e.g. tot 150 and s 30 give 180.
        totcharj = Val(tot.Text) + s
        totalcharj.Text = totcharj
    End Sub

    ''' <summary>
    ''' Double-clicking a line voids it the same way as Command3.
    ''' </summary>
    Private Sub lvtran_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Command3_Click(Command3, New System.EventArgs())
    End Sub
End Class
