' Loads rows from the guest table into the list view l, lets the user pick one into the edit
' labels, and switches the guest and reservation panels between display and edit mode. fillg and
' rsFILTER both open the shared recordset rs on Cnn after calling check_RS. The list is then
' rebuilt from rs, using column 0 as the item text and columns 1 to 12 as subitems. A double-click
' copies selected subitems into the edit labels, and finishing the guest edit copies them to the
' display labels. Each Edit handler shows its frame and hides its own button, and the matching
' Done handler reverses both.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmGuestInfo
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Creates the form on first use and again whenever the held instance has been disposed.
	''' m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmGuestInfo
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmGuestInfo()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmGuestInfo)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	''' <summary>
	''' Lists every guest row with no filter. Because subitems 1 to 12 are read by index, the guest
	''' table needs at least 13 columns.
	''' </summary>
	Sub fillg()
        Dim it As Short
        Call check_RS()
        rs.Open("select  * from guest", Cnn)
        With l.ListItems
            .Clear()
            Do While rs.EOF = False
                lst = .Add(, , rs(0).Value)
                For it = 1 To 12
                    ' Null fields become empty strings, so a blank subitem can mean either null or
                    ' empty text.
                    lst(it) = IIf(IsDBNull(rs(it).Value), "", rs(it).Value)
                Next
                rs.MoveNext()
            Loop
        End With
	End Sub
	Private Sub cmdEdit_Click()

	End Sub
    Private Sub cmdDoneEditingGuest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDoneEditingGuest.Click
        ' This copies the edit boxes back into the display labels, the reverse of
        ' cmdEditGuest_Click, and saves the guest picked (SaveGuestChange).
        framGuestInfor.Visible = False
        lblGuestID.Text = lblGuestCode.Text
        lblFName.Text = lblGuestFirstName.Text
        lblLName.Text = lblGuestLastName.Text
        lblCell.Text = lblGuestCell.Text
        lblFax.Text = lblGuestFax.Text
        lblTel.Text = lblGuestTelephone.Text
        lblEmail.Text = lblGuestEmail.Text
        lblAdd.Text = lblGuestAddress.Text
        cmdEditGuest.Visible = True
        SaveGuestChange()
    End Sub
    Private Sub cmdDoneEditingReservation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDoneEditingReservation.Click
        framReservation.Visible = False
        cmdEditReservation.Visible = True
    End Sub
    Private Sub cmdEditGuest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditGuest.Click
        framGuestInfor.Visible = True
        lblGuestCode.Text = lblGuestID.Text
        lblGuestFirstName.Text = lblFName.Text
        lblGuestLastName.Text = lblLName.Text
        lblGuestCell.Text = lblCell.Text
        lblGuestFax.Text = lblFax.Text
        lblGuestTelephone.Text = lblTel.Text
        lblGuestEmail.Text = lblEmail.Text
        lblGuestAddress.Text = lblAdd.Text
        cmdEditGuest.Visible = False
    End Sub
    Private Sub cmdEditReservation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEditReservation.Click
        framReservation.Visible = True
        cmdEditReservation.Visible = False
    End Sub
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Frame3 holds the list, so it is filled before it is shown. Command2 and a double-click on l
    ''' hide it again.
    ''' </summary>
    Private Sub cmdGuestCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGuestCode.Click
        fillg()
        Frame3.Visible = True
    End Sub
    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        rsFILTER()
    End Sub
    ''' <summary>
    ''' FLD1 and fld always hold the same column name; FLD1 goes into the WHERE clause and fld into
    ''' ORDER BY. With no selection the search falls back to index 0, guest_id. If txtsearch is
    ''' empty, neither branch runs and the list keeps its current contents.
    ''' </summary>
    Sub rsFILTER()
        Dim fld, FLD1 As Object
        If cmbsearch.SelectedIndex = -1 Then cmbsearch.SelectedIndex = 0
        Select Case cmbsearch.SelectedIndex
            Case 0
                FLD1 = "guest_id"
                fld = "guest_id"
            Case 1
                FLD1 = "last_name"
                fld = "last_name"
            Case 2
                FLD1 = "first_name"
                fld = "first_name"
            Case 3
                FLD1 = "mi"
                fld = "mi"
            Case 4
                FLD1 = "address"
                fld = "address"
            Case 5
                FLD1 = "age"
                fld = "age"
            Case 6
                FLD1 = "sex"
                fld = "sex"
            Case 7
                FLD1 = "nationality"
                fld = "nationality"
            Case 8
                FLD1 = "tel_no"
                fld = "tel_no"
            Case 9
                FLD1 = "company"
                fld = "company"
        End Select
        Dim ord As String
        ord = " asc"
        If FLD1 <> "guest_id" And txtsearch.Text <> "" Then
            Call check_RS()
            If chkE.CheckState = 0 Then
                ' Doubling single quotes keeps the text inside the SQL literal. For example, index
                ' 1 with "O'Neil" and chkE unchecked gives: where last_name like '%O''Neil%' order
                ' by last_name asc.
                rs.Open("Select * from guest where " & FLD1 & " like '%" & Replace(txtsearch.Text, "'", "''") & "%' order by " & fld & ord, Cnn)
            Else
                rs.Open("Select * from guest where " & FLD1 & " = '" & Replace(txtsearch.Text, "'", "''") & "' order by " & fld & ord, Cnn)
            End If
            fillf()
        ElseIf FLD1 = "guest_id" And txtsearch.Text <> "" Then
            ' guest_id is compared without quotes, so only numeric text is allowed through.
            ' Anything else returns here and leaves rs and the list untouched.
            If IsNumeric(txtsearch.Text) = False Then Exit Sub
            Call check_RS()
            If chkE.CheckState = 0 Then
                rs.Open("Select * from guest where " & FLD1 & " like " & txtsearch.Text & " order by " & fld & ord, Cnn)
            Else
                rs.Open("Select * from guest where " & FLD1 & " = " & txtsearch.Text & " order by " & fld & ord, Cnn)
            End If
            fillf()
        End If
    End Sub
    ''' <summary>
    ''' Repeats the loop from fillg but reads whatever rs the caller has already opened, so rs must
    ''' be open before this is called.
    ''' </summary>
    Sub fillf()
        Dim it As Short
        With l.ListItems
            .Clear()
            Do While rs.EOF = False
                lst = .Add(, , rs(0).Value)
                For it = 1 To 12
                    lst(it) = IIf(IsDBNull(rs(it).Value), "", rs(it).Value)
                Next
                rs.MoveNext()
            Loop
        End With
    End Sub
    Sub fill()
        Dim ListView1 As Object
        With ListView1.ListItems
            .Clear()
            Do While rs.EOF = False
                lst = .Add(, , rs(0).Value)
                Call check_RS1()
                ' Column 1 of each row is used as a typeID, and column 2 of the matching room_type
                ' row becomes subitem 1.
                rs1.Open("select * from room_type where typeID = " & rs(1).Value, Cnn)
                lst(1) = rs1(2).Value
                lst(2) = rs(2).Value
                rs.MoveNext()
            Loop
        End With
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Frame3.Visible = False
    End Sub
    ''' <summary>
    ''' Subitem n holds guest column n, so this takes 1 as last name, 2 as first name, 4 as address,
    ''' 8 as telephone, 10 as cell, 11 as fax and 12 as email. Column 0 is the item text and becomes
    ''' the guest code.
    ''' </summary>
    Private Sub l_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.DblClick
        With l.SelectedItem
            lblGuestCode.Text = .Text
            lblGuestFirstName.Text = .SubItems(2)
            lblGuestLastName.Text = .SubItems(1)
            lblGuestCell.Text = .SubItems(10)
            lblGuestFax.Text = .SubItems(11)
            lblGuestTelephone.Text = .SubItems(8)
            lblGuestEmail.Text = .SubItems(12)
            lblGuestAddress.Text = .SubItems(4)
        End With
        Frame3.Visible = False
    End Sub
	''' <summary>
	''' Any toolbar button closes the form, just as cmdExit does.
	''' </summary>
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
		Me.Close()
	End Sub
End Class
