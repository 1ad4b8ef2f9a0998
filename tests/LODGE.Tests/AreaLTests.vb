' Area L (licence, registration, vouchers, updates, WhatsApp, ping check, about box): each job through the
' program's own code as it joins it, run to the licence service's refusal (nothing answers at the addresses the
' program's settings give) and the program's own answer; then the rules the jobs rest on. Every test begins
' behind the licence checks: the test database is the seed's unregistered install, or carries a voucher and a
' code that the licence service never confirms.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports LODGE

<Collection("Program")>
Public Class AreaLTests
    Inherits WindowTests

    ''' <summary>The program's default form instances (My.Forms), as its own code reaches them.</summary>
    Private Shared Function Forms() As LODGE.My.MyProject.MyForms
        Return LODGE.My.MyProject.Forms
    End Function

    ''' <summary>The licence state goes back to how the program starts, for the tests that follow.</summary>
    Public Overrides Sub Dispose()
        LicenseMgmt.IsTrial = False
        LicenseMgmt.TrialExpired = False
        SecurityCheck = False
        MyBase.Dispose()
    End Sub

    ''' <summary>The test database as the seed leaves it (unregistered), the licence state as at start-up.</summary>
    Private Sub Unregistered()
        TestDb.Reset()
        LicenseMgmt.ConfigureLicenseClient()
        LicenseMgmt.IsTrial = False
        LicenseMgmt.TrialExpired = False
        SecurityCheck = False
        IsBORegistered = True
    End Sub

    ''' <summary>An install that says it is registered: a server voucher and a server code the service never confirmed.</summary>
    Private Sub RegisteredServer()
        Unregistered()
        cnnDB.Execute("UPDATE CompanyExt SET Company_VNO = 'LV-1001' WHERE CompanyID = 1")
        cnnDB.Execute("UPDATE Terminals SET POS_Code = 'SRV-CODE-1' WHERE POS_Name = 'Server'")
    End Sub

    Private Sub AddTerminal(ByVal name As String)
        cnnDB.Execute("INSERT INTO Terminals (POS_CID, POSID, POS_Name, POS_IPAddress, POS_DeclarationID, POS_Float, POS_RefID, POS_Disabled) VALUES (2, 2, '" & name & "', '10.0.0.2', 2, 0, 0, 0)")
    End Sub

    ' ---- L1 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub VerifyLicence_RegisteredServer_IsRefusedWhenTheLicenceServiceDoesNotAnswer()
        RegisteredServer()
        Using d As New OBDialogs(DialogResult.OK)
            Forms.FrmAbout.ManualLicenseVerfiy = False
            Forms.FrmAbout.LicenseVerification()
            Assert.False(LicenseMgmt.IsTrial)
            Assert.True(d.SaidAny("Error while validating company name from cloud!"))
            Assert.False(SecurityCheck)
            ' Only a confirmed licence stamps the verification date.
            Assert.True(IsDBNull(TestDb.Scalar("select VeriDt from CompanyExt where CompanyID = 1")))
        End Using
    End Sub

    ' ---- L2 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub TrialStart_IsAnExpiredTrialAsTheCodeStands()
        Unregistered()
        Using d As New OBDialogs(DialogResult.OK)
            Assert.True(LicenseMgmt.IsApplicationTrial())
            LicenseMgmt.CheckTrialValidity()
            Assert.True(d.SaidAny("4LODGE is unable to establish connection to 4Lodge license cloud"))
            ' Nothing assigns the version's expiry date, so no day lies within the trial window.
            Assert.Equal(Date.MinValue, LicenseMgmt.VersionExpDt)
            Assert.True(LicenseMgmt.TrialExpired)
        End Using
    End Sub

    <Fact>
    Public Sub GracePeriod_FirstRefusalStampsTheDate_NewBookingsOpenForTenDaysThenAreRefused()
        Unregistered()
        SelectCell("101")
        Using d As New OBDialogs(DialogResult.OK)
            LicenseMgmt.IsApplicationTrial()
            ' First refusal: today is kept as the start of the grace period and nothing opens.
            Forms.frmMain.mnuResRoom_Click(Nothing, Nothing)
            Assert.Equal(Today, CDate(TestDb.Scalar("select Company_TerminateDate from company where CompanyID = 1")))
            Assert.False(d.SaidAny("Room Rate"))
            Assert.False(d.SaidAny("4LODGE Expired"))
            ' Nine days on the booking goes ahead (here to the room check: room 101 has no rate).
            cnnDB.Execute("UPDATE company SET Company_TerminateDate = '" & Today.AddDays(-9) & "'")
            Forms.frmMain.mnuResRoom_Click(Nothing, Nothing)
            Assert.True(d.SaidAny("You do not have any Room Rate available for this Room Type"))
            Assert.False(d.SaidAny("4LODGE Expired"))
            ' From the tenth day it is refused; walk-ins go by the same rule.
            cnnDB.Execute("UPDATE company SET Company_TerminateDate = '" & Today.AddDays(-10) & "'")
            d.Said.Clear()
            Forms.frmMain.mnuResRoom_Click(Nothing, Nothing)
            Forms.frmMain.mnuIn_Click(Nothing, Nothing)
            Assert.Equal(2, d.Said.Where(Function(s) s.Contains("New Reservation may only be made with registered versions")).Count)
            Assert.Equal(Today.AddDays(-10), CDate(TestDb.Scalar("select Company_TerminateDate from company where CompanyID = 1")))
        End Using
    End Sub

    <Fact>
    Public Sub LicenceGate_RegisteredInstallWithoutConfirmedLicence_IsRefusedWithAMessage()
        RegisteredServer()
        SelectCell("101")
        Using d As New OBDialogs(DialogResult.OK)
            LicenseMgmt.IsApplicationTrial()
            Assert.False(Forms.frmMain.checkSecurity())
            Assert.True(d.SaidAny("Unable to determine License for 4LODGE !"))
        End Using
    End Sub

    <Fact>
    Public Sub MonthEnd_IsRefusedOnATrial()
        Unregistered()
        Using d As New OBDialogs(DialogResult.Yes)
            LicenseMgmt.IsApplicationTrial()
            Forms.frmMain.DoMonthEnd()
            Assert.True(d.SaidAny("This PC is not registered"))
            Assert.Equal(1, CInt(TestDb.Scalar("select count(*) from MonthEnd")))
        End Using
    End Sub

    <Fact>
    Public Sub TrialCheck_TakesAVoucherWithoutAServerCodeForATrial()
        Unregistered()
        cnnDB.Execute("UPDATE CompanyExt SET Company_VNO = 'LV-1001' WHERE CompanyID = 1")
        Assert.True(LicenseMgmt.IsApplicationTrial())
    End Sub

    <Fact>
    Public Sub TrialCheck_MakesTheFirstTerminalTheServerWhenNoneIs()
        Unregistered()
        cnnDB.Execute("UPDATE Terminals SET POS_Name = 'Front', POS_IPAddress = '10.0.0.1' WHERE POS_CID = 1")
        LicenseMgmt.UpdatePOStoServer()
        Assert.Equal("Server", TestDb.Scalar("select POS_Name from Terminals where POS_CID = 1"))
    End Sub

    ' ---- L3 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub RegisterOnline_EmptyOrUnconfirmedVoucher_IsRefusedAndNothingIsWritten_RegisterLaterReturns()
        Unregistered()
        Dim drive = Sub(form As Form)
                        Dim f = CType(form, frmRegister)
                        f.cmdNext.PerformClick()
                        f.txtVoucherNumber.Text = "LV-2002"
                        f.txtEMailAddress.Text = "desk@hill-lodge.example"
                        f.txtAddress.Text = "1 Hill Road"
                        f.txtContactNumber.Text = "0123456789"
                        f.cmdNext.PerformClick()
                        f.cmdRegisterLater.PerformClick()
                    End Sub
        Using d As New OBDialogs(DialogResult.OK, GetType(frmRegister), drive)
            Forms.frmMain.Show()
            Using f As New frmRegister
                f.ShowDialog()
            End Using
            Assert.True(d.SaidAny("Please enter Voucher Number!"))
            Assert.True(d.SaidAny("Voucher number is not valid!"))
            Assert.True(IsDBNull(TestDb.Scalar("select Company_VNO from CompanyExt where CompanyID = 1")))
            Assert.True(IsDBNull(TestDb.Scalar("select POS_Code from Terminals where POS_Name = 'Server'")))
            Assert.Equal("My Lodge", TestDb.Scalar("select Company_Name from company where CompanyID = 1"))
            ' Register Later ends the dialog and leaves the main window in use again.
            Assert.True(Forms.frmMain.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterOnline_ServiceFaultsAreShownInTheUsersWords()
        Dim f As New frmRegister
        Assert.Equal("This voucher number is already used!", f.GetMessage("voucher is already used"))
        Assert.Equal("Server not available please try again!", f.GetMessage("SQL server error"))
        Assert.Equal("some new fault", f.GetMessage("some new fault"))
        f.Dispose()
    End Sub

    ' ---- L4 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub TerminalVouchers_EachIsCheckedOnline_AnUnconfirmedOneStopsTheRegistration()
        Unregistered()
        AddTerminal("Bar")
        Using d As New OBDialogs(DialogResult.OK)
            Forms.frmRegister.txtVoucherNumber.Text = "LV-2002"
            Dim f As New frmCheckVoucher
            f.Show()
            Dim grid = CType(f.Controls.Find("gridItem", True)(0), DataGridView)
            Assert.Equal(1, grid.Rows.Count)
            Assert.Equal("Bar", grid.Rows(0).Cells(0).Value)
            grid.CurrentCell = grid.Rows(0).Cells(1)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "LV-3003"
            grid.EndEdit()
            Assert.True(d.SaidAny("Voucher number is not valid!"))
            Assert.Equal("Invalid", grid.Rows(0).Cells(2).Value)
            CType(f.Controls.Find("cmdNext", True)(0), Button).PerformClick()
            Assert.True(d.SaidAny("Please fill in valid voucher to proceed!"))
            Assert.Equal(0, CInt(TestDb.Scalar("select count(*) from Terminals where POS_Code is not null")))
            f.Dispose()
        End Using
    End Sub

    ' ---- L5 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub RegisterTerminalDevice_VoucherTheServiceDoesNotConfirm_LeavesTheTerminalUnregistered()
        Unregistered()
        AddTerminal("Bar")
        Dim accepted As Boolean = True
        Dim drive = Sub(form As Form)
                        Dim reg = CType(form, frmRegisterPos)
                        reg.txtVoucherNumber.Text = "LV-3003"
                        reg.btnSubmit.PerformClick()
                        accepted = reg.IsValidVoucher
                        reg.btnCancel.PerformClick()
                    End Sub
        Using d As New OBDialogs(DialogResult.OK, GetType(frmRegisterPos), drive)
            Forms.frmPOS.txtPOSName.Text = "Bar"
            Forms.frmPOS.Show()
            Forms.frmPOS.cmdRegister.PerformClick()
            Assert.False(accepted)
            Assert.True(d.SaidAny("Voucher number is not valid!"))
            Assert.True(IsDBNull(TestDb.Scalar("select POS_Code from Terminals where POS_Name = 'Bar'")))
            Forms.frmPOS.Dispose()
        End Using
    End Sub

    ' ---- L6 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub CheckForUpdate_VersionServerDoesNotAnswer_NoUpdateIsOffered()
        Unregistered()
        Using d As New OBDialogs(DialogResult.OK)
            Forms.frmMain.doMenuForms("checkforupdate")
            Assert.True(d.SaidAny("No Update is available!"))
        End Using
    End Sub

    <Fact>
    Public Sub DownloadUpgrade_NoUpgradeOnTheServer_NothingIsDownloaded()
        Unregistered()
        Dim marker = "C:\4LODGE\4LODGE.ug"
        If File.Exists(marker) Then File.Delete(marker)
        Dim features As String = Nothing
        Dim drive = Sub(form As Form)
                        Dim upd = CType(form, frmCheckforUpdate)
                        features = upd.txtfeatures.Text
                        upd.btnInstall.PerformClick()
                        upd.btnCancel.PerformClick()
                    End Sub
        Using d As New OBDialogs(DialogResult.OK, GetType(frmCheckforUpdate), drive)
            Forms.frmMain.doMenuForms("downloadnewversion")
            Assert.Equal("", features)
            Assert.True(d.SaidAny("No 4LODGE Upgrade is available!"))
            Assert.False(File.Exists(marker))
            Assert.False(LicenseMgmt.UpdateCheck)
        End Using
    End Sub

    ' ---- L7 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub TerminalUpgrade_NewerVersionOnTheServerWithoutItsUpgrader_IsReported()
        Unregistered()
        serverPath = "\\lodge-server\c\4LodgeServer\"
        ' The server's copy of the program: any file of a later version than this one.
        Dim newer = GetType(FactAttribute).Assembly.Location
        Assert.True(FileVersionInfo.GetVersionInfo(newer).FileMajorPart > GetType(frmAddGuest).Assembly.GetName().Version.Major)
        Dim serverCopy = "\\lodge-server\c\4lodge\4LODGE.exe"
        File.Copy(newer, serverCopy, True)
        Try
            Using d As New OBDialogs(DialogResult.OK)
                GetType(frmAddGuest).GetMethod("UpgradeOnTerminals", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.frmAddGuest, Nothing)
                Assert.True(d.SaidAny("An upgrade is required, but the upgrade utility can not be located!"))
                Assert.False(File.Exists("C:\4LODGEUpgrade\4LODGESQLEXEUpgrades.exe"))
            End Using
        Finally
            File.Delete(serverCopy)
        End Try
    End Sub

    ' ---- L8 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub ApplyForWhatsApp_CloudDoesNotAnswer_NothingIsMarkedApplied()
        RegisteredServer()
        Dim drive = Sub(form As Form)
                        Dim w = CType(form, FrmCompanyContactDetailsForWhatsApp)
                        w.TxtContactName.Text = "Ann Desk"
                        w.TxtCellNumber.Text = "0821234567"
                        w.cmdSubmit.PerformClick()
                    End Sub
        Using d As New OBDialogs(DialogResult.OK, GetType(FrmCompanyContactDetailsForWhatsApp), drive)
            Forms.frmMain.doMenuForms("frmwupreg")
            Assert.Equal(0, CInt(TestDb.Scalar("select IsNull(Company_IsAppliedForWhatsApp, 0) from CompanyExt where CompanyID = 1")))
            Assert.True(IsDBNull(TestDb.Scalar("select Company_WhatsAppMobileNo from CompanyExt where CompanyID = 1")))
            Assert.False(_4POSWhatsApp.CheckWhatsAppStatus())
        End Using
    End Sub

    ' ---- L9 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub PingCheck_StableConnection_PassesEachTimeItRuns()
        ' As LicenseMgmt.CheckInternetConnection shows it and reads the result, twice in one run.
        For i = 1 To 2
            Forms.frmPingCheck.ShowDialog()
            Assert.True(frmPingCheck.PingTest)
            Assert.Equal(20, QueueResult.Count)
        Next
    End Sub

    ' ---- L10 -----------------------------------------------------------------------------------------------

    <Fact>
    Public Sub AboutBox_ShowsTheVoucherButNoCloudDetails_WhenTheCloudDoesNotAnswer()
        RegisteredServer()
        Dim shown As String = ""
        Dim drive = Sub(form As Form)
                        Dim a = CType(form, FrmAbout)
                        shown = a.LblApplicationVersionText.Text & "|" & a.LblVoucherNo.Text & "|" & a.LblCompany.Text.Trim() & "|" & a.TimerAction.Enabled
                        a.Close()
                    End Sub
        Using d As New OBDialogs(DialogResult.OK, GetType(FrmAbout), drive)
            Forms.frmMain.doMenuForms("frmabout")
        End Using
        Dim v = GetType(frmAddGuest).Assembly.GetName().Version
        Dim blank As New FrmAbout
        Assert.Equal("Application Version: " & v.Major & "." & v.Minor & "." & v.Build & "|Server Voucher No : LV-1001|" & blank.LblCompany.Text.Trim() & "|False", shown)
        blank.Dispose()
    End Sub

    ' ---- L11 -----------------------------------------------------------------------------------------------

    <Fact>
    Public Sub Eula_ShowsTheAgreementFileReadOnlyWithAnExitButton()
        Unregistered()
        Dim eula = "C:\4LODGE\4LODGEEULA.txt"
        Dim kept As String = If(File.Exists(eula), File.ReadAllText(eula), Nothing)
        File.WriteAllText(eula, "End-user licence agreement of this test.")
        Dim shown As String = ""
        Dim drive = Sub(form As Form)
                        Dim a = CType(form, frmRegisterAgree)
                        shown = a.Text & "|" & a.Text1.Text & "|" & a.Text1.ReadOnly & "|" & a.Command1.Visible & "|" & a.Command2.Text
                        a.Command2.PerformClick()
                    End Sub
        Try
            Using d As New OBDialogs(DialogResult.OK, GetType(frmRegisterAgree), drive)
                Forms.frmMain.doMenuForms("frmeula")
            End Using
            Assert.Equal("4LODGE EULA|End-user licence agreement of this test.|True|False|Exit", shown)
        Finally
            If kept Is Nothing Then File.Delete(eula) Else File.WriteAllText(eula, kept)
        End Try
    End Sub

    ' ---- L12 -----------------------------------------------------------------------------------------------

    <Fact>
    Public Sub HelpFile_Missing_AsksForItToBeCopied()
        Unregistered()
        Using d As New OBDialogs(DialogResult.OK)
            Forms.frmMain.doMenuForms("frmhelp")
            Assert.True(d.SaidAny("Please copy the 4LODGE4CleverDummies.chm to the c:\4lodge folder"))
        End Using
    End Sub
End Class
