' Manages three lookup tables (function, setup and engineering), each shown in its own list view
' with a key column and one value column. fillFunction, fillSetup and fillEng reload a list from
' its table, and Load calls all three. Double-clicking a row, or pressing that table's Edit
' button, copies the row into its edit dialog. Each table has its own button handler, which
' dispatches on the button's Tag to add, edit, delete or close. Before a dialog opens, its public
' mode flag is set to "add" or "edit".
Imports ADODB
Friend Class frmOthers
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public mode flags, each set just before its dialog opens: berg for FunctionData, ron for
    ''' SetupData and nad for EngData.
    ''' </summary>
    Public berg, ron, nad As String
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the lists in this order: engineering into lvE, function into lvF, then setup into lvS.
    ''' </summary>
    Private Sub frmOthers_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        check_RS2()
        rs2.Open("select * from engineering order by eng_no asc", Cnn)
        fillEng()
        check_RS()
        rs.Open("select * from [function] order by function_no asc", Cnn)
        fillFunction()
        check_RS1()
        rs1.Open("select * from setup order by setup_no asc", Cnn)
        fillSetup()
    End Sub
    ''' <summary>
    ''' Reopens rs on the function table ordered by function_no and rebuilds lvF. Clearing the list
    ''' first means calling this again after a delete leaves no duplicate rows.
    ''' </summary>
    Sub fillFunction()
        check_RS()
        rs.Open("select * from [function] order by function_no asc", Cnn)
        lvF.ListItems.Clear()
        Do While rs.EOF = False
            lst = lvF.ListItems.Add(, , rs.Fields.Item(0))
            ' The loop runs once, for i = 1. Field 0 becomes the row's text and field 1 its first
            ' subitem, so a record with two fields shows as a key followed by one value column.
            For i As Short = 1 To 1
                lst.SubItems(i) = rs.Fields.Item(i).Value
            Next
            rs.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' Does the same as fillFunction for the setup table, using rs1 and lvS, ordered by setup_no.
    ''' </summary>
    Sub fillSetup()
        check_RS1()
        rs1.Open("select * from setup order by setup_no asc", Cnn)
        lvS.ListItems.Clear()
        Do While rs1.EOF = False
            lst = lvS.ListItems.Add(, , rs1.Fields.Item(0))
            For i As Short = 1 To 1
                lst.SubItems(i) = rs1.Fields.Item(i).Value
            Next
            rs1.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' Does the same as fillFunction for the engineering table, using rs2 and lvE, ordered by
    ''' eng_no.
    ''' </summary>
    Sub fillEng()
        check_RS2()
        rs2.Open("select * from engineering order by eng_no asc", Cnn)
        lvE.ListItems.Clear()
        Do While rs2.EOF = False
            lst = lvE.ListItems.Add(, , rs2.Fields.Item(0))
            For i As Short = 1 To 1
                lst.SubItems(i) = rs2.Fields.Item(i).Value
            Next
            rs2.MoveNext()
        Loop
    End Sub
    Private Sub Label1_Click()
        Me.Dispose()
    End Sub
    Private Sub Label2_Click()
        Me.Dispose()
    End Sub
    Private Sub Label3_Click()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the selected row's key and value into EngData fields 0 and 1, then shows the dialog
    ''' modally, owned by frmMain. If no row is selected, SelectedItem is Nothing, so the exception
    ''' is logged and no dialog opens.
    ''' </summary>
    Private Sub lvE_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvE.DblClick
        Try
            nad = "edit"
            EngData.data(0).Text = lvE.SelectedItem.Text
            ' The key field is locked because the key identifies the record, and the delete
            ' handler also matches on it.
            EngData.data(0).ReadOnly = True
            For a As Short = 1 To 1
                EngData.data(a).Text = lvE.SelectedItem(a)
            Next
            EngData.ShowDialog(frmMain)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmOthers_lvE_DblClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like lvE_DblClick, but for lvF and FunctionData, and it sets berg.
    ''' </summary>
    Private Sub lvF_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvF.DblClick
        Try
            berg = "edit"
            FunctionData.data(0).Text = lvF.SelectedItem.Text
            FunctionData.data(0).ReadOnly = True
            For a As Short = 1 To 1
                FunctionData.data(a).Text = lvF.SelectedItem(a)
            Next
            FunctionData.ShowDialog(frmMain)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmOthers_lvF_DblClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like lvE_DblClick, but for lvS and SetupData, and it sets ron.
    ''' </summary>
    Private Sub lvS_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvS.DblClick
        Try
            ron = "edit"
            SetupData.data(0).Text = lvS.SelectedItem.Text
            SetupData.data(0).ReadOnly = True
            For a As Short = 1 To 1
                SetupData.data(a).Text = lvS.SelectedItem(a)
            Next
            SetupData.ShowDialog(frmMain)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmOthers_lvS_DblClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Handles all four function-table buttons and picks the action by comparing sender.Tag with
    ''' "Add", "Edit", "Trash" or "Close". A Tag that matches none of these does nothing. Edit
    ''' reuses the double-click handler, so the same no-selection rule applies.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, BtnEdit.Click, BtnAdd.Click, Btndelete.Click
        Try
            Select Case sender.Tag
                Case "Add"
                    berg = "add"
                    FunctionData.ShowDialog(frmMain)
                Case "Edit"
                    lvF_DblClick(lvF, New System.EventArgs())
                Case "Trash"
                    ' The prompt names the row by its second column, but the delete matches the
                    ' key text in the first column. The key is passed as a 255-character
                    ' adVarWChar parameter, so it is never written into the SQL text.
                    If MsgBox("Are you sure do you want to delete " & lvF.SelectedItem(1), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim cmd As New ADODB.Command
                        cmd.ActiveConnection = Cnn
                        cmd.CommandText = "delete from [function] where function_no = ?"
                        cmd.Parameters.Append(cmd.CreateParameter("function_no", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, lvF.SelectedItem.Text))
                        cmd.Execute()
                        ' After the delete, the recordset is requeried and the list rebuilt, so
                        ' the removed row disappears at once.
                        rs.Requery(1)
                        fillFunction()
                    End If
                Case "Close"
                    Me.Dispose()
            End Select
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmOthers_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works like the function-table handler, but for the setup table, with ron, SetupData, lvS and
    ''' rs1.
    ''' </summary>
    Private Sub BtnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose2.Click, BtnEdit2.Click, BtnAdd2.Click, Btndelete2.Click
        Try
            Select Case sender.Tag
                Case "Add"
                    ron = "add"
                    SetupData.ShowDialog(frmMain)
                Case "Edit"
                    lvS_DblClick(lvS, New System.EventArgs())
                Case "Trash"
                    If MsgBox("Are you sure do you want to delete " & lvS.SelectedItem(1), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim cmd As New ADODB.Command
                        cmd.ActiveConnection = Cnn
                        cmd.CommandText = "delete from setup where setup_no = ?"
                        cmd.Parameters.Append(cmd.CreateParameter("setup_no", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, lvS.SelectedItem.Text))
                        cmd.Execute()
                        rs1.Requery(1)
                        fillSetup()
                    End If
                Case "Close"
                    Me.Dispose()
            End Select
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmOthers_Toolbar2_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works like the function-table handler, but for the engineering table, with nad, EngData, lvE
    ''' and rs2.
    ''' </summary>
    Private Sub BtnAdd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose3.Click, BtnEdit3.Click, BtnAdd3.Click, Btndelete3.Click
        Try
            Select Case sender.Tag
                Case "Add"
                    nad = "add"
                    EngData.ShowDialog(frmMain)
                Case "Edit"
                    lvE_DblClick(lvE, New System.EventArgs())
                Case "Trash"
                    If MsgBox("Are you sure do you want to delete " & lvE.SelectedItem(1), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim cmd As New ADODB.Command
                        cmd.ActiveConnection = Cnn
                        cmd.CommandText = "delete from engineering where eng_no = ?"
                        cmd.Parameters.Append(cmd.CreateParameter("eng_no", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, lvE.SelectedItem.Text))
                        cmd.Execute()
                        rs2.Requery(1)
                        fillEng()
                    End If
                Case "Close"
                    Me.Dispose()
            End Select
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmOthers_Toolbar3_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub
End Class
