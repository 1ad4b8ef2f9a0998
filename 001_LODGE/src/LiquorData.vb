' Windows form for entering or changing one drink record in the liquor table. Its text boxes, in
' the control array data, hold the number, description, quantity, price, selling price, reorder
' point and expiry date at indexes 0 through 6. The update button checks every field, then either
' inserts a row under a newly chosen number or updates the row whose number sits in data(0),
' choosing by the ron value on frmOthers2. Statements run as parameterized ADODB commands on the
' shared connection Cnn. Afterwards the shared recordset rs is requeried and frmOthers2.fillDrinks
' is called, so the calling form's list shows the change before this form closes.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient

Friend Class LiquorData
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As LiquorData
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns one shared form instance, building a new one when none exists or the last one was
    ''' disposed; the initializing flag is true only while that constructor runs.
    ''' </summary>
    Public Shared Property DefInstance() As LiquorData
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New LiquorData()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As LiquorData)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Public key As String
    Public d As Short

    Private Sub data_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles data.Enter
        Dim frmEdit As Object
        Dim Index As Short = data.GetIndex(eventSender)
        If Index = 7 Then
            data(0).Focus()
            frmEdit.ano = "edit"
            frmEdit.Show(1)
        Else
            ' Entering field 6 shows the dt1 date picker, whose Validated handler below writes the
            ' chosen date back into this field.
            If Index = 6 Then
                dt1.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on dt1's Validated event, not on each value change, copying the chosen date into the
    ''' expiry box and hiding the picker again.
    ''' </summary>
    Private Sub dt1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dt1.Validated
        data(6).Text = dt1.Value
        dt1.Visible = False
    End Sub

    Private Sub data_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles data.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = data.GetIndex(eventSender)
        ' Enter is turned into a Tab, so pressing it moves the user to the next field.
        If KeyAscii = 13 Then
            SendKeys.Send("{TAB}")
        End If
        ' KeyAscii is never altered in this handler, so only a null character is swallowed.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both buttons and tells them apart by Tag, "Cancel" or "Update"; any other
    ''' tag does nothing.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click, BtnUpdate.Click
        Dim i As Short
        Select Case sender.Tag
            Case "Cancel"
                Me.Close()
            Case "Update"
                i = 0
                ' All six required fields are checked for blanks first, in screen order, and the
                ' first empty one gets focus and stops the save.
                If data(1).Text = "" Then
                    MsgBox("Please enter the drinks description...", MsgBoxStyle.Information, "4LODGE")
                    data(1).Focus()
                    Exit Sub
                End If
                If data(2).Text = "" Then
                    MsgBox("Please enter the quantity...", MsgBoxStyle.Information, "4LODGE")
                    data(2).Focus()
                    Exit Sub
                End If
                If data(3).Text = "" Then
                    MsgBox("Please enter the price...", MsgBoxStyle.Information, "4LODGE")
                    data(3).Focus()
                    Exit Sub
                End If
                If data(4).Text = "" Then
                    MsgBox("Please enter the selling price...", MsgBoxStyle.Information, "4LODGE")
                    data(4).Focus()
                    Exit Sub
                End If
                If data(5).Text = "" Then
                    MsgBox("Please enter the reorder point...", MsgBoxStyle.Information, "4LODGE")
                    data(5).Focus()
                    Exit Sub
                End If
                If data(6).Text = "" Then
                    MsgBox("Please enter the expiry date...", MsgBoxStyle.Information, "4LODGE")
                    data(6).Focus()
                    Exit Sub
                End If
                ' Numeric checks come after the blank checks, so these fields are never empty
                ' here; they guard the CDbl conversions further down.
                If data(2).Text <> "" Then
                    If IsNumeric(data(2).Text) = False Then
                        MsgBox("The quantity you entered is invalid...", MsgBoxStyle.Information, "4LODGE")
                        data(2).Focus()
                        Exit Sub
                    End If
                End If
                If data(3).Text <> "" Then
                    If IsNumeric(data(3).Text) = False Then
                        MsgBox("The price you entered is invalid...", MsgBoxStyle.Information, "4LODGE")
                        data(3).Focus()
                        Exit Sub
                    End If
                End If
                If data(4).Text <> "" Then
                    If IsNumeric(data(4).Text) = False Then
                        MsgBox("The selling price you entered is invalid...", MsgBoxStyle.Information, "4LODGE")
                        data(4).Focus()
                        Exit Sub
                    End If
                End If

                If data(5).Text <> "" Then
                    If IsNumeric(data(5).Text) = False Then
                        MsgBox("Reorder point is invalid...", MsgBoxStyle.Information, "4LODGE")
                        data(5).Focus()
                        Exit Sub
                    End If
                End If

                ' A bad expiry date stops the save but, unlike the other checks, leaves focus
                ' where it is.
                If IsDate(data(6).Text) = False Then
                    MsgBox("Please enter a valid date...", MsgBoxStyle.Information, "4LODGE")
                    Exit Sub
                End If
                If frmOthers2.ron = "add" Then
                    check_RStemp()
                    rstemp.Open("select * from liquor", Cnn)
                    ' Picks the new liquor number as the lowest positive number with no row, or 0
                    ' when the table is empty. Example: with rows 1, 2 and 4 the first query
                    ' returns rows, i=1 and i=2 are found, i=3 returns none, so the new row gets
                    ' 3. check_RStemp is called before each Open of rstemp.
                    Do While rstemp.RecordCount > 0
                        check_RStemp()
                        i = i + 1
                        rstemp.Open("select * from liquor where liquor_no = " & i, Cnn)
                    Loop
                    Dim cmdAdd As New ADODB.Command
                    cmdAdd.ActiveConnection = Cnn
                    cmdAdd.CommandType = ADODB.CommandTypeEnum.adCmdText
                    ' The insert names no columns, so the seven values must follow the table's
                    ' column order, and ADO binds the question marks by position, so the AddParam
                    ' calls must keep this order.
                    cmdAdd.CommandText = "insert into liquor values (?,?,?,?,?,?,?)"
                    AddParam(cmdAdd, ADODB.DataTypeEnum.adInteger, 0, CInt(i))
                    AddParam(cmdAdd, ADODB.DataTypeEnum.adVarWChar, Math.Max(1, Len(data(1).Text)), data(1).Text)
                    AddParam(cmdAdd, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(2).Text))
                    AddParam(cmdAdd, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(3).Text))
                    AddParam(cmdAdd, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(4).Text))
                    AddParam(cmdAdd, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(5).Text))
                    AddParam(cmdAdd, ADODB.DataTypeEnum.adVarWChar, Math.Max(1, Len(data(6).Text)), data(6).Text)
                    cmdAdd.Execute()

                ElseIf frmOthers2.ron = "edit" Then
                    Dim cmdEdit As New ADODB.Command
                    cmdEdit.ActiveConnection = Cnn
                    cmdEdit.CommandType = ADODB.CommandTypeEnum.adCmdText
                    ' Here the key is the last placeholder, so data(0) is appended after the six
                    ' edited fields.
                    cmdEdit.CommandText = "update liquor set description = ?, quantity = ?, price = ?, selling_price = ?, ROP = ?, expiry_date = ? where liquor_no = ?"
                    AddParam(cmdEdit, ADODB.DataTypeEnum.adVarWChar, Math.Max(1, Len(data(1).Text)), data(1).Text)
                    AddParam(cmdEdit, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(2).Text))
                    AddParam(cmdEdit, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(3).Text))
                    AddParam(cmdEdit, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(4).Text))
                    AddParam(cmdEdit, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(5).Text))
                    AddParam(cmdEdit, ADODB.DataTypeEnum.adVarWChar, Math.Max(1, Len(data(6).Text)), data(6).Text)
                    AddParam(cmdEdit, ADODB.DataTypeEnum.adDouble, 0, CDbl(data(0).Text))
                    cmdEdit.Execute()
                End If
                ' Runs for any ron value, including one that is neither add nor edit, in which
                ' case nothing was written.
                rs.Requery(ADODB.CommandTypeEnum.adCmdText)
                frmOthers2.fillDrinks()
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Appends an unnamed input parameter; callers pass size 0 for fixed-width numbers and at least
    ''' 1 for strings, which Math.Max(1, Len(...)) ensures even for an empty text.
    ''' </summary>
    Private Sub AddParam(ByVal cmd As ADODB.Command, ByVal type As ADODB.DataTypeEnum, ByVal size As Integer, ByVal value As Object)
        cmd.Parameters.Append(cmd.CreateParameter("", type, ADODB.ParameterDirectionEnum.adParamInput, size, value))
    End Sub


End Class
