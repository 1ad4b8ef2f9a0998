Option Strict Off
Option Explicit On
''' <summary>
''' Maintain Terminals (menu action frmposlist): the workstations of table Terminals (view POS) with
''' their name, address (computer name or IP), float and disabled flag. Registration codes are not
''' edited here.
''' </summary>
Friend Class frmPOSlist
    Inherits System.Windows.Forms.Form

    Private Sub frmPOSlist_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadTerminals()
    End Sub

    Private Sub LoadTerminals()
        Dim rsPOS As ADODB.Recordset
        Dim dt As New DataTable("Terminals")
        dt.Columns.Add("POS_CID", GetType(Integer))
        dt.Columns.Add("POS_Name", GetType(String))
        dt.Columns.Add("POS_IPAddress", GetType(String))
        dt.Columns.Add("POS_Float", GetType(Decimal))
        dt.Columns.Add("POS_Disabled", GetType(Boolean))
        dt.Columns("POS_Float").DefaultValue = 0
        dt.Columns("POS_Disabled").DefaultValue = False
        rsPOS = getRSL("SELECT POS_CID, POS_Name, POS_IPAddress, POS_Float, POS_Disabled FROM Terminals ORDER BY POS_CID")
        Do While Not rsPOS.EOF
            dt.Rows.Add(rsPOS.Fields("POS_CID").Value, rsPOS.Fields("POS_Name").Value, rsPOS.Fields("POS_IPAddress").Value, IIf(IsDBNull(rsPOS.Fields("POS_Float").Value), 0, rsPOS.Fields("POS_Float").Value), CBool(rsPOS.Fields("POS_Disabled").Value))
            rsPOS.MoveNext()
        Loop
        dt.AcceptChanges()
        TableToGrid(grdTerminals, dt)
        grdTerminals.Columns("POS_CID").Visible = False
        grdTerminals.Columns("POS_Name").HeaderText = "Terminal"
        grdTerminals.Columns("POS_IPAddress").HeaderText = "Computer name / IP"
        grdTerminals.Columns("POS_Float").HeaderText = "Float"
        grdTerminals.Columns("POS_Disabled").HeaderText = "Disabled"
    End Sub

    ''' <summary>
    ''' Updates the changed terminals by POS_CID and inserts the new ones.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim dt As DataTable
        Dim dr As DataRow
        Dim cmd As ADODB.Command
        Try
            dt = GridToTable(grdTerminals)
            For Each dr In dt.Rows
                If dr.RowState = DataRowState.Added Or dr.RowState = DataRowState.Modified Then
                    cmd = New ADODB.Command
                    cmd.ActiveConnection = Cnn
                    If dr.RowState = DataRowState.Added Then
                        cmd.CommandText = "INSERT INTO Terminals (POS_Name, POS_IPAddress, POS_Float, POS_Disabled) VALUES (?, ?, ?, ?)"
                    Else
                        cmd.CommandText = "UPDATE Terminals SET POS_Name = ?, POS_IPAddress = ?, POS_Float = ?, POS_Disabled = ? WHERE POS_CID = ?"
                    End If
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 50, dr("POS_Name") & ""))
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 100, dr("POS_IPAddress") & ""))
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, , IIf(IsDBNull(dr("POS_Float")), 0, dr("POS_Float"))))
                    cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , IIf(dr("POS_Disabled") = True, 1, 0)))
                    If dr.RowState = DataRowState.Modified Then
                        cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , dr("POS_CID")))
                    End If
                    cmd.Execute()
                End If
            Next
            LoadTerminals()
            MsgBox("Terminals saved.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
            Call WriteLog("An error occured_frmPOSlist_cmdSave_Click" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the terminal form for the selected terminal, where its voucher is registered with the
    ''' licence cloud.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRegister.Click
        If grdTerminals.CurrentRow Is Nothing OrElse grdTerminals.CurrentRow.IsNewRow Then Exit Sub
        frmPOS.txtPOSName.Text = grdTerminals.CurrentRow.Cells("POS_Name").Value & ""
        frmPOS.ShowDialog(Me)
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
