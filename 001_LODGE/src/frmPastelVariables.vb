Option Strict Off
Option Explicit On
''' <summary>
''' Maintain Pastel Details (menu action frmpastelvariables): the rows of PastelDescription that the
''' Pastel export (Module1.ExportToCSVFile) writes to the accounting CSV file, one column per CSV
''' field.
''' </summary>
Friend Class frmPastelVariables
    Inherits System.Windows.Forms.Form

    Private Const PastelColumns As String = "Period,PastelDate,GDC,AccountNumber,Reference,Decription1,Amount,[Tax Type],[Tax Amount],[OpenItemType],[CostCode],[ContractAccount],[Exchange Rate],[Bank ExchangeRate],[Batch ID],[Discount TaxType],[Discount Amount],[HomeAmount]"

    ''' <summary>
    ''' Loads the rows and shows the form. The menu passes 0: no row is picked out.
    ''' </summary>
    Public Sub loadItem(ByVal id As Integer)
        Dim rsPastel As ADODB.Recordset
        Dim dt As New DataTable("PastelDescription")
        Dim i As Integer
        Dim values() As Object
        rsPastel = getRSL("SELECT " & PastelColumns & " FROM PastelDescription")
        For i = 0 To rsPastel.Fields.Count - 1
            dt.Columns.Add(rsPastel.Fields(i).Name, GetType(String))
        Next i
        Do While Not rsPastel.EOF
            ReDim values(rsPastel.Fields.Count - 1)
            For i = 0 To rsPastel.Fields.Count - 1
                If IsDBNull(rsPastel.Fields(i).Value) Then
                    values(i) = DBNull.Value
                ElseIf rsPastel.Fields(i).Type = 135 Then
                    values(i) = Format(rsPastel.Fields(i).Value, "yyyy/MM/dd")
                Else
                    values(i) = CStr(rsPastel.Fields(i).Value)
                End If
            Next i
            dt.Rows.Add(values)
            rsPastel.MoveNext()
        Loop
        TableToGrid(grdPastel, dt)
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the rows back: the table is emptied and every row is inserted again; an empty cell is
    ''' stored as NULL (CostCode as 0).
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim dt As DataTable
        Dim dr As DataRow
        Dim cmd As ADODB.Command
        Dim i As Integer
        Dim sMarks As String = ""
        Try
            dt = GridToTable(grdPastel)
            For i = 0 To dt.Columns.Count - 1
                sMarks = sMarks & IIf(i = 0, "?", ", ?")
            Next i
            Cnn.Execute("DELETE FROM PastelDescription")
            For Each dr In dt.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    cmd = New ADODB.Command
                    cmd.ActiveConnection = Cnn
                    cmd.CommandText = "INSERT INTO PastelDescription (" & PastelColumns & ") VALUES (" & sMarks & ")"
                    For i = 0 To dt.Columns.Count - 1
                        If Trim(dr(i) & "") = "" Then
                            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 1, IIf(dt.Columns(i).ColumnName = "CostCode", "0", DBNull.Value)))
                        Else
                            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(dr(i)), dr(i)))
                        End If
                    Next i
                    cmd.Execute()
                End If
            Next
            MsgBox("Pastel details saved.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message)
            Call WriteLog("An error occured_frmPastelVariables_cmdSave_Click" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
