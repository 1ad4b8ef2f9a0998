' Area G (configuration): each job through the forms' own handlers, as a user drives them (fields set,
' buttons clicked), against the test database; then the rules the jobs rest on.
Imports System.Reflection
Imports System.Windows.Forms
Imports LODGE

Friend Module GData
    ''' <summary>A room type; returns its typeID.</summary>
    Public Function RoomType(ByVal code As String, ByVal desc As String) As Integer
        Cnn.Execute("insert into room_type (typeCode, typeDesc) values ('" & code & "', '" & desc & "')")
        Return CInt(TestDb.Scalar("select max(typeID) from room_type"))
    End Function

    ''' <summary>An allocated account (credit, sale); returns its ID.</summary>
    Public Function Account(ByVal desc As String, Optional ByVal fixCost As Decimal = 0) As Integer
        Cnn.Execute("insert into allocated_acc (allocated_accDesc, allocated_accType, allocated_accSale, allocated_accFixCost) values ('" & desc & "', 1, 1, " & fixCost & ")")
        Return CInt(TestDb.Scalar("select max(allocated_accID) from allocated_acc"))
    End Function

    ''' <summary>A double click on a list row.</summary>
    Public Sub DoubleClickRow(ByVal list As ListView, ByVal text As String)
        For Each row As ListViewItem In list.Items
            row.Selected = (row.Text = text)
        Next
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A click on a button: its Click event, as a user's click raises it. (Mono leaves a form that a
    ''' modal dialog disabled still disabled when that dialog ends by Dispose, so PerformClick, which
    ''' skips disabled buttons, would do nothing there.)
    ''' </summary>
    Public Sub Click(ByVal b As Button)
        If b.CanFocus Then b.Focus()
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ''' <summary>A key typed into a control.</summary>
    Public Sub Press(ByVal c As Control, ByVal key As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(key)})
    End Sub

    ''' <summary>A row typed on a grid's new-row line: each value into the next shown cell, as the user types and tabs.</summary>
    Public Sub TypeRow(ByVal grd As DataGridView, ByVal ParamArray values() As String)
        Dim row = grd.NewRowIndex
        Dim cols = grd.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).ToArray()
        For i = 0 To values.Length - 1
            TypeCell(grd.Rows(row).Cells(cols(i).Index), values(i))
        Next
    End Sub

    ''' <summary>A value typed into a grid cell: the user clicks it, types and leaves it.</summary>
    Public Sub TypeCell(ByVal cell As DataGridViewCell, ByVal value As String)
        cell.DataGridView.CurrentCell = cell
        cell.DataGridView.BeginEdit(True)
        cell.DataGridView.EditingControl.Text = value
        cell.DataGridView.EndEdit()
    End Sub

    ''' <summary>The builder dialog of one price cell: picks the account, gives its price, exits.</summary>
    Public Sub BuildPrice(ByVal d As OBDialogs, ByVal account As String, ByVal price As String)
        d.On(Of frmRoomRateAccAlloc)(Sub(f)
                                         Click(f.BtnAdd)
                                         Click(f.BtnClose)
                                     End Sub)
        d.On(Of frmAccAlloc)(Sub(f) DoubleClickRow(f.lv, account))
        d.On(Of frmAccAllocDataSelect)(Sub(f)
                                           f.txtFCost.Text = price
                                           Click(f.cmdClose)
                                       End Sub)
    End Sub

    ''' <summary>The program's default form instances (My.Forms).</summary>
    Public ReadOnly Property Forms() As LODGE.My.MyProject.MyForms
        Get
            Return LODGE.My.MyProject.Forms
        End Get
    End Property
End Module

<Collection("Program")>
Public Class AreaGTests
    Inherits WindowTests

    ' ---- G1 rooms ---------------------------------------------------------------------------

    <Fact>
    Public Sub Room_IsAddedWithItsTypeAndHousekeeping_AndEditedInPlace()
        TestDb.Reset()
        Dim typeID = RoomType("DBL", "Double Room")
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmRoom)(Sub(r)
                                 d.On(Of frmRoomData)(Sub(f)
                                                          f.Text1.Text = "101"
                                                          f.Combo1.SelectedValue = typeID
                                                          f.txtMaxAdult.Text = "2"
                                                          f.cmbHKType.SelectedIndex = 1
                                                          Click(f.cmdClose)
                                                      End Sub)
                                 Click(r.BtnAdd)
                                 Assert.Equal("101", r.LV.Items(0).Text)
                                 d.On(Of frmRoomData)(Sub(g)
                                                          Assert.Equal("Double Room", g.Combo1.Text)
                                                          Assert.Equal("Per Night", g.cmbHKType.Text)
                                                          g.txtMaxAdult.Text = "3"
                                                          Click(g.cmdClose)
                                                      End Sub)
                                 DoubleClickRow(r.LV, "101")
                                 Click(r.BtnClose)
                             End Sub)
            Forms.frmMain.doMenuForms("frmroom")
            Assert.Equal(typeID, Count("select typeID from room where room_no = '101'"))
            Assert.Equal(3, Count("select maxAdult from room where room_no = '101'"))
            Assert.Equal(1, Count("select HKType from room where room_no = '101'"))
        End Using
    End Sub

    <Fact>
    Public Sub Room_NumberInUseIsRefused()
        TestDb.Reset()
        Dim typeID = RoomType("DBL", "Double Room")
        Cnn.Execute("insert into room (room_no, typeID, maxAdult) values ('101', " & typeID & ", 2)")
        Using d As New OBDialogs(DialogResult.OK)
            Forms.frmRoom.Show()
            Forms.frmRoom.mowd = "add"
            Dim f = Forms.frmRoomData
            f.Show()
            f.Text1.Text = "101"
            f.txtMaxAdult.Text = "4"
            Click(f.cmdClose)
            Assert.True(d.SaidAny("Already Exist"))
            Assert.Equal(2, Count("select maxAdult from room where room_no = '101'"))
            f.Dispose()
            Forms.frmRoom.Dispose()
        End Using
    End Sub

    ' ---- G2 room types ----------------------------------------------------------------------

    <Fact>
    Public Sub RoomType_IsAddedAndAnEditKeepsItsDisabledFlag()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmRoomCat)(Sub(c)
                                    d.On(Of frmRoomCatData)(Sub(f)
                                                                f._data_1.Text = "DBL"
                                                                f._data_2.Text = "Double Room"
                                                                f.chkDisabled.Checked = True
                                                                Click(f.cmdClose)
                                                            End Sub)
                                    Click(c.BtnAdd)
                                    d.On(Of frmRoomCatData)(Sub(g)
                                                                Assert.True(g.chkDisabled.Checked)
                                                                g._data_2.Text = "Double"
                                                                Click(g.cmdClose)
                                                            End Sub)
                                    DoubleClickRow(c.lv, CStr(TestDb.Scalar("select typeID from room_type where typeCode = 'DBL'")))
                                    Click(c.BtnClose)
                                End Sub)
            Forms.frmMain.doMenuForms("frmroomcat")
            Dim typeID = TestDb.Scalar("select typeID from room_type where typeCode = 'DBL'")
            Assert.Equal("Double", TestDb.Scalar("select typeDesc from room_type where typeID = " & typeID))
            Assert.True(CBool(TestDb.Scalar("select type_disbaled from room_type where typeID = " & typeID)))
        End Using
    End Sub

    <Fact>
    Public Sub RoomType_WithoutACodeIsRefused()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            Dim f As New frmRoomCatData
            f.blnAdd = True
            f.Show()
            f._data_2.Text = "Double Room"
            Click(f.cmdClose)
            Assert.True(d.SaidAny("Please enter the Type Code"))
            Assert.Equal(0, Count("select count(*) from room_type"))
        End Using
    End Sub

    ' ---- G3/G4 rates and their builder prices -----------------------------------------------

    ''' <summary>The rate editor opened by "Add" on the rate list, with a description and a type.</summary>
    Private Function NewRate(ByVal typeID As Integer, ByVal desc As String) As frmRoomRateData
        Forms.frmRoomRate.Show()
        Dim f = Forms.frmRoomRateData
        f.blnAdd = True
        f.Loading = True
        f.Show()
        f.TxtDesctiption.Text = desc
        f.ComboRoomType.SelectedValue = typeID
        Return f
    End Function

    <Fact>
    Public Sub Rate_IsSavedWithItsBuilderPricesFlagsAndDays()
        TestDb.Reset()
        Dim typeID = RoomType("DBL", "Double Room")
        Account("Room Charge")
        Dim rateID As Integer
        Using d As New OBDialogs(DialogResult.Yes)
            BuildPrice(d, "Room Charge", "100.00")
            d.On(Of frmRoomRate)(Sub(r)
                                     d.On(Of frmRoomRateData)(Sub(f)
                                                                  rateID = CInt(f._data_3.Text)
                                                                  f.TxtDesctiption.Text = "Standard"
                                                                  f.ComboRoomType.SelectedValue = typeID
                                                                  Click(f.cmdWD1Ad)
                                                                  Assert.Equal("100.00", f.txtWD1Ad.Text)
                                                                  Click(f.cmdApplyAll)
                                                                  f.chkDefaultRate.Checked = True
                                                                  f.ChkIsRoomWiseRate.Checked = True
                                                                  f.txtChargTLevy.Text = "5.00"
                                                                  f.chkSat.Checked = False
                                                                  Click(f.cmdClose)
                                                              End Sub)
                                     Click(r.BtnAdd)
                                     Assert.Equal("Standard", r.lv.ListItems(1).SubItems(1))
                                     ' The program's idle handler (My.Application) enables the list again once the
                                     ' editor that ended by Dispose is gone; the test host has no such handler.
                                     r.Enabled = True
                                     Click(r.BtnClose)
                                 End Sub)
            Forms.frmMain.doMenuForms("frmroomrate")

            Assert.Equal(typeID, Count("select typeID from room_rate where rateID = " & rateID))
            Assert.Equal("Standard", TestDb.Scalar("select rateDesc from room_rate where rateID = " & rateID))
            Assert.True(CBool(TestDb.Scalar("select rateDefault from room_rate where rateID = " & rateID)))
            Assert.True(CBool(TestDb.Scalar("select IsRoomWiseRate from room_rate where rateID = " & rateID)))
            Assert.Equal(5D, CDec(TestDb.Scalar("select rate_ChargeTourLevy from room_rate where rateID = " & rateID)))
            Assert.False(CBool(TestDb.Scalar("select rateAvailToUseSat from room_rate where rateID = " & rateID)))
            Assert.True(CBool(TestDb.Scalar("select rateAvailToUseSun from room_rate where rateID = " & rateID)))
            Assert.Equal(100D, CDec(TestDb.Scalar("select rateWEnd4Adult from room_rate where rateID = " & rateID)))
            ' One row per price cell: weekday/weekend x 1-4 adults, extra adult, extra child.
            Assert.Equal(12, Count("select count(*) from rate_builder where rateBuilderRateID = " & rateID & " and rateBuilderAllocatedAccPrice = 100"))
            Assert.Equal(1, Count("select count(*) from room_rate"))
        End Using
    End Sub

    <Fact>
    Public Sub Rate_WithoutADescriptionIsRefused_AndUndoRemovesTheNewRate()
        TestDb.Reset()
        Dim typeID = RoomType("DBL", "Double Room")
        Using d As New OBDialogs(DialogResult.OK)
            Dim f = NewRate(typeID, "")
            Click(f.cmdClose)
            Assert.True(d.SaidAny("Please enter the room rate description"))
            Assert.Equal(1, Count("select count(*) from room_rate"))
            Click(f.cmdExit)
            Assert.Equal(0, Count("select count(*) from room_rate"))
            Forms.frmRoomRate.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Rate_OverlappingAnotherRateOfTheTypeIsRefused()
        TestDb.Reset()
        Dim typeID = RoomType("DBL", "Double Room")
        Cnn.Execute("insert into room_rate (typeID, rateDesc, rateFromDate, rateToDate, rateWDay1Adult) values (" & typeID & ", 'Season', '" & Today.AddDays(10) & "', '" & Today.AddDays(40) & "', 90)")
        Using d As New OBDialogs(DialogResult.Yes)
            Dim f = NewRate(typeID, "Standard")
            Dim rateID = CInt(f._data_3.Text)
            f.dtFrom.Value = Today
            f.dtTo.Value = Today.AddDays(20)
            Click(f.cmdClose)
            Assert.True(d.SaidAny("Conflict Detected for Rate Period"))
            Assert.Equal(0, Count("select typeID from room_rate where rateID = " & rateID))
            Click(f.cmdExit)
            Forms.frmRoomRate.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Builder_RefusesAnAccountTwiceInACell_AndKeepsAFixedCostPrice()
        TestDb.Reset()
        Dim typeID = RoomType("DBL", "Double Room")
        Account("Breakfast", 25)
        Cnn.Execute("insert into room_rate (typeID, rateDesc) values (" & typeID & ", 'Standard')")
        Dim rateID = Count("select max(rateID) from room_rate")
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmAccAlloc)(Sub(a) DoubleClickRow(a.lv, "Breakfast"))
            d.On(Of frmAccAllocDataSelect)(Sub(s)
                                               Assert.True(s.txtFCost.ReadOnly)
                                               Click(s.cmdClose)
                                           End Sub)
            Dim f = Forms.frmRoomRateAccAlloc
            f.fill(rateID, 1, 0, 2)
            f.Show()
            Click(f.BtnAdd)
            Assert.Equal(25D, CDec(TestDb.Scalar("select rateBuilderAllocatedAccPrice from rate_builder where rateBuilderRateID = " & rateID & " and rateBuilderWType = 1 and rateBuilderAType = 0 and rateBuilderAdults = 2")))
            Assert.Equal("25.00", f.lblTotal.Text)
            d.On(Of frmAccAlloc)(Sub(a) DoubleClickRow(a.lv, "Breakfast"))
            Click(f.BtnAdd)
            Assert.True(d.SaidAny("This Account is already allocated!"))
            Assert.Equal(1, Count("select count(*) from rate_builder"))
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Builder_ACellLeftWithoutAccountsShowsZero()
        TestDb.Reset()
        Dim typeID = RoomType("DBL", "Double Room")
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmRoomRateAccAlloc)(Sub(a) Click(a.BtnClose))
            Dim f = NewRate(typeID, "Standard")
            Click(f.cmdWD2Ad)
            Assert.Equal("0.00", f.txtWD2Ad.Text)
        End Using
    End Sub

    ' ---- G5 allocated accounts --------------------------------------------------------------

    <Fact>
    Public Sub Account_IsAdded_AndADuplicateDescriptionIsRefused()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmAccAlloc)(Sub(a)
                                     d.On(Of frmAccAllocData)(Sub(f)
                                                                  f.Text1.Text = "Room Charge"
                                                                  f.optCredit.Checked = True
                                                                  f.chkSale.Checked = True
                                                                  f.txtFCost.Text = "12.50"
                                                                  Click(f.cmdClose)
                                                              End Sub)
                                     Click(a.BtnAdd)
                                     Assert.Equal("Room Charge", a.lv.ListItems(1).Text)
                                     d.On(Of frmAccAllocData)(Sub(g)
                                                                  g.Text1.Text = "Room Charge"
                                                                  Click(g.cmdClose)
                                                                  Click(g.cmdExit)
                                                              End Sub)
                                     Click(a.BtnAdd)
                                     Click(a.BtnClose)
                                 End Sub)
            Forms.frmMain.doMenuForms("frmaccalloc")
            Assert.Equal(1, Count("select allocated_accType from allocated_acc where allocated_accDesc = 'Room Charge'"))
            Assert.True(CBool(TestDb.Scalar("select allocated_accSale from allocated_acc where allocated_accDesc = 'Room Charge'")))
            Assert.Equal(12.5D, CDec(TestDb.Scalar("select allocated_accFixCost from allocated_acc where allocated_accDesc = 'Room Charge'")))
            Assert.True(d.SaidAny("Already Exist"))
            Assert.Equal(1, Count("select count(*) from allocated_acc"))
        End Using
    End Sub

    ' Update > Extra Charges, Liquor tab: the re-order list shows only the liquor at or below its
    ' re-order point.
    <Fact>
    Public Sub LiquorReorderList_ShowsTheItemsAtTheirReorderPoint()
        TestDb.Reset()
        Cnn.Execute("insert into liquor (liquor_no, description, quantity, price, selling_price, ROP, expiry_date) values (1, 'Gin', 24, 80, 120, 6, '2027/06/01'), (2, 'Rum', 3, 70, 100, 4, '2027/06/01')")
        Dim listed As String = Nothing
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmOthers2)(Sub(f)
                                    f.fillrop()
                                    listed = f.lvD.ListItems.Count & ":" & f.lvD.ListItems(1).SubItems(1)
                                    Click(f.Command1)
                                End Sub)
            Forms.frmMain.doMenuForms("frmothers2")
        End Using
        Assert.Equal("1:Rum", listed)
    End Sub

    ' ---- G6/G7 users and permissions --------------------------------------------------------

    ''' <summary>The user editor opened by "New" on the user list, filled in.</summary>
    Private Function NewUser(ByVal name As String, ByVal password As String, ByVal confirm As String) As frmUserPasswordsAE
        Forms.frmUserPasswords.Show()
        Dim f = Forms.frmUserPasswordsAE
        f.blnAdd = True
        f.Show()
        f.txtUserName.Text = name
        f.txtFirstName.Text = "Mary"
        f.txtLastName.Text = "Jones"
        f.txtPassword.Text = password
        f.txtconfirmPassword.Text = confirm
        Return f
    End Function

    <Fact>
    Public Sub User_IsAddedBesideTheOneActiveUser_WithoutTouchingTheSessionRights()
        TestDb.Reset()
        LODGE.UserID = 2
        blnuserSupervisor = False
        blnUser_Night_Audit = True
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmUserPasswords)(Sub(u)
                                          d.On(Of frmUserPasswordsAE)(Sub(f)
                                                                          f.txtUserName.Text = "mary"
                                                                          f.txtFirstName.Text = "Mary"
                                                                          f.txtLastName.Text = "Jones"
                                                                          f.txtPassword.Text = "secret"
                                                                          f.txtconfirmPassword.Text = "secret"
                                                                          f.chkSupervisor.Checked = True
                                                                          ' The supervisor password box shows whole, within the window.
                                                                          Assert.True(f.ClientRectangle.Contains(f.txtSupervisorPassword.Bounds))
                                                                          f.txtSupervisorPassword.Text = "boss"
                                                                          Click(f.cmdSaveUser)
                                                                      End Sub)
                                          Click(u.cmdNew)
                                          Assert.Contains(u.lvwUserPasswords.Items.Cast(Of ListViewItem), Function(i) i.SubItems(1).Text = "mary")
                                          Click(u.Command2)
                                      End Sub)
            Forms.frmMain.doMenuForms("frmuserpasswords")
            Assert.Equal("secret", TestDb.Scalar("select user_password from user_login where user_name = 'mary'"))
            Assert.Equal(3, Count("select user_id from user_login where user_name = 'mary'"))
            Assert.False(CBool(TestDb.Scalar("select Disabled from user_login where user_name = 'mary'")))
            Assert.True(CBool(TestDb.Scalar("select Supervisor from user_login where user_name = 'mary'")))
            Assert.Equal("boss", TestDb.Scalar("select Supervisor_Password from user_login where user_name = 'mary'"))
            Assert.False(blnuserSupervisor)
            Assert.True(blnUser_Night_Audit)
        End Using
    End Sub

    <Fact>
    Public Sub User_WithUnmatchedPasswordsIsRefused_AndTheLastActiveUserStaysEnabled()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            Dim f = NewUser("mary", "secret", "secrets")
            Click(f.cmdSaveUser)
            Assert.True(d.SaidAny("Your passwords do not match."))
            Assert.Equal(0, Count("select count(*) from user_login where user_name = 'mary'"))
            f.Dispose()

            Dim g = Forms.frmUserPasswordsAE
            g.blnAdd = False
            g.UserID = 2
            g.Show()
            g.Check1.Checked = True
            Click(g.cmdSaveUser)
            Assert.False(CBool(TestDb.Scalar("select Disabled from user_login where user_id = 2")))
            Forms.frmUserPasswords.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Permissions_TickedUnderCheckedInAreStoredAsTheCheckedInMask()
        TestDb.Reset()
        Cnn.Execute("update user_login set CheckedInReservationsSecuritBit = 0, UnconfirmedReservationsSecuritBit = 1 where user_id = 2")
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmPermissions)(Sub(p)
                                        Assert.Equal(6, p.lstMenuItems.Items.Count)
                                        Assert.Equal(0, p.lstMenuItems.CheckedItems.Count)
                                        p.lstMenuItems.SetItemChecked(0, True)
                                        p.lstMenuItems.SetItemChecked(1, True)
                                        Click(p.cmdSave)
                                    End Sub)
            d.On(Of frmUserPasswordsAE)(Sub(f)
                                            Click(f.cmdCheckedIn)
                                            Click(f.cmdUndo)
                                        End Sub)
            d.On(Of frmUserPasswords)(Sub(u)
                                          DoubleClickRow(u.lvwUserPasswords, "2")
                                          ' A new user refused for its empty name gets no permissions window.
                                          Click(u.cmdNew)
                                          Click(u.Command2)
                                      End Sub)
            Forms.frmMain.doMenuForms("frmuserpasswords")
            ' The first two by name: "Check In Info" (32) and "Checkout" (4).
            Assert.Equal(36, Count("select CheckedInReservationsSecuritBit from user_login where user_id = 2"))
            Assert.Equal(1, Count("select UnconfirmedReservationsSecuritBit from user_login where user_id = 2"))
            Assert.True(d.SaidAny("Please enter the user name"))
            Assert.Equal(1, d.Windows.Where(Function(w) w = "frmPermissions").Count())
        End Using
    End Sub

    ''' <summary>
    ''' mbrown, saved with Room, Room Categories and Guest under Update (35) and Configuration under
    ''' Maintenance (2), logs in; the main window gets the work, then is closed.
    ''' </summary>
    Private Sub LogInAsMBrown(ByVal d As OBDialogs, ByVal work As Action(Of frmMain))
        Cnn.Execute("insert into user_login (user_id, user_name, user_password, FirstName, LastName, UpdateSecurityBit, MaintainSecurityBit) values (3, 'mbrown', 'secret', 'Mary', 'Brown', 35, 2)")
        d.On(Of FrmWhatsAppRegPrompt)(Sub(w) Click(w.cmdLater))
        d.On(Of frmMain)(Sub(m)
                             work(m)
                             m.Dispose()
                         End Sub)
        Forms.frmAddGuest.Text1.Text = "mbrown"
        Forms.frmAddGuest.Text2.Text = "secret"
        OBDialogs.CallPrivate(Forms.frmAddGuest, "Command1_Click", Nothing, EventArgs.Empty)
        d.AssertNone()
    End Sub

    ''' <summary>An item of the main window's menu bar, by the captions a user reads.</summary>
    Private Shared Function Item(ByVal m As frmMain, ByVal menu As String, ByVal caption As String) As ToolStripItem
        Dim top = m.MainMenu1.Items.Cast(Of ToolStripItem).First(Function(x) x.Text = menu)
        Return CType(top, ToolStripMenuItem).DropDownItems.Cast(Of ToolStripItem).First(Function(x) x.Text = caption)
    End Function

    <Fact>
    Public Sub Permissions_AnItemSavedWithoutItsBitCantBeOpenedAfterLogin()
        TestDb.Reset()
        Using d As New OBDialogs()
            LogInAsMBrown(d, Sub(m)
                                 Assert.False(Item(m, "Maintenance", "Maintain Passwords").Enabled)
                                 Item(m, "Update", "Account Allocations").PerformClick()
                             End Sub)
            Assert.DoesNotContain("frmAccAlloc", d.Windows)
        End Using
    End Sub

    <Fact>
    Public Sub Permissions_AnItemSavedWithItsBitOpensAfterLogin()
        TestDb.Reset()
        Using d As New OBDialogs()
            d.On(Of frmRoom)(Sub(r) Click(r.BtnClose))
            LogInAsMBrown(d, Sub(m) Item(m, "Update", "Room").PerformClick())
            Assert.Contains("frmRoom", d.Windows)
        End Using
    End Sub

    ' ---- G8/G9/G10 company ------------------------------------------------------------------

    <Fact>
    Public Sub Company_DetailsAndCompulsoryFieldsAreSaved()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmCompul)(Sub(c)
                                   For i = 0 To c.lstFilter.Items.Count - 1
                                       c.lstFilter.SetItemChecked(i, CStr(c.lstFilter.Items(i)) <> "email")
                                   Next
                                   Click(c.BtnUpdate)
                               End Sub)
            d.On(Of frmCompany)(Sub(f)
                                    Assert.Equal("My Lodge", f.txtName.Text)
                                    Assert.True(f.txtName.ReadOnly)
                                    f.txtTelephone.Text = "021 555 1234"
                                    f.txtDepositPercent.Text = "30"
                                    f.txtCOCutOff.Text = "1100"
                                    f.chkTourLevy.Checked = True
                                    Click(f.cmdCompul)
                                    Click(f.cmdUpdate)
                                End Sub)
            Forms.frmMain.doMenuForms("frmcompany")
            Assert.Equal("021 555 1234", TestDb.Scalar("select Company_Telephone from company"))
            Assert.Equal(30D, CDec(TestDb.Scalar("select Company_DepositPercent from company")))
            Assert.Equal("1100", TestDb.Scalar("select Company_CO_CutOff from company"))
            Assert.True(CBool(TestDb.Scalar("select Company_ChargeTourLevy from company")))
            Assert.Equal(",email,", TestDb.Scalar("select Company_Compul from company"))
            Assert.Equal("My Lodge", TestDb.Scalar("select Company_Name from company"))
        End Using
    End Sub

    <Fact>
    Public Sub Company_ATimeNotWrittenAsHHMMIsRefused()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            Dim f As New frmCompany
            f.Show()
            f.txtTelephone.Text = "021 555 1234"
            f.txtNightAudit.Text = "25:00"
            Click(f.cmdUpdate)
            Assert.True(d.SaidAny("HHMM"))
            Assert.Equal("", TestDb.Scalar("select Company_Telephone from company"))
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub CompulsoryFields_AllTickedMakesEveryFieldCompulsoryAgain()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmCompul)(Sub(c)
                                   Assert.False(c.lstFilter.GetItemChecked(c.lstFilter.Items.IndexOf("email")))
                                   For i = 0 To c.lstFilter.Items.Count - 1
                                       c.lstFilter.SetItemChecked(i, True)
                                   Next
                                   Click(c.BtnUpdate)
                               End Sub)
            Dim compul = ",email,tax_no,"
            Forms.frmCompul.getCompul(1, compul)
            Assert.Equal(",", compul)
        End Using
    End Sub

    <Fact>
    Public Sub CompanyName_ApostropheAndEmptyAreRefused_AndANewNameGoesToTheLicenceServiceWhichRefusesIt_OrWithNoConnectionSaysSo()
        TestDb.Reset()
        ' As the start-up splash does before the main window.
        LicenseMgmt.ConfigureLicenseClient()
        Dim key = "HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\LODGE\"
        Using k = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\LODGE")
            k.DeleteValue("NewCompanyName4LODGE", False)
        End Using
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of FrmChangeCompanyName)(Sub(f)
                                              f.TxtCompanyName.Text = "Sea'view"
                                              Click(f.cmdOK)
                                              Assert.Equal("Seaview", f.TxtCompanyName.Text)
                                              f.TxtCompanyName.Text = " "
                                              Click(f.cmdOK)
                                              f.TxtCompanyName.Text = "Seaview Lodge"
                                              Dim before = d.Said.Count
                                              Click(f.cmdOK)
                                              ' The trial install has no voucher; the request still goes out, and the
                                              ' service's refusal is shown with the form left open.
                                              Assert.False(f.IsDisposed)
                                              Assert.Equal(before + 1, d.Said.Count)
                                              Assert.False(d.SaidAny("Conversion from type"))
                                              ' With no connection to the licence host the user is told so and
                                              ' the button is left for another try.
                                              Dim host = LicenseMgmt.serviceHostAddress
                                              LicenseMgmt.serviceHostAddress = "licence.invalid"
                                              Try
                                                  Click(f.cmdOK)
                                              Finally
                                                  LicenseMgmt.serviceHostAddress = host
                                              End Try
                                              Assert.True(d.SaidAny("Please check your internet connection!"))
                                          End Sub)
            d.On(Of frmCompany)(Sub(c)
                                    Click(c.cmdChangeCompanyName)
                                    Assert.True(c.cmdChangeCompanyName.Enabled)
                                    Click(c.cmdExit)
                                End Sub)
            Forms.frmMain.doMenuForms("frmcompany")
            Assert.True(d.SaidAny("Apostrophe is not allowed."))
            Assert.True(d.SaidAny("Please provide the company name!"))
            Assert.Null(Microsoft.Win32.Registry.GetValue(key, "NewCompanyName4LODGE", Nothing))
            Assert.Equal("My Lodge", TestDb.Scalar("select Company_Name from company"))
        End Using
    End Sub

    ' ---- G11/G12/G13 terminals, Pastel details, denominations ---------------------------------

    <Fact>
    Public Sub Terminals_AFloatTheColumnCantHoldIsRefusedWithNothingSaved_ThenTheChangesAreSaved_AndATerminalOpensForRegistration()
        TestDb.Reset()
        Dim opened As String = Nothing
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmPOSlist)(Sub(f)
                                    Assert.Equal("Server", f.grdTerminals.Rows(0).Cells("POS_Name").Value)
                                    f.grdTerminals.Rows(0).Cells("POS_IPAddress").Value = "till1"
                                    f.grdTerminals.Rows(0).Cells("POS_Float").Value = 250D
                                    TypeRow(f.grdTerminals, "Till2", "10.0.0.2", "1x0")
                                    Click(f.cmdSave)
                                    Assert.True(d.SaidAny("Couldn't store <1x0> in POS_Float Column"))
                                    Assert.True(f.Visible)
                                    Assert.Equal(0, Count("select count(*) from Terminals where POS_IPAddress <> 'localhost' or POS_Float <> 0"))
                                    TypeCell(f.grdTerminals.Rows(1).Cells("POS_Float"), "150")
                                    TypeRow(f.grdTerminals, "Till3", "till3pc")
                                    Click(f.cmdSave)
                                    ' Register opens the terminal's own form (the licence side is area L's).
                                    d.On(Of frmPOS)(Sub(p)
                                                        opened = p.txtPOSName.Text
                                                        Click(p.cmdClose)
                                                    End Sub)
                                    Click(f.cmdRegister)
                                    Click(f.cmdClose)
                                End Sub)
            Forms.frmMain.doMenuForms("frmposlist")
            Assert.True(d.SaidAny("Terminals saved."))
            Assert.Equal("Server", opened)
        End Using
        Assert.Equal("till1", TestDb.Scalar("select POS_IPAddress from Terminals where POS_CID = 1"))
        Assert.Equal(250D, CDec(TestDb.Scalar("select POS_Float from Terminals where POS_CID = 1")))
        Assert.Equal(3, Count("select count(*) from Terminals"))
        Assert.Equal(150D, CDec(TestDb.Scalar("select POS_Float from Terminals where POS_Name = 'Till2' and POS_IPAddress = '10.0.0.2'")))
        Assert.Equal("till3pc", TestDb.Scalar("select POS_IPAddress from Terminals where POS_Name = 'Till3'"))
    End Sub

    <Fact>
    Public Sub PastelDetails_TwoTypedRowsAreSavedWithAnEmptyCostCodeAsZero()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmPastelVariables)(Sub(f)
                                            TypeRow(f.grdPastel, "1", "2026/12/01", "G", "1000/000", "LODGE", "Room sales", "100.00")
                                            TypeRow(f.grdPastel, "1", "2026/12/02", "G", "2000/000", "BAR", "Bar sales", "40.50")
                                            Click(f.cmdSave)
                                            Click(f.cmdClose)
                                        End Sub)
            Forms.frmMain.doMenuForms("frmpastelvariables")
            Assert.True(d.SaidAny("Pastel details saved."))
        End Using
        Assert.Equal("1000/000", TestDb.Scalar("select AccountNumber from PastelDescription where Reference = 'LODGE'"))
        Assert.Equal(100D, CDec(TestDb.Scalar("select Amount from PastelDescription where Reference = 'LODGE'")))
        Assert.Equal(0, Count("select CostCode from PastelDescription where Reference = 'LODGE'"))
        Assert.Equal(40.5D, CDec(TestDb.Scalar("select Amount from PastelDescription where Reference = 'BAR'")))
        Assert.Equal(2, Count("select count(*) from PastelDescription"))
    End Sub

    <Fact>
    Public Sub Denominations_TwoTypedCoinsAndANoteLeftOutOfTheCashupAreSaved()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmFloatLister)(Sub(f)
                                        Assert.Equal("R200", f.grdFloat.Rows(0).Cells("Float_Name").Value)
                                        f.grdFloat.Rows(0).Cells("Float_Disabled").Value = True
                                        TypeRow(f.grdFloat, "5", "50", "5c")
                                        TypeRow(f.grdFloat, "1", "20", "1c")
                                        Click(f.cmdSave)
                                        Click(f.cmdClose)
                                    End Sub)
            Forms.frmMain.doMenuForms("frmfloatlister")
            Assert.True(d.SaidAny("Denominations saved."))
        End Using
        Assert.True(CBool(TestDb.Scalar("select Float_Disabled from [float] where Float_Unit = 20000")))
        Assert.False(CBool(TestDb.Scalar("select Float_Disabled from [float] where Float_Unit = 10000")))
        Assert.Equal("5c", TestDb.Scalar("select Float_Name from [float] where Float_Unit = 5 and Float_Pack = 50"))
        Assert.Equal("1c", TestDb.Scalar("select Float_Name from [float] where Float_Unit = 1 and Float_Pack = 20"))
        Assert.Equal(13, Count("select count(*) from [float]"))
    End Sub

    ' ---- G14 employees ----------------------------------------------------------------------

    <Fact>
    Public Sub Employee_IsAddedFromTheStaffListOfTheMenu_AndANamelessOneIsRefused()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmEmpData)(Sub(e)
                                    e.data(1).Text = "Peter Pan"
                                    e.data(2).Text = "1 Main Road"
                                    e.data(3).Text = "0215551234"
                                    e.data(4).Text = "Porter"
                                    e.data(5).Text = "peter"
                                    e.data(6).Text = "pw"
                                    Click(e.BtnUpdate)
                                End Sub)
            d.On(Of FrmStaffData)(Sub(f)
                                      Click(f.BtnAdd)
                                      Assert.Equal("Peter Pan", f.LV.Items(0).SubItems(1).Text)
                                      d.On(Of frmEmpData)(Sub(e)
                                                              e.data(1).Text = ""
                                                              Click(e.BtnUpdate)
                                                              Click(e.BtnExit)
                                                          End Sub)
                                      Click(f.BtnAdd)
                                      Click(f.BtnClose)
                                  End Sub)
            Forms.frmMain.doMenuForms("frmstaffdata")
            Assert.Equal("Peter Pan", TestDb.Scalar("select name from user_employee where user_name = 'peter'"))
            Assert.Equal("Porter", TestDb.Scalar("select position from user_employee where user_name = 'peter'"))
            Assert.True(d.SaidAny("Please enter your name..."))
            Assert.Equal(1, Count("select count(*) from user_employee"))
        End Using
    End Sub

    ' ---- G15 configuration ------------------------------------------------------------------

    <Fact>
    Public Sub Configuration_IsWrittenToTheServerKey()
        TestDb.Reset()
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\4Lodge\server").Close()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of SetupDB)(Sub(f)
                                 f.txtTillFont.Text = "Courier"
                                 f.chkMultipleCheckinforaGuest.Checked = True
                                 f.chkPrinter(2).Checked = True
                                 Click(f.BtnUpdate)
                             End Sub)
            Forms.frmMain.doMenuForms("setupdb")
        End Using
        Using k = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\4Lodge\server")
            Assert.Equal("Courier", k.GetValue("printerPOSfontName"))
            Assert.Equal("1", k.GetValue("MultipleCheckinforaGuest"))
            Assert.Equal("4", k.GetValue("A4type"))
        End Using
    End Sub

    ' ---- G17 initialise ---------------------------------------------------------------------

    <Fact>
    Public Sub Initialise_WipesTheTransactionsAfterTheDaysCode_AndRefusesAWrongOne()
        TestDb.Reset()
        Cnn.Execute("insert into room_reservation (guest_id, room_no, status) values (1, '101', 'Not Confirmed')")
        Cnn.Execute("insert into room_transaction (guest_id, room_no) values (1, '101')")
        Cnn.Execute("insert into night_audit (night_audit_Date, MonthEndId) values ('" & Today.AddDays(1) & "', 1)")
        Cnn.Execute("update company set Company_DeclarationID = 9")
        UserID = 2
        RestoreDataBase("Lodgereport2", "4LodgeTemplateReport", StrPubSqlDataPath, cnnDB)
        Using d As New OBDialogs(DialogResult.Yes)
            Forms.frmMain.doMenuForms("4lodgeinitialize")
            Dim f = Forms.frminitialize
            f.txtPassword.Text = "00##00"
            Press(f.txtPassword, ChrW(13))
            Assert.True(d.SaidAny("Incorrect password"))
            Assert.False(f.cmdBegin.Enabled)

            f.txtPassword.Text = Today.ToString("dd") & "##" & Today.ToString("MM")
            Press(f.txtPassword, ChrW(13))
            Assert.True(f.cmdBegin.Enabled)
            Click(f.cmdBegin)
            Assert.Equal(0, Count("select count(*) from room_reservation"))
            Assert.Equal(0, Count("select count(*) from room_transaction"))
            Assert.Equal(1, Count("select count(*) from night_audit"))
            Assert.Equal(Today, CDate(TestDb.Scalar("select night_audit_Date from night_audit")))
            Assert.Equal(1, Count("select Company_DeclarationID from company"))
            Assert.Equal(0, Count("select count(*) from master.dbo.sysdatabases where name = 'Lodgereport2'"))
            Assert.Equal("Complete...", f.lblDisplay.Text)
            f.Dispose()
        End Using
    End Sub

    ' ---- G18 checkout date of a reservation or stay -----------------------------------------

    ''' <summary>A reservation of room 101 for guest 1, two adults, from arrival to departure.</summary>
    Private Function Reservation(ByVal arrival As Date, ByVal departure As Date) As Integer
        Cnn.Execute("insert into room_reservation (guest_id, room_no, reservation_date, date_reserved, lenght_of_stay, status, room_adults, room_childs, inv_guest_id) values (1, '101', '" & Today & "', '" & arrival & "', '" & departure & "', 'Not Confirmed', 2, 0, 1)")
        Return Count("select max(room_res_no) from room_reservation")
    End Function

    ''' <summary>Extends reservation resNo to departure in the Room Update window's reservation tab.</summary>
    Private Shared Sub ExtendReservation(ByVal resNo As Integer, ByVal departure As Date)
        Dim f As New frmViewArchive
        f.Show()
        f.SSTab1.SelectedIndex = 0
        ClickRow(f.ll, CStr(resNo))
        f.DTPicker2.Value = departure
        Click(f.Command3)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub CheckoutDate_ExtendingAReservationPricesTheAddedNight()
        Seed()
        Dim fri = NextFriday()
        Dim resNo = Reservation(fri, fri.AddDays(2))
        Cnn.Execute("update company set Company_DepositDays = 10")
        ' A deposit of 40000 and one of 500, a guest without a middle initial.
        Cnn.Execute("insert into deposit (room_res_no, guest_id, room_no, date_reserved, deposit, cash) values (" & resNo & ", 1, '101', '" & Today & "', 40000, 40000), (" & resNo & ", 1, '101', '" & Today & "', 500, 500)")
        Cnn.Execute("update guest set mi = NULL")
        ' The letter's body beside the program, so that the reprint fills it.
        Dim template = Application.StartupPath & "\4LODGE.txt"
        IO.File.Copy(IO.Path.Combine(TestDb.Root, "001_LODGE", "src", "4LODGE.txt"), template, True)
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmViewArchive)(Sub(f)
                                        f.SSTab1.SelectedIndex = 0
                                        ClickRow(f.ll, CStr(resNo))
                                        Assert.Equal(CStr(fri.AddDays(2)), f.datelbl.Text)
                                        f.DTPicker2.Value = fri.AddDays(3)
                                        Click(f.Command3)
                                        Click(f.Command4)
                                    End Sub)
            Forms.frmMain.doMenuForms("frmviewarchive")
            Assert.True(d.SaidAny("Checkout Date in reservation Updated!"))
            ' The letter is reprinted, the deposit due the company's deposit days from today.
            Assert.Contains(", by " & Today.AddDays(10) & ".", CType(d.Reports.Single(), cryReservation).lblBody.Text)
            Assert.Equal(FormatCurrency(40500, 2), CType(d.Reports.Single(), cryReservation).lbldep.Text)
            Assert.Equal(fri.AddDays(3), CDate(TestDb.Scalar("select lenght_of_stay from room_reservation where room_res_no = " & resNo)))
            ' The added night is the Sunday: the weekend price of two adults.
            Assert.Equal(End1 + End2, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & resNo & " and room_night_audit_date = '" & fri.AddDays(2) & "'")))
            Assert.Equal(RateID, Count("select rateID from room_reservation_rate where room_res_no = " & resNo))

            ' Five adults in a room for five, a week on: the rate prices four places, as the rate form makes it, and the fifth adult nothing.
            Cnn.Execute("update room set maxAdult = 5")
            Cnn.Execute("insert into rate_builder (rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, rateBuilderAdults) select rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, p.n from rate_builder, (select 3 as n union select 4) p where rateBuilderAdults = 2")
            Dim fiveNo = Reservation(fri.AddDays(7), fri.AddDays(9))
            Cnn.Execute("update room_reservation set room_adults = 5 where room_res_no = " & fiveNo)
            ExtendReservation(fiveNo, fri.AddDays(10))
            Assert.Equal(End1 + 3 * End2, CDec(TestDb.Scalar("select room_night_audit_total from room_reservation_night_audit where room_res_no = " & fiveNo & " and room_night_audit_date = '" & fri.AddDays(9) & "'")))
        End Using

        ' With no night priced and no rate for the night added, the letter is reprinted with a total of 0.00.
        Cnn.Execute("delete from room_reservation_night_audit")
        Cnn.Execute("delete from room_rate")
        Using d As New OBDialogs(DialogResult.OK)
            ExtendReservation(resNo, fri.AddDays(4))
            IO.File.Delete(template)
            Assert.Contains("the total amount of " & FormatCurrency(0, 2), CType(d.Reports.Single(), cryReservation).lblBody.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheckoutDate_ShorteningAReservationDropsTheLaterNights_AndAClashIsRefused()
        Seed()
        Dim fri = NextFriday()
        Dim resNo = Reservation(fri, fri.AddDays(3))
        Reservation(fri.AddDays(4), fri.AddDays(6))
        For i = 0 To 2
            Cnn.Execute("insert into room_reservation_night_audit (room_res_no, room_no, rateID, room_night_audit_date, room_night_audit_total) values (" & resNo & ", '101', " & RateID & ", '" & fri.AddDays(i) & "', 100)")
        Next
        Using d As New OBDialogs(DialogResult.OK)
            Dim f As New frmViewArchive
            f.Show()
            f.SSTab1.SelectedIndex = 0
            ClickRow(f.ll, CStr(resNo))
            f.DTPicker2.Value = fri.AddDays(5)
            Click(f.Command3)
            Assert.True(d.SaidAny("Conflict Detected"))
            Assert.Equal(fri.AddDays(3), CDate(TestDb.Scalar("select lenght_of_stay from room_reservation where room_res_no = " & resNo)))

            ClickRow(f.ll, CStr(resNo))
            f.DTPicker2.Value = fri.AddDays(1)
            Click(f.Command3)
            Assert.Equal(fri.AddDays(1), CDate(TestDb.Scalar("select lenght_of_stay from room_reservation where room_res_no = " & resNo)))
            Assert.Equal(1, Count("select count(*) from room_reservation_night_audit where room_res_no = " & resNo))
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub CheckoutDate_ExtendingAStayPricesTheAddedNight_AndShowsTheStaysCard()
        Seed()
        Dim fri = NextFriday()
        Dim resNo = Reservation(fri.AddDays(-3), fri)
        ' The stay's number is not its reservation's, and lies above 32767.
        Dim transNo = resNo + 40000
        Cnn.Execute("update room_reservation set status = 'CHECKED-IN' where room_res_no = " & resNo)
        Cnn.Execute("insert into room_transaction (room_trans_no, room_trans_date, guest_id, room_no, lenght_of_stay, room_adults, room_childs, room_res_no) values (" & transNo & ", '" & fri.AddDays(-3) & "', 1, '101', '" & fri & "', 2, 0, " & resNo & ")")
        Cnn.Execute("insert into archive (room_trans_no, guest_id, room_no, checkout_date) values (" & transNo & ", 1, '101', '" & fri & "')")
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmViewArchive)(Sub(f)
                                        ' The buttons lie on the tab page, in view.
                                        Assert.True(f._SSTab1_TabPage1.ClientRectangle.Contains(f.Command1.Bounds))
                                        Assert.True(f._SSTab1_TabPage1.ClientRectangle.Contains(f.Command4.Bounds))
                                        ClickRow(f.l, CStr(transNo))
                                        f.DTPicker1.Value = fri.AddDays(1)
                                        Click(f.Command1)
                                        Click(f.Command4)
                                    End Sub)
            Forms.frmMain.doMenuForms("frmviewarchive")
            Assert.True(d.SaidAny("Checkout Date in transaction Updated!"))
            Assert.Equal(CStr(transNo), CType(d.Reports.Single(), cryRegistration).lblResNo.Text)
            Assert.Equal(fri.AddDays(1), CDate(TestDb.Scalar("select lenght_of_stay from room_transaction where room_trans_no = " & transNo)))
            Assert.Equal(fri.AddDays(1), CDate(TestDb.Scalar("select checkout_date from archive where room_trans_no = " & transNo)))
            ' The added night is the Friday: the weekday price of two adults.
            Assert.Equal(Day1 + Day2, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri & "'")))

            ' Five adults in a room for five: the stay's rate prices four places, as the rate form makes it, and the fifth adult nothing.
            Cnn.Execute("update room set maxAdult = 5")
            Cnn.Execute("update room_transaction set room_adults = 5 where room_trans_no = " & transNo)
            Cnn.Execute("insert into room_transaction_rate_builder (room_trans_no, room_no, rateBuilderID, rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, rateBuilderAdults) select room_trans_no, room_no, rateBuilderID, rateBuilderRateID, rateBuilderAllocatedAccID, rateBuilderAllocatedAccPrice, rateBuilderWType, rateBuilderAType, p.n from room_transaction_rate_builder, (select 3 as n union select 4) p where rateBuilderAdults = 2")
            Dim v As New frmViewArchive
            v.Show()
            ClickRow(v.l, CStr(transNo))
            v.DTPicker1.Value = fri.AddDays(2)
            Click(v.Command1)
            v.Dispose()
            Assert.Equal(End1 + 3 * End2, CDec(TestDb.Scalar("select room_night_audit_total from room_transaction_night_audit where room_trans_no = " & transNo & " and room_night_audit_date = '" & fri.AddDays(1) & "'")))
        End Using
    End Sub

    <Fact>
    Public Sub RoomType_ExitWithoutADescriptionKeepsTheFormAndWhatWasTyped()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            Dim f As New frmRoomCatData
            f.blnAdd = True
            f.Show()
            f._data_1.Text = "DBL"
            Click(f.cmdClose)
            Assert.True(d.SaidAny("Please enter the Type Description"))
            Assert.False(f.IsDisposed)
            Assert.Equal("DBL", f._data_1.Text)
            f.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub RoomType_EditWithNoTypesListedOpensNothing()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            d.On(Of frmRoomCat)(Sub(c)
                                    Click(c.BtnEdit)
                                    Click(c.BtnClose)
                                End Sub)
            Forms.frmMain.doMenuForms("frmroomcat")
        End Using
    End Sub
End Class
