Option Strict Off
Option Explicit On
''' <summary>
''' Maintain Denominations (menu action frmfloatlister): the coins and notes of table [float] that
''' the cash-up counts. Float_Unit is the value in cents, Float_Pack the pieces per bundle or roll,
''' Float_Type ticked for a note, Float_Disabled ticked to leave it out of the cash-up.
''' </summary>
Friend Class frmFloatLister
    Inherits System.Windows.Forms.Form

    Private Sub frmFloatLister_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rsFloat As ADODB.Recordset
        Dim dt As New DataTable("float")
        dt.Columns.Add("Float_Unit", GetType(Integer))
        dt.Columns.Add("Float_Pack", GetType(Integer))
        dt.Columns.Add("Float_Name", GetType(String))
        dt.Columns.Add("Float_Type", GetType(Boolean))
        dt.Columns.Add("Float_Disabled", GetType(Boolean))
        dt.Columns("Float_Pack").DefaultValue = 1
        dt.Columns("Float_Type").DefaultValue = False
        dt.Columns("Float_Disabled").DefaultValue = False
        rsFloat = getRSL("SELECT Float_Unit, Float_Pack, Float_Name, Float_Type, Float_Disabled FROM [float] ORDER BY Float_Type DESC, Float_Unit DESC")
        Do While Not rsFloat.EOF
            dt.Rows.Add(rsFloat.Fields("Float_Unit").Value, rsFloat.Fields("Float_Pack").Value, rsFloat.Fields("Float_Name").Value, CBool(rsFloat.Fields("Float_Type").Value), CBool(rsFloat.Fields("Float_Disabled").Value))
            rsFloat.MoveNext()
        Loop
        TableToGrid(grdFloat, dt)
        grdFloat.Columns("Float_Unit").HeaderText = "Value (cents)"
        grdFloat.Columns("Float_Pack").HeaderText = "Pack"
        grdFloat.Columns("Float_Name").HeaderText = "Name"
        grdFloat.Columns("Float_Type").HeaderText = "Note"
        grdFloat.Columns("Float_Disabled").HeaderText = "Disabled"
    End Sub

    ''' <summary>
    ''' Writes the list back: the table is emptied and every row with a value is inserted again.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim dt As DataTable
        Dim dr As DataRow
        Dim cmd As ADODB.Command
        Try
            dt = GridToTable(grdFloat)
            Cnn.Execute("DELETE FROM [float]")
            For Each dr In dt.Rows
                If dr.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(dr("Float_Unit")) Then
                    cmd = New ADODB.Command
                    cmd.ActiveConnection = Cnn
                    cmd.CommandText = "INSERT INTO [float] (Float_Unit, Float_Pack, Float_Name, Float_Type, Float_Disabled) VALUES (?, ?, ?, ?, ?)"
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , dr("Float_Unit")))
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , IIf(IsDBNull(dr("Float_Pack")), 1, dr("Float_Pack"))))
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 50, dr("Float_Name") & ""))
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , IIf(dr("Float_Type") = True, 1, 0)))
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , IIf(dr("Float_Disabled") = True, 1, 0)))
                    cmd.Execute()
                End If
            Next
            MsgBox("Denominations saved.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
            Call WriteLog("An error occured_frmFloatLister_cmdSave_Click" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
