' Area H: the shared helpers the forms call (modUtilities' numeric boxes and registry helpers), each
' shown through a form that calls it, as a user works that form, against the test database. The
' input box (S4), the mail sink (S3, P1) and the computer name (S12) are shown by those areas' tests.
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

<Collection("Program")>
Public Class AreaHTests
    Inherits WindowTests

    ''' <summary>Keys typed into a box: each goes through the box's KeyPress handlers and is added unless they reject it.</summary>
    Private Shared Sub Type(ByVal box As TextBox, ByVal keys As String)
        For Each key In keys
            Dim e As New KeyPressEventArgs(key)
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
            If Not e.Handled Then box.Text &= key
        Next
    End Sub

    ' MyKeyPress: the banquet booking's quantity box takes digits only.
    <Fact>
    Public Sub BanquetQuantity_TakesDigitsOnly()
        Start()
        SeedBanquet()
        Dim f = BookingForm(Today.AddDays(20))
        Try
            f.txtQuantity.Text = ""
            Type(f.txtQuantity, "1x2 -3")
            Assert.Equal("123", f.txtQuantity.Text)
            Assert.Equal("10455.00", f.lblAmount.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' GotFocusNumeric / MyLostFocus: entering the meal price highlights it and opens the amount in
    ' cents; the price typed in cents is shown in rands on leaving, in the box's own colour.
    <Fact>
    Public Sub BanquetMealPrice_IsTypedInCentsWhileHighlighted()
        Start()
        SeedBanquet()
        Dim f = BookingForm(Today.AddDays(20))
        Try
            Dim own = f.lblMealPrice.BackColor
            f.ActiveControl = f.lblMealPrice
            Assert.Equal("8500", f.lblMealPrice.Text)
            Assert.Equal(Color.Yellow, f.lblMealPrice.BackColor)
            f.lblMealPrice.Text = "9250"
            f.ActiveControl = f.txtQuantity
            Assert.Equal("92.50", f.lblMealPrice.Text)
            Assert.Equal(own, f.lblMealPrice.BackColor)
            Assert.Equal("925.00", f.lblAmount.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    ' MyGotFocus: entering a room's housekeeping amount highlights it and selects it whole for
    ' typing over; leaving gives the box its own colour back.
    <Fact>
    Public Sub RoomHousekeepingAmount_IsSelectedWholeWhileHighlighted()
        TestDb.Reset()
        Using d As New OBDialogs(DialogResult.OK)
            LODGE.My.MyProject.Forms.frmRoom.mowd = "add"
            Dim f = LODGE.My.MyProject.Forms.frmRoomData
            Try
                f.Show()
                Dim own = f.txtHKAmount.BackColor
                f.txtHKAmount.Text = "350.00"
                f.ActiveControl = f.txtHKAmount
                Assert.Equal(Color.Yellow, f.txtHKAmount.BackColor)
                Assert.Equal(6, f.txtHKAmount.SelectionLength)
                f.ActiveControl = f.txtMaxAdult
                Assert.Equal(own, f.txtHKAmount.BackColor)
                Assert.Equal("350.00", f.txtHKAmount.Text)
            Finally
                f.Dispose()
                LODGE.My.MyProject.Forms.frmRoom.Dispose()
            End Try
        End Using
    End Sub

    ' Registry helpers: the configuration window shows the settings kept in the registry.
    <Fact>
    Public Sub Configuration_ShowsTheSettingsKeptInTheRegistry()
        TestDb.Reset()
        Dim settings = {"printerPOSfontName", "Courier", "printerPOSfontSize", "10", "A4type", "5", "MultipleCheckinforaGuest", "1"}
        Dim k = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\4Lodge\server")
        Try
            For i = 0 To settings.Length - 1 Step 2
                k.SetValue(settings(i), settings(i + 1))
            Next
            Using d As New OBDialogs(DialogResult.OK)
                Dim f As New LODGE.SetupDB
                Try
                    f.Show()
                    Assert.Equal("Courier", f.txtTillFont.Text)
                    Assert.Equal("10", f.txtTillSize.Text)
                    Assert.Equal({True, False, True, False}, {f.chkPrinter(0).Checked, f.chkPrinter(1).Checked, f.chkPrinter(2).Checked, f.chkPrinter(3).Checked})
                    Assert.True(f.chkMultipleCheckinforaGuest.Checked)
                Finally
                    f.Dispose()
                End Try
            End Using
        Finally
            For i = 0 To settings.Length - 1 Step 2
                k.DeleteValue(settings(i), False)
            Next
            k.Close()
        End Try
    End Sub

End Class
