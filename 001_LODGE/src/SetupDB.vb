' Edits the lodge's printer and option settings, which are held in the registry under
' HKEY_LOCAL_MACHINE\Software\4Lodge\server, and the backup folder stored in the Company table. On
' load, the form fills both printer lists from the installed printers, and LoadSettings copies
' each stored value into the controls, putting in defaults where a value is empty. The Update
' button runs cmdExit_Click, which writes the controls back to the registry and disposes the form.
' It then runs updateBackUpPath, which saves the folder picked through Button1_Click. Cancel
' reloads the stored values and disposes the form without writing anything.
Option Strict Off
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Data.SqlClient
Friend Class SetupDB
    Inherits System.Windows.Forms.Form

    Dim CDmaster As FileDialog
    Dim CDbackupPath As FolderBrowserDialog
    ''' <summary>
    ''' Set only when a folder is picked in Button1_Click, so updateBackUpPath writes to the
    ''' database only then. A path that was merely loaded into txtbackup from the Company table
    ''' leaves this empty.
    ''' </summary>
    Dim backupPath As String = ""

    Private Sub SetupDB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim p As Printer

        cmbReceiptPrinter.Items.Clear()
        cmbA4Printer.Items.Clear()

        ' Index 0 is the fallback that LoadSettings selects when the stored printer name matches
        ' none of the installed printers.
        cmbReceiptPrinter.Items.Add("[Not Installed]")
        cmbA4Printer.Items.Add("[Not Installed]")

        ' Both lists get the same names in the same order, so any index past 0 names the same
        ' printer in either list.
        For Each p In Printers
            cmbReceiptPrinter.Items.Add(p.DeviceName)
            cmbA4Printer.Items.Add(p.DeviceName)
        Next

        ' Must run after the lists are filled, because it selects each stored printer by searching
        ' the list items.
        LoadSettings()
    End Sub

    Private Sub BtnUpdate_Click(ByVal sender As Object, ByVal e1 As System.EventArgs) Handles BtnExit.Click, BtnUpdate.Click
        ' Both buttons share this handler and are told apart by their Tag strings. A button whose
        ' Tag is neither value does nothing.
        Select Case sender.Tag
            Case "Cancel"
                ' Reloading replaces any unsaved edits in the controls with the stored values
                ' before the form is disposed.
                LoadSettings()
                Me.Dispose()
            Case "Update"
                cmdExit_Click()
                ' Runs even when cmdExit_Click stopped early because the registry key could not be
                ' opened, so the backup folder can be saved while the printer settings are not.
                updateBackUpPath()
        End Select
    End Sub

    Private Sub cmdExit_Click()

        On Error Resume Next

        Dim regKey As Object
        Dim regValue As String

        ' Setup Registry Keys
        Dim regSection As String = "Software\4Lodge\server"

        Dim regData As Integer

        Dim b As Integer


        ' More Printer Stuff

        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        ' Only this first open is checked. Each later value reopens the key and ignores the return
        ' code, and runtime errors are skipped under On Error Resume Next.
        If regData <> 0 Then
            MsgBox("Unable to open the settings registry key for writing. The settings were not saved.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Writes the item text itself, so choosing index 0 stores the literal "[Not Installed]",
        ' which LoadSettings later matches back to index 0.
        regValue = VB6.GetItemString(cmbA4Printer, cmbA4Printer.SelectedIndex)
        SetValueEx(regKey, "printerA4", REG_SZ, regValue)
        RegCloseKey(regKey)

        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        regValue = VB6.GetItemString(cmbReceiptPrinter, cmbReceiptPrinter.SelectedIndex)
        SetValueEx(regKey, "printerPOS", REG_SZ, regValue)
        RegCloseKey(regKey)

        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        ' The till font, size and margins are saved exactly as typed, and LoadSettings shows them
        ' back unchanged.
        regValue = txtTillFont.Text
        SetValueEx(regKey, "printerPOSfontName", REG_SZ, regValue)
        RegCloseKey(regKey)

        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        regValue = txtTillSize.Text
        SetValueEx(regKey, "printerPOSfontSize", REG_SZ, regValue)
        RegCloseKey(regKey)

        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        regValue = txtTillLeft.Text
        SetValueEx(regKey, "printerPOSleft", REG_SZ, regValue)
        RegCloseKey(regKey)

        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        regValue = txtTillRight.Text
        SetValueEx(regKey, "printerPOSright", REG_SZ, regValue)
        RegCloseKey(regKey)

        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)

        ' Printer Cut
        If chkPrinterCut.CheckState Then
            SetValueEx(regKey, "printerPOSCut", REG_SZ, "1")
        Else
            SetValueEx(regKey, "printerPOSCut", REG_SZ, "0")
        End If

        RegCloseKey(regKey)

        ' Printer Graphics
        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        If chkPOSPrinterGraphics.CheckState Then
            SetValueEx(regKey, "printerPOSgraphics", REG_SZ, "1")
        Else
            SetValueEx(regKey, "printerPOSgraphics", REG_SZ, "0")
        End If

        RegCloseKey(regKey)

        ' Printer Logo
        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        If chkPOSPrinterLogo.CheckState Then
            SetValueEx(regKey, "printerPOSLogo", REG_SZ, "1")
        Else
            SetValueEx(regKey, "printerPOSLogo", REG_SZ, "0")
        End If

        RegCloseKey(regKey)

        ' Receipt printer items
        b = 0
        If chkPrinter(0).CheckState Then b = b + 1
        If chkPrinter(1).CheckState Then b = b + 2
        If chkPrinter(2).CheckState Then b = b + 4
        If chkPrinter(3).CheckState Then b = b + 8

        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        ' The integer is stored as a string under "A4type", and LoadSettings reads it back with
        ' CInt.
        SetValueEx(regKey, "A4type", REG_SZ, b)
        RegCloseKey(regKey)

        'Other Parameters
        '0)automaticallyApplySingleRateforAll
        'If checkbox is checked then this value is 1 else 0
        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        If chkAutomaticallyApplySingleRateforAll.Checked Then
            SetValueEx(regKey, "AutomaticallyApplySingleRateforAll", REG_SZ, "1")
        Else
            SetValueEx(regKey, "AutomaticallyApplySingleRateforAll", REG_SZ, "0")
        End If
        RegCloseKey(regKey)
        '1)Multiple check in 
        'If checkbox is checked then this value is 1 else 0
        regData = RegOpenKeyEx(HKEY_LOCAL_MACHINE, regSection, 0, 63, regKey)
        If chkMultipleCheckinforaGuest.Checked Then
            SetValueEx(regKey, "MultipleCheckinforaGuest", REG_SZ, "1")
        Else
            SetValueEx(regKey, "MultipleCheckinforaGuest", REG_SZ, "0")
        End If
        RegCloseKey(regKey)

        ' Disposal happens only at the end of a full write. The early exit above leaves the form
        ' open.
        frmDLL.Close()
        Me.Dispose()

    End Sub

    Private Sub LoadSettings()

        ' Each value below follows the same steps: reset defolt, open the key, query into defolt,
        ' close the key, then apply a default when the result is empty. Resetting defolt first
        ' keeps the previous read's value from being taken for this one if the query does not fill
        ' it.
        On Error Resume Next

        Dim regKey As Object
        Dim b As Integer
        Dim result As Integer
        Dim value, defolt As String

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge", 0, 1, regKey)
        result = QueryValueEx(regKey, "serverLoc", defolt)
        RegCloseKey(regKey)

        ' serverLoc comes from the parent 4Lodge key rather than \server and is only displayed.
        ' cmdExit_Click does not write it back.
        If defolt = "" Then
            value = "C:\4LodgeServer\"
        Else
            value = defolt
        End If

        data(0).Text = value

        check_RS1()
        rs1 = getRSLocal("select Company_BackupPath from Company")

        ' With no Company rows, txtbackup keeps whatever text it had. A NULL path shows as empty.
        If rs1.RecordCount > 0 Then
            If Not IsDBNull(rs1.Fields("Company_BackupPath").Value) Then
                txtbackup.Text = rs1.Fields("Company_BackupPath").Value
            Else
                txtbackup.Text = ""
            End If
        End If

        ' Get registry keys
        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOS", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then
            value = ""
        Else
            value = defolt
        End If

        ' Index 0, "[Not Installed]", stays selected unless an item matches the stored name
        ' ignoring case. For example, a stored "till printer" selects an item "TILL PRINTER".
        cmbReceiptPrinter.SelectedIndex = 0
        For i As Short = 0 To cmbReceiptPrinter.Items.Count - 1
            If UCase(VB6.GetItemString(cmbReceiptPrinter, i)) = UCase(value) Then
                cmbReceiptPrinter.SelectedIndex = i
                Exit For
            End If
        Next

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerA4", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then
            value = ""
        Else
            value = defolt
        End If

        cmbA4Printer.SelectedIndex = 0
        For i As Short = 0 To cmbA4Printer.Items.Count - 1
            If UCase(VB6.GetItemString(cmbA4Printer, i)) = UCase(value) Then
                cmbA4Printer.SelectedIndex = i
                Exit For
            End If
        Next

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOSfontName", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then
            txtTillFont.Text = "Arial"
        Else
            txtTillFont.Text = defolt
        End If

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOSfontSize", defolt)
        RegCloseKey(regKey)

        ' This first read scales the stored size by 100, so "8" becomes 800, before the box is
        ' passed to MyLostFocus.
        If defolt = "" Then
            txtTillSize.Text = "800"
        Else
            txtTillSize.Text = CDbl(defolt) * 100
        End If

        MyLostFocus(txtTillSize, 2)

        ' The box ends with the stored size unscaled, or "8" when none is stored, because this
        ' second read replaces the text set above.
        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOSfontSize", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then
            txtTillSize.Text = "8"
        Else
            txtTillSize.Text = defolt
        End If

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOSleft", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then
            txtTillLeft.Text = "0"
        Else
            txtTillLeft.Text = defolt
        End If

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOSright", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then
            txtTillRight.Text = "0"
        Else
            txtTillRight.Text = defolt
        End If

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOSCut", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then defolt = "0"
        ' CShort maps "1" to Checked and "0" to Unchecked. A non-numeric value raises an error
        ' that On Error Resume Next skips, leaving the box's previous state.
        chkPrinterCut.CheckState = CShort(defolt)

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOSgraphics", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then defolt = "0"
        chkPOSPrinterGraphics.CheckState = CShort(defolt)

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "printerPOSLogo", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then defolt = "0"
        chkPOSPrinterLogo.CheckState = CShort(defolt)

        ' Receipt printer items, one bit per tickbox
        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "A4type", defolt)
        RegCloseKey(regKey)

        ' With no stored value, b keeps its initial 0, so all four boxes are cleared.
        If defolt = "" Then
        Else
            b = CInt(defolt)
        End If

        ' Each bit test yields 0 or the bit's value. CBool turns that into False or True, CShort
        ' gives 0 or -1, and Math.Abs makes it 0 (Unchecked) or 1 (Checked). For a stored 5, boxes
        ' 0 and 2 become ticked and boxes 1 and 3 cleared.
        chkPrinter(0).CheckState = Math.Abs(CShort(CBool(b And 1)))
        chkPrinter(1).CheckState = Math.Abs(CShort(CBool(b And 2)))
        chkPrinter(2).CheckState = Math.Abs(CShort(CBool(b And 4)))
        chkPrinter(3).CheckState = Math.Abs(CShort(CBool(b And 8)))

        ' Other paramters
        '0. automaticallyApplySingleRateforAll
        '1 = True or 0 = false

        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "AutomaticallyApplySingleRateforAll", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then
            defolt = "0"
        End If
        ' CBool accepts the numeric strings "1" and "0" written by cmdExit_Click, giving True and
        ' False.
        chkAutomaticallyApplySingleRateforAll.Checked = CBool(defolt)


        '1. multiple check in for a guest
        '1 = True or 0 = false
        defolt = ""
        result = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, regKey)
        result = QueryValueEx(regKey, "MultipleCheckinforaGuest", defolt)
        RegCloseKey(regKey)

        If defolt = "" Then
            defolt = "0"
        End If
        chkMultipleCheckinforaGuest.Checked = CBool(defolt)


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' A fresh dialog on each click starts with an empty SelectedPath, so cancelling leaves it
        ' empty and nothing changes.
        CDbackupPath = New FolderBrowserDialog

        CDbackupPath.SelectedPath = ""

        CDbackupPath.ShowDialog()

        If CDbackupPath.SelectedPath = "" Then
        Else
            txtbackup.Text = CDbackupPath.SelectedPath
            backupPath = txtbackup.Text

        End If


    End Sub
    Private Function updateBackUpPath() As Boolean
        Dim cmd As String = ""

        Try
            If Not String.IsNullOrEmpty(backupPath) Then
                ' Single quotes are doubled so the path stays inside the SQL string literal:
                ' D:\Lodge's Data becomes D:\Lodge''s Data. The statement has no WHERE clause, so
                ' it sets the path on every Company row.
                cmd = "Update Company set Company_BackupPath='" & Replace(backupPath, "'", "''") & "'"
                Cnn.Execute(cmd)
            End If

        Catch ex As Exception
            ' Database errors are shown to the user and not rethrown, so BtnUpdate_Click finishes
            ' either way.
            MsgBox("Unable to save the backup folder: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Function

End Class
