''' <summary>
''' What the reservation and check-in forms (Reservation_NEW, EditReservation_NEW, frmCheckin_NEW,
''' frmEditCheckin_NEW) do alike: clear the split tender and list the nationalities when they open,
''' show the room's type and the rate the booking holds, and print the summary.
''' </summary>
Module modRoomForms

    ''' <summary>No split tender of an earlier booking carries over into this one.</summary>
    Public Sub ClearSplitTender()
        g_SplitCash = 0
        g_SplitDebit = 0
        g_SplitCheque = 0
        g_SplitCredit = 0
    End Sub

    ''' <summary>The nationalities list: every country by name.</summary>
    Public Sub FillNationalities(ByVal cmbNational As ComboBox)
        cmbNational.Items.Clear()
        check_RS2()
        rs2.Open("select * from country order by cName", Cnn)
        While Not rs2.EOF
            cmbNational.Items.Add(rs2.Fields("cName").Value)
            rs2.MoveNext()
        End While
    End Sub

    ''' <summary>
    ''' Shows the type of room roomNo on lblType and, on lblRate, the rate booking transNo holds in
    ''' rateTable (its number in keyColumn): "description  @  amount" with the rate's id as Tag, or
    ''' "UNKNOWN" when it holds none.
    ''' </summary>
    Public Sub ShowRoomRate(ByVal roomNo As String, ByVal transNo As String, ByVal rateTable As String, ByVal keyColumn As String, ByVal lblType As Label, ByVal lblRate As Label)
        check_RStemp()
        rstemp.Open(TextCommand("select room_type.typeDesc from room inner join room_type on room.typeID = room_type.typeID where room.room_no = ?", roomNo))
        lblType.Text = If(rstemp.RecordCount = 0, "", rstemp.Fields("typeDesc").Value & "")
        check_RStemp()
        rstemp.Open(TextCommand("select rateID, rateDesc, rateWDay1Adult from " & rateTable & " where " & keyColumn & " = ?", transNo))
        If rstemp.RecordCount <> 0 Then
            lblRate.Text = rstemp.Fields("rateDesc").Value & "  @  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
            lblRate.Tag = rstemp.Fields("rateID").Value
        Else
            lblRate.Text = "UNKNOWN"
        End If
    End Sub

    ''' <summary>A text command on Cnn with one text parameter for its one ? marker.</summary>
    Public Function TextCommand(ByVal sql As String, ByVal value As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        ' A variable-length parameter needs a size above zero, so an empty value still gets size 1.
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(value)), value))
        Return cmd
    End Function

    ''' <summary>Prints the summary as the form shows it.</summary>
    Public Sub PrintSummary(ByVal form As Form)
        Dim PrintForm1 As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
        PrintForm1.Form = form
        PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        PrintForm1.Print()
    End Sub

End Module
