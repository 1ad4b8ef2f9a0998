' Carries out the main window's menu actions. doMenuForms lowercases a menu name and maps it to a
' dialog, a report, a maintenance routine or an existing menu handler.
' GetAccommodationChargesReport fills one Crystal report from the report connection.
' SetPermissions enables or disables menu items by ANDing each item's bit from the Menus table
' with one of five group masks in the gUpBit to gRPBit fields, so those fields must be set before
' it runs. Small handlers open single forms, and two helpers XOR a string with a repeating
' password and read the serial number of the drive holding serverPath.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bit masks for menu groups 1 to 5 in the order of these fields, as SetPermissions uses them;
    ''' a menu item stays enabled when its Mnu_Bit shares at least one set bit with its group's
    ''' mask.
    ''' </summary>
    Public gUpBit As Integer
    Public gMaBit As Integer
    Public gReBit As Integer
    Public gRTBit As Integer
    Public gRPBit As Integer

    ''' <summary>
    ''' The name is lowercased first, so callers may pass any casing. A name matching no Case does
    ''' nothing. Several names lead to the same frmSearch dialog.
    ''' </summary>
    Sub doMenuForms(ByRef lName As String)
        Dim rs As ADODB.Recordset
        Select Case LCase(lName)
            Case "frmbanqdashboard"
                ' Disposing a default form instance before showing it makes VB create a new
                ' instance on next access, so the dialog opens with fresh state rather than
                ' leftovers from its last use.
                frmBanqDashBoard.Dispose()
                frmBanqDashBoard.ShowDialog(Me)
            Case "frmwupreg"
                rs = New ADODB.Recordset
                ' IsNull(...,0) turns missing flags into 0 (False), so a company with null values
                ' is treated as not yet applied; only the first row of CompanyExt is read.
                rs = getRS("SELECT IsNull(Company_IsAppliedForWhatsApp,0) AS Company_IsAppliedForWhatsApp, IsNull(Company_IsAuthorizedForWhatsApp,0) AS Company_IsAuthorizedForWhatsApp FROM CompanyExt")
                If Not rs.Fields("Company_IsAppliedForWhatsApp").Value Then
                    FrmCompanyContactDetailsForWhatsApp.ShowMe()
                Else
                    If rs.Fields("Company_IsAuthorizedForWhatsApp").Value Then
                        MessageBox.Show("You have already Applied & Authorised for 4LODGE WhatsAPP", "4LODGE WhatsApp Registration")
                    Else
                        MessageBox.Show("You have already Applied for 4LODGE WhatsAPP", "4LODGE WhatsApp Registration")
                    End If
                End If
            Case "verifylicence"
                FrmAbout.ManualLicenseVerfiy = True
                FrmAbout.LicenseVerification()
                FrmAbout.Dispose()
            Case "frmeula"
                If File.Exists("C:\4LODGE\4LODGEEULA.txt") Then
                    ' If the EULA file is missing, Text1 keeps whatever it already held; hiding
                    ' Command1 and relabelling Command2 to Exit makes the agreement form
                    ' read-only.
                    frmRegisterAgree.Text1.Text = ""
                    frmRegisterAgree.Text1.Text = File.ReadAllText("C:\4LODGE\4LODGEEULA.txt")
                End If
                frmRegisterAgree.Command1.Visible = False
                frmRegisterAgree.Command2.Text = "Exit"
                frmRegisterAgree.Text = "4LODGE EULA"
                frmRegisterAgree.ShowDialog(Me)
            Case "frmroom"
                frmRoom.ShowDialog(Me)
            Case "frmroomcat"
                frmRoomCat.ShowDialog(Me)
            Case "frmaccalloc"
                frmAccAlloc.ShowDialog(Me)
            Case "frmroomrate"
                frmRoomRate.ShowDialog(Me)
            Case "frmcompany"
                frmCompany.ShowDialog(Me)
            Case "setupdb"
                SetupDB.ShowDialog(Me)
            Case "frmposlist"
                frmPOSlist.ShowDialog(Me)
            Case "frmuserpasswords"
                frmUserPasswords.ShowDialog(Me)
            Case "frmothers2"
                frmOthers2.ShowDialog(Me)
            Case "frmcountry"
                frmCountry.ShowDialog(Me)
            Case "frmpastelvariables"
                frmPastelVariables.loadItem(0)
            Case "frmfuncroom"
                frmFuncRoom.ShowDialog(Me)
            Case "frmmeal"
                frmMeal.ShowDialog(Me)
            Case "frmothers"
                frmOthers.ShowDialog(Me)
            Case "frmcashup"
                If frmCashup.Setup = True Then
                    frmCashup.ShowDialog(Me)
                End If
            Case "frmnightaudit"
                ' The night audit runs first, then the month-end check, so any month-end work
                ' follows the audit of the same day.
                NightAuditRun(True)
                CheckAndRunMonthEnd()
            Case "frmmonthend"
                DoMonthEnd()

            Case "frmguestdata"
                frmGuestData.ShowDialog(Me)

            Case "frmroomtransfer"
                frmRoomTransfer.ShowDialog(Me)

            Case "frmcheckout"
                frmSearch.ShowDialog(Me)
            Case "frmrestaurant"
                frmRestaurant.ShowDialog(Me)
            Case "frmbar"
                frmBar.Dispose()
                frmBar.ShowDialog(Me)
            Case "frmpool"
                frmPool.Dispose()
                frmPool.ShowDialog(Me)
            Case "frmpayout"
                frmPayout.ShowDialog(Me)
            Case "frmfloatlister"
                frmFloatLister.ShowDialog(Me)
            Case "frmchekin"
                mnuIn_Click(Nothing, Nothing)
            Case "frmreservation"
                mnuResRoom_Click(Nothing, Nothing)
            Case "rptsalesdashboard"
                mnuRptSalesDashboard_Click(Nothing, Nothing)

            Case "rptmonetarymovement"
                mnuRptMonetaryMovement_Click(Nothing, Nothing)

            Case "rptallocsalesperformance"
                mnuRptAccAllPerformance_Click(Nothing, Nothing)

            Case "rptvatreport"
                mnuRptVATReport_Click(Nothing, Nothing)

            Case "rptnbtreport"
                mnuRptNTBReport_Click(Nothing, Nothing)

            Case "rpttransactionlist"
                mnuRptTransactionsLists_Click(Nothing, Nothing)

            Case "rptcurrentoutstandingprofit"
                mnuRptCurrentOutstandingDeposits_Click(Nothing, Nothing)

            Case "rptroomsheets"
                ExportToCSVRoomSheetFile()
            Case "rptroomstatus"
                RoomStatus.ShowDialog(Me)

            Case "rptexpectedinoutguest"
                frmINOUT.ShowDialog(Me)

            Case "rptexporttocsvfile"
                ' blpastel is raised only while ExportToCSVFile runs and is then cleared, so other
                ' code that reads the flag sees it set only during this export.
                blpastel = True
                ExportToCSVFile()
                blpastel = False
            Case "checkforupdate"
                CheckApplicationVersionOnCloud(1)
            Case "downloadnewversion"
                CheckApplicationVersionOnCloud(2)
            Case "frmhelp"
                If File.Exists("c:\4lodge\4LODGE4CleverDummies.chm") Then
                    ' The help file is opened through the shell's "open" verb, so the program
                    ' registered for .chm files displays it maximised.
                    Using proc As New Process()
                        Dim pi As New ProcessStartInfo("c:\4lodge\4LODGE4CleverDummies.chm")
                        pi.Verb = "open"
                        pi.WindowStyle = ProcessWindowStyle.Maximized
                        proc.StartInfo = pi
                        proc.Start()
                    End Using
                Else
                    MsgBox("Please copy the 4LODGE4CleverDummies.chm to the c:\4lodge folder")
                End If

            Case "frmabout"
                ' An error while disposing is ignored so the About box can still be set up as a
                ' dialog and shown.
                Try
                    FrmAbout.Dispose()
                Catch exc As Exception
                End Try
                FrmAbout.ShowInTaskbar = False
                FrmAbout.ShowIcon = False
                FrmAbout.lblShowProgress.Visible = False
                FrmAbout.ControlBox = True
                FrmAbout.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
                FrmAbout.ShowDialog(Me)

            Case "frmbanquetres"
                frmBanquetRes.Dispose()
                frmBanquetRes.ShowDialog(Me)
            Case "frmconfirmation"
                ' frmConfirmation serves both confirmation and banquet-out. This case clears the
                ' flag, and the next case sets it only for the length of the dialog, then clears
                ' it again.
                bBanquetOut = False
                frmConfirmation.Dispose()
                frmConfirmation.ShowDialog(Me)
            Case "frmbanquetout"
                bBanquetOut = True
                frmConfirmation.Dispose()
                frmConfirmation.ShowDialog(Me)
                bBanquetOut = False
            Case "4lodgeinitialize"
                frminitialize.Show(Me)
            Case "frmcheckinroomguest"
                frmSearch.ShowDialog(Me)
            Case "accommodationchargesreport"
                GetAccommodationChargesReport()
            Case "restorebackup"
                FrmRestoreProgress.ShowDialog(Me)
            Case "backupdatabase"
                ' A backup is taken only when IsServer() is true; on any other machine the menu
                ' choice does nothing.
                If IsServer() Then
                    TakeBackup()
                End If
            Case "frmdepositreceived"
                frmSearch.ShowDialog(Me)
            Case "frmcancelreservation"
                frmSearch.ShowDialog(Me)
            Case "frmmaintainreservations"
                frmSearch.ShowDialog(Me)
            Case "frmreprintreservation"
                frmSearch.ShowDialog(Me)
            Case "frmreservationconfirmations"
                frmSearch.ShowDialog(Me)
            Case "nightauditreport"
                frmNightAuditListNew.loadItem()
            Case "frmstaffdata"
                mnuEmployee_Click()
            Case "frmviewarchive"
                mnuRT_Click(Nothing, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Report header values come from the report connection first. The data query then decides
    ''' which report to show: cryNoRecords with a "No Record" caption when there are no rows, or
    ''' cryAccoChargesReport bound to the rows. Both reports are closed and disposed on either path,
    ''' and any exception ends in a message box.
    ''' </summary>
    Private Sub GetAccommodationChargesReport()
        Dim ComName As String, ComFilter As String
        Dim RptSource As Object
        Try

            Dim cryRpt As New cryNoRecords
            RptSource = New cryAccoChargesReport

            ' These stay empty if the connection fails or the heading query returns no row, so the
            ' report headers are then blank.
            ComName = ""
            ComFilter = ""
            Dim strsql As String
            If openConnectionReport() Then
                Call check_RStemp()
                ' Company and Report are joined without a condition, and only the first row of the
                ' result is used for the name and the heading.
                strsql = "SELECT company1.Company_Name, Report.Report_Heading FROM [4Lodge].dbo.company as company1, Report;"
                rstemp = getRSreport(strsql)
                If rstemp.RecordCount = 0 Then
                Else
                    ComName = IIf(IsDBNull(rstemp.Fields("Company_Name").Value) = True, "", rstemp.Fields("Company_Name").Value)
                    ComFilter = IIf(IsDBNull(rstemp.Fields("Report_Heading").Value) = True, "", rstemp.Fields("Report_Heading").Value)
                End If
            End If

            CType(RptSource.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = ComName
            CType(RptSource.ReportDefinition.Sections("Section1").ReportObjects("txtFilter"), TextObject).Text = ComFilter
            CType(RptSource.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "Accommodation Charges Report"

            ' Each room transaction is joined to its guest and its night-audit totals, so a
            ' transaction appears once for every night-audit row it has.
            strsql = "SELECT aRT.room_trans_no, CAST(aRT.room_trans_date AS date) AS room_trans_date, aRT.guest_id, aRT.room_no, CAST(aRT.lenght_of_stay AS date) AS lenght_of_stay, guest.first_name, guest.last_name, artna.room_night_audit_total FROM [4Lodge].dbo.guest INNER JOIN aroom_transaction AS aRT ON guest.guest_id = aRT.guest_id INNER JOIN aroom_transaction_night_audit AS aRTNA ON aRT.room_trans_no = aRTNA.room_trans_no"
            rstemp = getRSreport(strsql)
            If rstemp.RecordCount = 0 Then
                CType(cryRpt.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = ComName
                CType(cryRpt.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "Accommodation Charges Report"
                frmReportShow.Text = "No Record"
                frmReportShow.CrViewer1.ReportSource = cryRpt
                Cursor.Current = Cursors.Default
                frmReportShow.ShowDialog()
                cryRpt.Close()
                cryRpt.Dispose()
                RptSource.Close()
                RptSource.Dispose()
                Exit Sub
            End If

            RptSource.Database.Tables(0).SetDataSource(rstemp)
            frmReportShow.CrViewer1.ReportSource = RptSource
            frmReportShow.ShowDialog()
            RptSource.Close()
            RptSource.Dispose()
            cryRpt.Close()
            cryRpt.Dispose()
        Catch ex As Exception
            MsgBox("There occured some error while generating report!.." & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Each pass loads the enabled menu rows (mnu_bit not 0) of one parent ID from 1 to 5, picks
    ''' the mask for that group and switches each named menu item. Example: Mnu_Bit 4 with mask 6
    ''' gives 4 And 6 = 4, so the item is enabled; with mask 3 it gives 0, so it is disabled.
    ''' </summary>
    Private Function SetPermissions() As Boolean
        Dim wLv1 As Short, lv_level
        Dim rs As New ADODB.Recordset
        ' Any failing row, such as a MnuName with no matching menu item, is skipped and the loop
        ' carries on.
        On Error Resume Next
        For wLv1 = 1 To 5
            Call check_RStemp()
            rstemp.Open("Select * from Menus Where mnu_bit <>0 And Menu_ParentID = " & wLv1 & " AND MenuType ='menu' Order BY 1", Cnn)
            If rstemp.RecordCount = 0 Then
            Else
                If wLv1 = 1 Then
                    lv_level = gUpBit
                ElseIf wLv1 = 2 Then
                    lv_level = gMaBit
                ElseIf wLv1 = 3 Then
                    lv_level = gReBit
                ElseIf wLv1 = 4 Then
                    lv_level = gRTBit
                ElseIf wLv1 = 5 Then
                    lv_level = gRPBit
                End If
                ' A row's item is enabled when the AND is non-zero, because VB treats any non-zero
                ' number as True.
                While rstemp.EOF = False
                    If (rstemp.Fields("Mnu_Bit").Value And lv_level) Then
                        MenuItems(rstemp.Fields("MnuName").Value).Enabled = True
                    Else
                        MenuItems(rstemp.Fields("MnuName").Value).Enabled = False
                    End If
                    rstemp.MoveNext()
                End While
            End If
        Next

    End Function

    Public Sub mnuguest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmGuestData.ShowDialog()
    End Sub

    Public Sub mnumeals_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmMeal.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the forms' closing events.
    ''' </summary>
    Private Sub mnuExit_Click()
        End
    End Sub

    Public Sub mnuOthers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmOthers.ShowDialog()
    End Sub

    Private Sub mnuEmployee_Click()
        FrmStaffData.ShowDialog(Me)
    End Sub

    Public Sub mnuOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmCheckout.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Each character of secret is XORed with the character code of the password character at the
    ''' same position, with the password repeating. Applying it again with the same password
    ''' restores the text. The password must not be empty, because Mod by zero raises an error.
    ''' </summary>
    Private Function Encrypt(ByVal secret As String, ByVal PassWord As String) As String
        Dim tmp1 As String, p As Integer, i As Short
        p = Len(PassWord)
        For i = 1 To Len(secret)
            ' True is -1 in VB, so when i Mod p is 0 the index gains p and stays in range 1 to p.
            ' Example: p = 3 gives i = 3 to 0 + 3 = 3, and i = 4 to 1.
            tmp1 = Asc(Mid(PassWord, i Mod p - p * (i Mod p = 0), 1))
            ' secret is passed ByVal, so the caller's string is left unchanged and only the
            ' returned copy is altered.
            Mid(secret, i, 1) = Chr(Asc(Mid(secret, i, 1)) Xor tmp1)
        Next i
        Encrypt = secret
    End Function
    ''' <summary>
    ''' Returns an empty string when serverPath does not exist as a folder, otherwise the serial
    ''' number of the drive that holds it.
    ''' </summary>
    Private Function getSerialNumber() As String
        Dim clsid As New System.Guid("0D43FE01-F093-11CF-8940-00A0C9054228")
        Dim fs As Scripting.FileSystemObject
        Dim DriveSN As Scripting.Folder
        ' The COM class is created from its class ID and used through the
        ' Scripting.FileSystemObject interface.
        fs = Activator.CreateInstance(Marshal.GetTypeFromCLSID(clsid))
        getSerialNumber = ""
        If fs.FolderExists(serverPath) Then
            DriveSN = fs.GetFolder(serverPath)
            getSerialNumber = DriveSN.Drive.SerialNumber
        End If
    End Function

End Class
