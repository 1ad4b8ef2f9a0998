' Builds the main window at startup: it opens the guest and company recordsets, turns the
' company's stored times into today's cut-off DateTimes, runs the night audit check with a loading
' flag set, then builds the menu bar and applies permissions. The menu comes from the Menu table
' by recursion: rows under parent 1 become strip entries, and each descendant becomes a drop-down
' item tagged with its action string, kept in MenuItems under that tag and routed through one
' click handler to doMenuForms. Month end closes the newest MonthEnd row and opens the next one.
' The cloud version check compares the running version with a four-part version string to decide
' which dialog or message to show.
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	Private e As Object
	Private f As Object

	Friend WithEvents MainMenu1 As System.Windows.Forms.ToolStrip
	''' <summary>
	''' Keyed by action string, so items sharing an action overwrite each other and the last one
	''' built is kept; every item with no action shares the empty-string key.
	''' </summary>
	Dim MenuItems As New Dictionary(Of String, ToolStripItem)
	Friend WithEvents LblCompany As System.Windows.Forms.Label
	Public WithEvents mnuResRoom As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents btnToday As System.Windows.Forms.Button
	Public WithEvents cmdCurrentMonth As System.Windows.Forms.Button

	''' <summary>
	''' Passes mnuResRoom as sender with fresh EventArgs so both menu entries run the same handler.
	''' </summary>
	Public Sub mnuResRoomC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuResRoomC.Click
		mnuResRoom_Click(mnuResRoom, New System.EventArgs())
	End Sub


	Public Sub mnuRoom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		frmRoom.ShowDialog(Me)
	End Sub


	Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		NewNightAuditID = GetNewNightAuditID
		' Alpha 0 makes the flat border fully transparent while keeping its white colour channels.
		cmdSearch.FlatAppearance.BorderColor = Color.FromArgb(0, 255, 255, 255)
		cmdBanquet.Visible = False
		check_RS()
		rs.Open("select * from guest", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
		' Uses the executable's file version, major and minor only; for file version 3.2 the
		' caption gains " v.3.2.".
		Me.Text = Me.Text & " v." & FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart & "."
		check_RStemp()
		rstemp.Open("select * from company", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
		' Without a company row the cut-off times and late-arrival flag are left as they were.
		If rstemp.RecordCount <> 0 Then
			LblCompany.Text = rstemp.Fields("Company_Name").Value
			Dim strCompany_NightAudit As String
			lblPath.Text = serverPath
			strCompany_NightAudit = Today
			' Each stored time is text whose first two characters are the hour and last two the
			' minute; "2230" becomes today's date plus " 22:30:00" before CDate. A null field
			' gives "0:0:00", which is midnight today.
			strCompany_NightAudit = strCompany_NightAudit & " " & If(IsDBNull(rstemp.Fields("Company_NightAudit").Value), "0", Strings.Left(rstemp.Fields("Company_NightAudit").Value, 2)) & ":" & If(IsDBNull(rstemp.Fields("Company_NightAudit").Value), "0", Strings.Right(rstemp.Fields("Company_NightAudit").Value, 2))
			strCompany_NightAudit = strCompany_NightAudit & ":00"
			dCompany_NightAudit = CDate(strCompany_NightAudit)
			strCompany_NightAudit = Today
			strCompany_NightAudit = strCompany_NightAudit & " " & If(IsDBNull(rstemp.Fields("Company_NightAudit_CutOff").Value), "0", Strings.Left(rstemp.Fields("Company_NightAudit_CutOff").Value, 2)) & ":" & If(IsDBNull(rstemp.Fields("Company_NightAudit_CutOff").Value), "0", Strings.Right(rstemp.Fields("Company_NightAudit_CutOff").Value, 2))
			strCompany_NightAudit = strCompany_NightAudit & ":00"
			dCompany_NightAudit_CutOff = CDate(strCompany_NightAudit)
			strCompany_NightAudit = Today
			strCompany_NightAudit = strCompany_NightAudit & " " & If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value), "0", Strings.Left(rstemp.Fields("Company_CO_CutOff").Value, 2)) & ":" & If(IsDBNull(rstemp.Fields("Company_CO_CutOff").Value), "0", Strings.Right(rstemp.Fields("Company_CO_CutOff").Value, 2))
			strCompany_NightAudit = strCompany_NightAudit & ":00"
			dCompany_CO_CutOff = CDate(strCompany_NightAudit)
			strCompany_NightAudit = Today
			strCompany_NightAudit = strCompany_NightAudit & " " & If(IsDBNull(rstemp.Fields("Company_CI_CutOff").Value), "0", Strings.Left(rstemp.Fields("Company_CI_CutOff").Value, 2)) & ":" & If(IsDBNull(rstemp.Fields("Company_CI_CutOff").Value), "0", Strings.Right(rstemp.Fields("Company_CI_CutOff").Value, 2))
			strCompany_NightAudit = strCompany_NightAudit & ":00"
			dCompany_CI_CutOff = CDate(strCompany_NightAudit)

            blnChargeForLateArrivals = rstemp.Fields("Company_ChargeForLateArrivals").Value


        End If
        ' The flag is on only while NightAuditRun(False) runs, so that call can tell it was
        ' started by form load.
        FormLoading_NightAudit = True
        NightAuditRun(False)
        FormLoading_NightAudit = False
		' Unlike the caption, this label also shows the build number, taken from the assembly
		' version.
		lblVersion.Text = "Version: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
		' The menu items exist before SetPermissions runs.
		loadMenu()
		SetPermissions()
		' The handlers are called directly so the form opens on today's view and the current
		' month.
		btnToday_Click(btnToday, Nothing)
		cmdCurrentMonth_Click(cmdCurrentMonth, Nothing)

		If IsBORegistered AndAlso IsServer() Then
			Dim sMsgBox As String = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\BO\", "WhatsAppMsgBox4LODGE", "")
			' A missing or blank registry value counts as "0", so the prompt can appear until a
			' non-zero number is stored there.
			If Trim(sMsgBox) = "" Then
				sMsgBox = "0"
			End If

            If CInt(sMsgBox) = 0 Then
                Dim sSQL As Object
                sSQL = "SELECT IsNull(Company_IsAppliedForWhatsApp,0) AS Company_IsAppliedForWhatsApp FROM CompanyExt"
                Dim rs As ADODB.Recordset = getRS(sSQL)
                ' IsNull in the query turns a null flag into 0, which Not treats as not applied,
                ' so the prompt shows. This local rs hides the form-level rs.
                If Not rs.Fields("Company_IsAppliedForWhatsApp").Value Then
                    FrmWhatsAppRegPrompt.ShowDialog(Me)
                End If
            End If
        End If
	End Sub

	Private Sub loadMenu()
        Dim rsMenu As New ADODB.Recordset

        Try

            check_RS()

            MainMenu1.Font = New System.Drawing.Font("Segoe UI", 8)
            MainMenu1.Items.Clear()

            ' Sorting by parent and then by order keeps each filtered view in display order;
            ' hidden rows are excluded.
            rsMenu.Open("SELECT Menu.MenuID, Menu.Menu_ParentID, Menu.Menu_Name, Menu.Menu_Type, Menu.Menu_Action, Menu.Menu_Window, Menu.Menu_Bit, Menu.Menu_Help From Menu Where Menu.Menu_Section = 'LODGE' AND Menu.Menu_Hide=0 ORDER BY Menu.Menu_ParentID, Menu.Menu_Order", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

            ' Parent ID 1 marks the top level; only top-level rows of type "Menu" become strip
            ' entries, and other top-level rows are skipped.
            rsMenu.Filter = "Menu_ParentID=1"
            While Not rsMenu.EOF
                Dim x As Integer = 0
                If rsMenu.Fields("Menu_Type").Value = "Menu" Then
                    Dim sMenu As String = rsMenu.Fields("Menu_Name").Value
                    Dim ti As New ToolStripMenuItem(sMenu)

                    ' The whole subtree is built before the entry is added to the strip.
                    buildMenusNew(rsMenu.Fields("MenuID").Value, rsMenu, ti)
                    MainMenu1.Items.Add(ti)
                End If
                rsMenu.MoveNext()
            End While

            check_RS()
        Catch ex As Exception
            ' Entries added before the error stay on the strip.
            MessageBox.Show(Me, ex.Message, "Menu Error", MessageBoxButtons.OK)

        End Try
    End Sub

    ''' <summary>
    ''' Clone gives this level its own cursor and filter over the same rows, so filtering here does
    ''' not move the caller's position. Each call clones rsMain again, not its parent's clone, so
    ''' every level starts unfiltered.
    ''' </summary>
    Private Sub buildMenusNew(parentID As Integer, ByRef rsMain As ADODB.Recordset, ByRef item As ToolStripMenuItem)
        Dim rsMenu As New ADODB.Recordset
        rsMenu = rsMain.Clone(ADODB.LockTypeEnum.adLockUnspecified)
        rsMenu.Filter = "Menu_ParentID=" & parentID
        While Not rsMenu.EOF
            Dim sMenu As String = rsMenu.Fields("Menu_Name").Value
            Dim it As ToolStripItem
            ' Every child row becomes a clickable item whatever its Menu_Type, and all of them
            ' share one handler.
            it = item.DropDownItems.Add(sMenu, Nothing, AddressOf MainMenu1_ItemClicked)
            ' A null action becomes "", so the Tag is always a string.
            it.Tag = IIf(IsDBNull(rsMenu.Fields("Menu_Action").Value), "", rsMenu.Fields("Menu_Action").Value)
            MenuItems(it.Tag) = it
            ' Recursion nests grandchildren under the item just created, so the menu is as deep as
            ' the parent chain in the table.
            buildMenusNew(rsMenu.Fields("MenuID").Value, rsMain, it)
            rsMenu.MoveNext()
        End While


    End Sub

    Private Sub MainMenu1_ItemClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim tsi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' Items with an empty tag, such as submenu headers, do nothing when clicked.
        If Not String.IsNullOrEmpty(tsi.Tag) Then
            doMenuForms(tsi.Tag)

        End If

    End Sub

    Public Sub DoMonthEnd()
        Try
            ' Trial installs only get the registration message.
            If IsTrial = False Then
                If MessageBox.Show(Me, "Are you sure to run Month End?", "Month End", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    ' Stamps the newest MonthEnd row with the current time, then opens a new row
                    ' dated one day later; run at 15:00 on the 10th, the closed row gets the 10th
                    ' at 15:00 and the new one the 11th at 15:00.
                    Cnn.Execute("Update MonthEnd set MonthEnd_Date='" & Now & "' where MonthEndId=(Select Max(MonthEndId) From MonthEnd)")
                    Cnn.Execute("Insert Into MonthEnd(MonthEnd_Date) Values('" & Now.AddDays(1) & "')")

                    MessageBox.Show(Me, "Month End process completed.", "Month End", MessageBoxButtons.OK)
                End If
            Else
                MessageBox.Show(Me, "This PC is not registered. Please contact 4LODGE support!", "Month End", MessageBoxButtons.OK)
            End If

            ' The month view refreshes whether or not the user confirmed.
            cmdCurrentMonth_Click(cmdCurrentMonth, Nothing)

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Month End Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Section 1 compares versions. Any other value opens the dialog straight away in download
    ''' mode. The function sets no return value, so callers get Nothing.
    ''' </summary>
    Public Function CheckApplicationVersionOnCloud(Section As Integer)
        Dim maj As Integer = My.Application.Info.Version.Major
        Dim min As Integer = My.Application.Info.Version.Minor
        Dim bui As Integer = My.Application.Info.Version.Build
        Dim IsIT As Boolean = False
        Dim isNewVersion As Boolean = False
        If Section = 1 Then
            Dim ver As String = GetApplicationVersionOnCloud("4LODGE")
            Dim isP As Boolean = False
            If ver <> "" Then
                ' Only a four-part version string is checked; any other non-empty string ends the
                ' check with no message.
                If ver.Split(".").Length = 4 Then
                    Dim pb() As String = ver.Split(".")
                    Dim ver3p As String = pb(0) & "." & pb(1) & "." & pb(2)
                    isP = IIf(pb(3) = 0, False, True)
                    ' When the cloud build part is 0, no dialog or message is shown at all.
                    If pb(2) <> 0 Then
                        If isP = True Then
                            If maj < pb(0) Then
                                isNewVersion = True
                            ElseIf maj <= pb(0) And min < pb(1) Then
                                isNewVersion = True
                            ElseIf maj <= pb(0) And min <= pb(1) And bui < pb(2) Then
                                isNewVersion = True
                            End If
                        Else
                            If maj < pb(0) Then
                                isNewVersion = True
                            ElseIf maj <= pb(0) And min < pb(1) Then
                                isNewVersion = True
                            End If
                        End If
                        If isNewVersion Then
                            frmCheckforUpdate.ShowDialog()
                        Else
                            MsgBox("No Update is available!", MsgBoxStyle.Information)
                        End If
                    End If
                End If
            Else
                ' An empty result from the cloud lookup is reported as no update.
                MsgBox("No Update is available!", MsgBoxStyle.Information)
            End If

        Else
            frmCheckforUpdate.Text = "4LODGE Upgrade"
            frmCheckforUpdate.Label2.Text = "New 4LODGE Upgrade is available."
            frmCheckforUpdate.btnInstall.Text = "Download New Upgrade"
            ' Setting intDownloadUpdate to 1 before ShowDialog puts the shared dialog into
            ' upgrade-download mode.
            frmCheckforUpdate.intDownloadUpdate = 1
            frmCheckforUpdate.ShowInTaskbar = False
            frmCheckforUpdate.ShowIcon = False
            frmCheckforUpdate.ShowDialog(Me)
        End If

    End Function

End Class
