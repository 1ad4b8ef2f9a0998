' Loads the stored point-of-sale settings from the local machine registry and shows them in the
' configuration form's controls. For every setting, LoadSettings opens a key under
' HKEY_LOCAL_MACHINE (Software\4POS or its pos subkey), queries one named value into itemstr, and
' closes the key again. It swaps an empty result for a default and then converts it into a text,
' check state or combo index. Along the way it also sets the shared gTillPort from the stored till
' port. Option Strict Off is needed here because several strings are assigned straight to integer
' properties.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
Imports System.IO.Ports
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmConfigure
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills every control from the registry in a fixed order; the till type and port are read
    ''' together, and the font size is written twice.
    ''' </summary>
    Private Sub LoadSettings()
        ' Any failure, such as a missing key, a non-numeric value or an out-of-range combo index,
        ' skips only the failing statement, so that control keeps its previous state and loading
        ' carries on.
        On Error Resume Next
        Dim cash_rounding As Integer
        Dim answer As String
        ' Receives the key handle from each RegOpenKeyEx call and is reused for every read, which
        ' is why each read is followed by RegCloseKey before the next open.
        Dim reg_key As Object
        Dim itemstr As String
        Dim dataType As Object
        Dim i As Short

        Dim result As Integer

        ' itemstr is reset before every query so that a value missing from the registry shows up
        ' as an empty string rather than the previous setting's text.
        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "server", itemstr)
        modUtilities.RegCloseKey(reg_key)

        ' An empty server value falls back to the default server folder.
        If itemstr = "" Then
            answer = "c:\4LodgeServer\"
        Else
            answer = itemstr
        End If

        lblServer.Text = answer

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "backup", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            itemstr = "0"
        End If

        ' The stored text becomes the check state: "0" clears the box and "1" checks it.
        chkBackup.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "tillType", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            answer = "printer"
        Else
            answer = itemstr

        End If


        ' This is a first pass over the till type; the index is chosen again below, once the port
        ' is known.
        If VB.LCase(answer) = "serial" Then
            cmbTillType.SelectedIndex = 1
        ElseIf VB.LCase(answer) = "usb" Then
            cmbTillType.SelectedIndex = 7
        Else
            cmbTillType.SelectedIndex = 0
        End If
        ' The lower-cased type is kept so the second pass can compare it after answer has been
        ' reused for the port.
        dataType = VB.LCase(answer)


        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "tillPort", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            answer = "1"
        Else
            answer = itemstr
        End If
        ' gTillPort is shared beyond this form; it defaults to port 1 when nothing is stored.
        gTillPort = CShort(answer)

        ' This decides the final till-type index. Any type other than printer or usb uses the port
        ' number as the index, so tillType "serial" with tillPort "3" selects index 3. If that
        ' port is not a valid index, the assignment fails and the index from the first pass
        ' remains.
        If dataType = "printer" Then
            cmbTillType.SelectedIndex = 0
        ElseIf dataType = "usb" Then
            cmbTillType.SelectedIndex = 7
        Else
            cmbTillType.SelectedIndex = gTillPort
        End If

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "tillChar", itemstr)
        modUtilities.RegCloseKey(reg_key)

        ' The till character is shown exactly as stored, and it may be empty.
        txtTillChar.Text = itemstr

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "displayPort", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            answer = "0"
        Else
            answer = itemstr
        End If

        ' Under Option Strict Off the string is converted to the index, so a stored "2" selects
        ' the third entry and an empty value selects the first.
        cmbDisplayPort.SelectedIndex = answer

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "serialPort", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            answer = "0"
        Else
            answer = itemstr
        End If

        ' The serial port and each line setting below follow the same rule: the stored string is
        ' the list index, with 0 as the default.
        cmbCommPort.SelectedIndex = answer

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "serialDataBits", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            answer = "0"
        Else
            answer = itemstr
        End If

        cmbDataBits.SelectedIndex = answer

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "serialStopBits", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            answer = "0"
        Else
            answer = itemstr
        End If

        cmbStopBits.SelectedIndex = answer

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "serialParity", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            answer = "0"
        Else
            answer = itemstr
        End If

        cmbParity.SelectedIndex = answer

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "serialBaudRate", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            answer = "0"
        Else
            answer = itemstr
        End If

        cmbBaudRate.SelectedIndex = answer

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOS", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            answer = ""
        Else
            answer = itemstr
        End If

        ' The combo starts on its first entry and then looks for a case-insensitive match with the
        ' stored printer name. If the name is empty or not in the list, the first entry stays
        ' selected.
        cmbReceiptPrinter.SelectedIndex = 0
        For i = 0 To cmbReceiptPrinter.Items.Count - 1
            If UCase(VB6.GetItemString(cmbReceiptPrinter, i)) = UCase(answer) Then
                cmbReceiptPrinter.SelectedIndex = i
                Exit For
            End If
        Next

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerA4", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            answer = ""
        Else
            answer = itemstr
        End If

        ' The A4 printer is matched against its own combo in the same way.
        cmbA4Printer.SelectedIndex = 0
        For i = 0 To cmbA4Printer.Items.Count - 1
            If UCase(VB6.GetItemString(cmbA4Printer, i)) = UCase(answer) Then
                cmbA4Printer.SelectedIndex = i
                Exit For
            End If
        Next

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOSfontName", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            ' With no stored font name, the till font defaults to Arial.
            txtTillFont.Text = "Arial"
        Else

            txtTillFont.Text = itemstr
        End If


        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOSfontSize", itemstr)
        modUtilities.RegCloseKey(reg_key)

        ' The first read scales the stored size by 100, so "8" becomes "800", and that text is
        ' passed to LostFocus_Renamed together with 2.
        If itemstr = "" Then
            txtTillSize.Text = "800"
        Else
            txtTillSize.Text = (CDbl(itemstr) * 100)

        End If
        LostFocus_Renamed(txtTillSize, 2)
        ' The same value is read again and written back unscaled, with a default of "8". So once
        ' loading finishes, the box holds the stored figure, e.g. 8, and not the scaled 800.
        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOSfontSize", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            txtTillSize.Text = "8"
        Else
            txtTillSize.Text = itemstr

        End If

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOSleft", itemstr)
        modUtilities.RegCloseKey(reg_key)


        ' Left and right receipt margins default to 0 when nothing is stored.
        If itemstr = "" Then
            txtTillLeft.Text = "0"
        Else
            txtTillLeft.Text = itemstr
        End If

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOSright", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            txtTillRight.Text = "0"
        Else
            txtTillRight.Text = itemstr
        End If

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOSCut", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            itemstr = "0"
        End If

        ' The cut, graphics, logo, GST, scale, auto-tender, SaveTra, SearchVID, sounds and A4Items
        ' boxes below all use the same rule: missing means unchecked, and the stored number is the
        ' check state.
        chkPrinterCut.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOSgraphics", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            itemstr = "0"
        End If

        chkPOSPrinterGraphics.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printerPOSLogo", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            itemstr = "0"
        End If

        chkPOSPrinterLogo.CheckState = CShort(itemstr)


        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "printGST", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            itemstr = "0"
        End If

        ' printGST is stored as a number like the other flags; a non-numeric value makes CShort
        ' fail, and the box is left unchanged.
        chkGST.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "scaleOption", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            itemstr = "0"
        End If

        chkScale.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "AutoTender", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            itemstr = "0"
        End If

        chkAutoTen.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "SaveTra", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            itemstr = "0"
        End If

        chkSaveTra.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "SearchVID", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            itemstr = "0"
        End If

        chkSearchVID.CheckState = CShort(itemstr)


        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "PlaySounds", itemstr)
        modUtilities.RegCloseKey(reg_key)

        If itemstr = "" Then
            itemstr = "0"
        End If

        chkSounds.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "A4Items", itemstr)
        modUtilities.RegCloseKey(reg_key)


        If itemstr = "" Then
            itemstr = "0"
        End If

        ' A4Items is the last single flag; the A4type value after it is read as a bit mask
        ' instead.
        chkA4Items.CheckState = CShort(itemstr)

        itemstr = ""
        result = modUtilities.RegOpenKeyEx(RegConst.HKEY_LOCAL_MACHINE, "Software\4POS\pos", 0, RegConst.KEY_QUERY_VALUE, reg_key)
        result = modUtilities.QueryValueEx(reg_key, "A4type", itemstr)
        modUtilities.RegCloseKey(reg_key)


        ' An empty A4type leaves cash_rounding at its initial 0, so every chkPrinter box below is
        ' cleared.
        If itemstr = "" Then

        Else

            ' Here cash_rounding holds the A4type mask; a non-numeric value makes CInt fail, and
            ' the mask keeps its earlier value.
            cash_rounding = CInt(itemstr)


        End If

        ' Bit n of the mask (value 2^n) drives chkPrinter(n) for n from 0 to 8. A set bit gives
        ' True, CShort makes that -1 and Abs makes it 1 (checked), while a clear bit gives 0. For
        ' example, a mask of 5 (1 + 4) checks chkPrinter(0) and chkPrinter(2) and clears the rest.
        chkPrinter(0).CheckState = System.Math.Abs(CShort((cash_rounding And 1) <> 0))
        chkPrinter(1).CheckState = System.Math.Abs(CShort((cash_rounding And 2) <> 0))
        chkPrinter(2).CheckState = System.Math.Abs(CShort((cash_rounding And 4) <> 0))
        chkPrinter(3).CheckState = System.Math.Abs(CShort((cash_rounding And 8) <> 0))
        chkPrinter(4).CheckState = System.Math.Abs(CShort((cash_rounding And 16) <> 0))
        chkPrinter(5).CheckState = System.Math.Abs(CShort((cash_rounding And 32) <> 0))
        chkPrinter(6).CheckState = System.Math.Abs(CShort((cash_rounding And 64) <> 0))
        chkPrinter(7).CheckState = System.Math.Abs(CShort((cash_rounding And 128) <> 0))
        ' Bits above 256 have no check box, so they are ignored.
        chkPrinter(8).CheckState = System.Math.Abs(CShort((cash_rounding And 256) <> 0))
    End Sub


End Class
