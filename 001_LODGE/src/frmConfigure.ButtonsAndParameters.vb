' Configuration form for a point-of-sale station that writes its settings to the local machine
' registry, under Software\4POS and its pos subkey. Control values are written only in
' cmdExit_Click, which both the Exit button and the Escape key reach, so leaving the form saves
' what is shown. cmdLocate_Click fills lblServer, which Exit then writes as the server path. Undo
' refills the controls through LoadSettings. DefInstance supplies one shared form, creating a new
' one whenever the stored one is missing or disposed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Friend Class frmConfigure
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' The getter builds a new form when the field is Nothing or disposed, raising
	''' m_InitializingDefInstance only while the constructor runs. The setter just replaces the
	''' shared reference.
	''' </summary>
	Public Shared Property DefInstance() As frmConfigure
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmConfigure()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmConfigure)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' This only shows txtServer; Exit saves the server path from lblServer, not from this text
	''' box.
	''' </summary>
	Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEdit.Click
		txtServer.Visible = True
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Dim b As Object
		
		' With Option Strict Off, the comparison's True becomes -1 before And, so the warning
		' fires when both indexes match and the till index is nonzero; for example, both at 2
		' gives -1 And 2 = 2, while both at 0 gives 0 and no warning.
		If cmbDisplayPort.SelectedIndex = cmbTillType.SelectedIndex And cmbTillType.SelectedIndex Then
			MsgBox("Your POS Printer Port and your Display Pole Port can not be the same!", MsgBoxStyle.Exclamation, "PORT CONFLICT")
			Exit Sub
		End If
		
		' From here on a failing registry call is skipped, so the remaining values are still
		' written and the form still closes.
		On Error Resume Next
		
		Dim lRetVal As Integer
		
		' The pos subkey is created first so that the later opens of Software\4POS\pos have a key
		' to find. The parent key is then opened into b, because server is stored there.
		lRetVal = RegCreateKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, "pos", 0, 63, 0, b, 0)
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS", 0, 63, b)
		
		SetValueEx(b, "server", REG_SZ, lblServer.Text) 'set value
		
		RegCloseKey(b) 'close registry
		
		
		' Each setting reopens the pos key into b, writes one value and closes it, so b never
		' holds more than one open key at a time.
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "tillChar", REG_SZ, txtTillChar.Text) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		' Port and serial settings are stored as the selected position in the list, not the item
		' text, so a third item is saved as 2 and a reader must map it back through the same list
		' order.
		SetValueEx(b, "displayPort", REG_SZ, cmbDisplayPort.SelectedIndex) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "serialPort", REG_SZ, cmbCommPort.SelectedIndex) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "serialDataBits", REG_SZ, cmbDataBits.SelectedIndex) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "serialStopBits", REG_SZ, cmbStopBits.SelectedIndex) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "serialParity", REG_SZ, cmbParity.SelectedIndex) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "serialBaudRate", REG_SZ, cmbBaudRate.SelectedIndex) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		' Printer choices, unlike the port lists, are stored as the selected item's text.
		SetValueEx(b, "printerA4", REG_SZ, Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(cmbA4Printer, cmbA4Printer.SelectedIndex)) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "printerPOS", REG_SZ, Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(cmbReceiptPrinter, cmbReceiptPrinter.SelectedIndex)) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "printerPOSfontName", REG_SZ, txtTillFont.Text) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "printerPOSfontSize", REG_SZ, txtTillSize.Text) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "printerPOSleft", REG_SZ, txtTillLeft.Text) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "printerPOSright", REG_SZ, txtTillRight.Text) 'set value
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		' Each check box becomes the string "1" or "0". Any nonzero CheckState, including
		' Indeterminate, counts as set and gives "1".
		If chkPrinterCut.CheckState Then
			SetValueEx(b, "printerPOSCut", REG_SZ, "1")
		Else
			SetValueEx(b, "printerPOSCut", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkPOSPrinterGraphics.CheckState Then
			SetValueEx(b, "printerPOSgraphics", REG_SZ, "1")
		Else
			SetValueEx(b, "printerPOSgraphics", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkPOSPrinterLogo.CheckState Then
			SetValueEx(b, "printerPOSLogo", REG_SZ, "1")
		Else
			SetValueEx(b, "printerPOSLogo", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkGST.CheckState Then
			SetValueEx(b, "printGST", REG_SZ, "1")
		Else
			SetValueEx(b, "printGST", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkScale.CheckState Then
			SetValueEx(b, "scaleOption", REG_SZ, "1")
		Else
			SetValueEx(b, "scaleOption", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkAutoTen.CheckState Then
			SetValueEx(b, "AutoTender", REG_SZ, "1")
		Else
			SetValueEx(b, "AutoTender", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkSaveTra.CheckState Then
			SetValueEx(b, "SaveTra", REG_SZ, "1")
		Else
			SetValueEx(b, "SaveTra", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkSearchVID.CheckState Then
			SetValueEx(b, "SearchVID", REG_SZ, "1")
		Else
			SetValueEx(b, "SearchVID", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkSounds.CheckState Then
			SetValueEx(b, "PlaySounds", REG_SZ, "1")
		Else
			SetValueEx(b, "PlaySounds", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		If chkA4Items.CheckState Then
			SetValueEx(b, "A4Items", REG_SZ, "1")
		Else
			SetValueEx(b, "A4Items", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		
		' The backup flag goes to the parent key beside server, not to the pos subkey.
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS", 0, 63, b)
		If chkBackup.CheckState Then
			SetValueEx(b, "backup", REG_SZ, "1")
		Else
			SetValueEx(b, "backup", REG_SZ, "0")
		End If
		
		RegCloseKey(b) 'close registry
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		' Index 7 is USB. Indexes 1 to 6 are serial, with the index itself saved as tillPort, so
		' index 3 stores tillPort 3. Index 0 or no selection means printer, and in that case
		' tillPort keeps whatever it held before.
		If cmbTillType.SelectedIndex = 7 Then
			SetValueEx(b, "tillType", REG_SZ, "usb")
		ElseIf cmbTillType.SelectedIndex < 7 And cmbTillType.SelectedIndex > 0 Then 
			SetValueEx(b, "tillPort", REG_SZ, cmbTillType.SelectedIndex)
			SetValueEx(b, "tillType", REG_SZ, "serial")
		Else
			SetValueEx(b, "tillType", REG_SZ, "printer")
		End If
		
		RegCloseKey(b) 'close registry
		
		' Each checked chkPrinter(n) adds 2^n, giving a bit mask; boxes 0, 2 and 8 checked give 1
		' + 4 + 256 = 261.
		Dim A4Type As Integer
		A4Type = 0
		If chkPrinter(0).CheckState Then A4Type = A4Type + 1
		If chkPrinter(1).CheckState Then A4Type = A4Type + 2
		If chkPrinter(2).CheckState Then A4Type = A4Type + 4
		If chkPrinter(3).CheckState Then A4Type = A4Type + 8
		If chkPrinter(4).CheckState Then A4Type = A4Type + 16
		If chkPrinter(5).CheckState Then A4Type = A4Type + 32
		If chkPrinter(6).CheckState Then A4Type = A4Type + 64
		If chkPrinter(7).CheckState Then A4Type = A4Type + 128
		If chkPrinter(8).CheckState Then A4Type = A4Type + 256
		
		lRetVal = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, 63, b)
		SetValueEx(b, "A4type", REG_SZ, A4Type)
		
		RegCloseKey(b)
		' Both forms close only after every value has been written.
		frmDLL.Close()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Only a file whose name ends in 4poscontroller.exe, in any letter case, is accepted.
	''' Cancelling leaves FileName empty and ends the handler.
	''' </summary>
	Private Sub cmdLocate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLocate.Click
		Dim CommonDialog1Open As New System.Windows.Forms.OpenFileDialog()
		
		
		CommonDialog1Open.FileName = ""
		
		CommonDialog1Open.ShowDialog()
		
		If CommonDialog1Open.FileName = "" Then Exit Sub
		
		If LCase(Microsoft.VisualBasic.Right(CommonDialog1Open.FileName, 18)) = "4poscontroller.exe" Then
			' This drops the 18-character file name and keeps the folder with its trailing
			' backslash, so C:\App\4POSController.exe gives C:\App\.
			lblServer.Text = Microsoft.VisualBasic.Left(CommonDialog1Open.FileName, Len(CommonDialog1Open.FileName) - 18)
		Else
			MsgBox("Invalid file selected." & vbNewLine & "Please locate the file '4POSController.exe'.", MsgBoxStyle.Exclamation, "INVALID FILE")
		End If
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
	End Sub
	
	Private Sub pParameters()
	End Sub
	
	Public Sub set_Parameters()
		On Error GoTo set_Parameters_Error
		
set_Parameters_Exit: 
		On Error Resume Next
		
		Exit Sub
set_Parameters_Error: 
		Resume Next
	End Sub
	
	Public Sub Settings_Deleted()
	End Sub
	
	''' <summary>
	''' Undo refills the controls through LoadSettings, replacing any unsaved edits.
	''' </summary>
	Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
		LoadSettings()
	End Sub
	
	''' <summary>
	''' This hides the form instead of closing it. With no Handles clause, it runs only when called
	''' directly.
	''' </summary>
	Private Sub Command1_Click()
		Me.Hide()
	End Sub
	
	''' <summary>
	''' Escape (27) runs the Exit handler, so pressing it saves every setting just as the button
	''' does. Setting KeyAscii to 0 marks the key as handled so it goes no further.
	''' </summary>
	Private Sub frmConfigure_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 27 Then
			KeyAscii = 0
			cmdExit_Click(cmdExit, New System.EventArgs())
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
End Class
