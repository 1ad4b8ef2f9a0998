' Settings form that fills both printer lists and keeps the till's numeric text boxes to digit
' input. On load, the installed printers go into both drop-downs before the saved settings are
' loaded. Each till number box has three handlers that share helpers: on Enter it is reformatted
' and fully selected, on KeyPress keys are filtered, and on Leave it is handed back with a decimal
' count. Server text is copied to its label as it is typed.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Partial Friend Class frmConfigure
	Inherits System.Windows.Forms.Form

    Private Sub frmConfigure_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Both lists are cleared first so that reloading the form does not duplicate entries, and
        ' each gets "[Not Installed]" at index 0.
        cmbReceiptPrinter.Items.Clear()
        cmbA4Printer.Items.Clear()

        cmbReceiptPrinter.Items.Add(("[Not Installed]"))
        cmbA4Printer.Items.Add(("[Not Installed]"))

        Dim POS As VB6.Printer
        ' Each printer's DeviceName is added to both lists in the same order, so one index means
        ' the same printer in either list.
        For Each POS In VB6.Printers
            cmbReceiptPrinter.Items.Add((POS.DeviceName))
            cmbA4Printer.Items.Add((POS.DeviceName))
        Next POS
        ' This runs only after the lists are filled, so the settings load sees every printer
        ' entry.
        LoadSettings()
    End Sub

    Private Sub parameters_Default_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles parameters_Default.Click

    End Sub

    Private Sub txtServer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtServer.TextChanged
        ' The label copies the server text on every keystroke.
        lblServer.Text = txtServer.Text
    End Sub

    Private Sub txtTillChar_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillChar.Enter
        ' Selecting from 0 with a length far past any normal entry selects the whole text, so the
        ' next keystroke replaces it.
        txtTillChar.SelectionStart = 0
        txtTillChar.SelectionLength = 999
    End Sub

    Private Sub txtTillFont_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillFont.Enter
        txtTillFont.SelectionStart = 0
        txtTillFont.SelectionLength = 999
    End Sub
    ''' <summary>
    ''' The control is late-bound, so it takes any text box with Text and Alignment. Commas and
    ''' periods are removed first. If Alignment is 1 (right-aligned), up to ten leading zeros are
    ''' stripped, and an emptied box becomes "0". For example "0,05.0" becomes "0050", then "050",
    ''' then "50". "000" ends as "0". The whole result is then selected.
    ''' </summary>
    Sub GotFocus_Renamed(ByRef lControl As Object)

        lControl.Text = Replace(lControl.Text, ",", "")
        lControl.Text = Replace(lControl.Text, ".", "")

        If lControl.Alignment = 1 Then
            Dim I As Short
            For I = 1 To 10
                If Microsoft.VisualBasic.Left(lControl.Text, 1) = "0" Then
                    lControl.Text = Mid(lControl.Text, 2)
                End If
                If lControl.Text = "" Then
                    lControl.Text = "0"
                End If
            Next I
        End If
        lControl.SelStart = 0
        lControl.SelLength = Len((lControl.Text))

    End Sub

    ''' <summary>
    ''' This changes KeyAscii in place, and 0 means reject. Enter (13) is always rejected. Backspace
    ''' (8) and period (46) pass. Any other key passes only if it is a digit, 48 to 57.
    ''' </summary>
    Sub KeyPress_Renamed(ByRef KeyAscii As Short)
        Select Case KeyAscii
            Case 13 'Intercepts the Enter Key.
                KeyAscii = 0
            Case 8, 46
            Case Else
                If (KeyAscii < 48) OrElse (KeyAscii > 57) Then
                    KeyAscii = 0
                End If
        End Select
    End Sub

    Sub LostFocus_Renamed(ByRef lControl As Object, ByRef lDecimal As Object)

    End Sub
	
	
	Private Sub txtTillSize_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillSize.Enter
		GotFocus_Renamed(txtTillSize)
	End Sub
	
	
	Private Sub txtTillSize_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTillSize.KeyPress
		' The key is turned into a code for the shared filter. A 0 result sets Handled, so the
		' character never reaches the box.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyPress_Renamed(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub txtTillSize_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillSize.Leave
		' The second argument is the decimal count for this field: 2 here, 0 for the left and
		' right fields.
		LostFocus_Renamed(txtTillSize, 2)
	End Sub
	
	
	Private Sub txtTillLeft_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillLeft.Enter
		GotFocus_Renamed(txtTillLeft)
	End Sub
	
	
	Private Sub txtTillLeft_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTillLeft.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyPress_Renamed(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub txtTillLeft_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillLeft.Leave
		LostFocus_Renamed(txtTillLeft, 0)
	End Sub
	
	
	Private Sub txtTillRight_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillRight.Enter
		GotFocus_Renamed(txtTillRight)
	End Sub
	
	
	Private Sub txtTillRight_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTillRight.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyPress_Renamed(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub txtTillRight_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillRight.Leave
		LostFocus_Renamed(txtTillRight, 0)
	End Sub

    Private Sub cmdConnect_Click_DELETED()
    End Sub


    Private Sub cmdDisconnect_Click_DELETED()
    End Sub

    Private Sub ComPort_OnComm_DELETED()
    End Sub

    Private Sub frmConfigure_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim Cancel As Short = eventArgs.Cancel
        eventArgs.Cancel = Cancel
    End Sub
End Class
