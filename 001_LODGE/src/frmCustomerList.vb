Option Strict Off
Option Explicit On
''' <summary>
''' The debtor picker of the POS product's database (cnnDBPricing, table Customer). getItem shows the
''' list and returns the chosen CustomerID (0 when none is chosen); loadItem puts that id into the
''' Text2 box of the form that called it (frmRoomData, frmGuestDataEdit), which reads it from there.
''' </summary>
Friend Class frmCustomerList
    Inherits System.Windows.Forms.Form
    Dim CustomerID As Integer

    Public Function getItem(ByVal Index As Short) As Integer
        CustomerID = 0
        Me.ShowDialog()
        getItem = CustomerID
    End Function

    Public Sub loadItem(ByVal Index As Short)
        Dim caller As System.Windows.Forms.Form = System.Windows.Forms.Form.ActiveForm
        Dim id As Integer = getItem(Index)
        If Not caller Is Nothing Then
            Dim found() As System.Windows.Forms.Control = caller.Controls.Find("Text2", True)
            If found.Length > 0 Then found(0).Text = CStr(id)
        End If
    End Sub

    Private Sub frmCustomerList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rsCust As ADODB.Recordset
        Dim item As System.Windows.Forms.ListViewItem
        lvCustomer.Items.Clear()
        rsCust = getRS_Pricing("SELECT CustomerID, Customer_InvoiceName, Customer_Current FROM Customer ORDER BY Customer_InvoiceName")
        Do While Not rsCust.EOF
            item = lvCustomer.Items.Add(CStr(rsCust.Fields("CustomerID").Value))
            item.SubItems.Add(rsCust.Fields("Customer_InvoiceName").Value & "")
            item.SubItems.Add(FormatNumber(IIf(IsDBNull(rsCust.Fields("Customer_Current").Value), 0, rsCust.Fields("Customer_Current").Value), 2))
            rsCust.MoveNext()
        Loop
    End Sub

    Private Sub cmdSelect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelect.Click, lvCustomer.DoubleClick
        If lvCustomer.SelectedItems.Count = 0 Then
            MsgBox("Please select a customer...", MsgBoxStyle.Information, "4LODGE")
            Exit Sub
        End If
        CustomerID = CInt(lvCustomer.SelectedItems(0).Text)
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        CustomerID = 0
        Me.Close()
    End Sub
End Class
