' Lets the user open the accommodation allocation dialog for one pricing case of the current rate
' and then shows that case's summed allocated price in its text box. Each case button reads the
' rate ID from _data_3 and passes it, with fixed rateBuilderWType, rateBuilderAType and
' rateBuilderAdults values, to frmRoomRateAccAlloc.fill. It waits on the modal dialog, then
' reopens the shared rstemp recordset on rate_builder with the same four values. The exit button
' deletes room_rate rows before disposing the form, and the combo copies its selected item's data
' into sNo.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Friend Class frmRoomRateData
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Leaves the form after cleaning room_rate. The blnAdd check decides whether the rate held in
    ''' _data_3 is dropped as well.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        If blnAdd = True Then
            ' CInt raises an error if _data_3 does not hold a number. For rate 12 the command is
            ' "delete from room_rate where rateID = 12".
            Cnn.Execute("delete from room_rate where rateID = " & CInt(_data_3.Text))
        End If
        ' This delete runs on every exit, whatever blnAdd is, and removes every room_rate row
        ' whose typeID is 0, not only rows of this rate.
        Cnn.Execute("delete from room_rate where typeID=0")
        ' Dispose, not Hide, so the next use of the form starts from a new instance.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Case rateBuilderWType 0, rateBuilderAType 0, one adult. Every button below follows this same
    ''' three-step path, with only the three case values and the target box changed.
    ''' </summary>
    Private Sub cmdWD1Ad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWD1Ad.Click
        ' The last three arguments must match the WHERE values in the query below. If one side
        ' changes without the other, the box shows the total of a different case.
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 0, 0, 1)
        ' ShowDialog blocks until the dialog closes, so the sum below reads rate_builder only
        ' after the allocation has been edited.
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        ' rstemp is shared by every handler and none of them closes it after reading, so
        ' check_RStemp runs before each Open.
        Call check_RStemp()
        ' For rate 7 the query ends "rateBuilderRateID = 7 AND rateBuilderWType = 0 AND
        ' rateBuilderAType = 0 AND rateBuilderAdults = 1". The sum is read from the first row.
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 1, Cnn)
        ' Sum returns no value when no rate_builder rows match this case; Val makes that 0.
        txtWD1Ad.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        ' The line above already leaves formatted text in the box. This pass falls back to 0 only
        ' if the box is empty.
        txtWD1Ad.Text = FormatNumber(IIf(txtWD1Ad.Text = "", 0, txtWD1Ad.Text), 2)
    End Sub

    ''' <summary>
    ''' Same case as above with two adults.
    ''' </summary>
    Private Sub cmdWD2Ad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWD2Ad.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 0, 0, 2)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 2, Cnn)
        txtWD2Ad.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWD2Ad.Text = FormatNumber(IIf(txtWD2Ad.Text = "", 0, txtWD2Ad.Text), 2)
    End Sub

    ''' <summary>
    ''' Same case with three adults.
    ''' </summary>
    Private Sub cmdWD3Ad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWD3Ad.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 0, 0, 3)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 3, Cnn)
        txtWD3Ad.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWD3Ad.Text = FormatNumber(IIf(txtWD3Ad.Text = "", 0, txtWD3Ad.Text), 2)
    End Sub

    ''' <summary>
    ''' Same case with four adults.
    ''' </summary>
    Private Sub cmdWD4Ad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWD4Ad.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 0, 0, 4)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 4, Cnn)
        txtWD4Ad.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWD4Ad.Text = FormatNumber(IIf(txtWD4Ad.Text = "", 0, txtWD4Ad.Text), 2)
    End Sub

    ''' <summary>
    ''' Passes 0 as the adult count. The sum therefore covers only rows stored with
    ''' rateBuilderAdults = 0, not the total of the one- to four-adult cases.
    ''' </summary>
    Private Sub cmdWDXAd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWDXAd.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 0, 0, 0)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0, Cnn)
        txtWDXAd.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWDXAd.Text = FormatNumber(IIf(txtWDXAd.Text = "", 0, txtWDXAd.Text), 2)
    End Sub

    ''' <summary>
    ''' Only rateBuilderAType changes, to 1, with the adult count held at 0. This gives a separate
    ''' case from the adult rows.
    ''' </summary>
    Private Sub cmdWDXCh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWDXCh.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 0, 1, 0)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0, Cnn)
        txtWDXCh.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWDXCh.Text = FormatNumber(IIf(txtWDXCh.Text = "", 0, txtWDXCh.Text), 2)
    End Sub

    ''' <summary>
    ''' Starts the rateBuilderWType 1 group, which repeats the six cases above with the first flag
    ''' set to 1. This one covers one adult.
    ''' </summary>
    Private Sub cmdWE1Ad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWE1Ad.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 1, 0, 1)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 1, Cnn)
        txtWE1Ad.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWE1Ad.Text = FormatNumber(IIf(txtWE1Ad.Text = "", 0, txtWE1Ad.Text), 2)
    End Sub

    ''' <summary>
    ''' rateBuilderWType 1 with two adults.
    ''' </summary>
    Private Sub cmdWE2Ad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWE2Ad.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 1, 0, 2)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 2, Cnn)
        txtWE2Ad.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWE2Ad.Text = FormatNumber(IIf(txtWE2Ad.Text = "", 0, txtWE2Ad.Text), 2)
    End Sub

    ''' <summary>
    ''' rateBuilderWType 1 with three adults.
    ''' </summary>
    Private Sub cmdWE3Ad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWE3Ad.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 1, 0, 3)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 3, Cnn)
        txtWE3Ad.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWE3Ad.Text = FormatNumber(IIf(txtWE3Ad.Text = "", 0, txtWE3Ad.Text), 2)
    End Sub

    ''' <summary>
    ''' rateBuilderWType 1 with four adults.
    ''' </summary>
    Private Sub cmdWE4Ad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWE4Ad.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 1, 0, 4)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 4, Cnn)
        txtWE4Ad.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWE4Ad.Text = FormatNumber(IIf(txtWE4Ad.Text = "", 0, txtWE4Ad.Text), 2)
    End Sub

    ''' <summary>
    ''' rateBuilderWType 1 with the adult count 0, matching only rows stored with 0 adults.
    ''' </summary>
    Private Sub cmdWEXAd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWEXAd.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 1, 0, 0)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 0, Cnn)
        txtWEXAd.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWEXAd.Text = FormatNumber(IIf(txtWEXAd.Text = "", 0, txtWEXAd.Text), 2)
    End Sub

    ''' <summary>
    ''' rateBuilderWType 1 and rateBuilderAType 1 with the adult count 0. This is the last of the
    ''' twelve cases.
    ''' </summary>
    Private Sub cmdWEXCh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWEXCh.Click
        frmRoomRateAccAlloc.fill(CInt(_data_3.Text), 1, 1, 0)
        frmRoomRateAccAlloc.ShowDialog(frmMain)
        Call check_RStemp()
        rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & CInt(_data_3.Text) & " AND rateBuilderWType = " & 1 & " AND rateBuilderAType = " & 1 & " AND rateBuilderAdults = " & 0, Cnn)
        txtWEXCh.Text = FormatNumber(Val(rstemp.Fields("Ttotal").Value & ""), 2)
        txtWEXCh.Text = FormatNumber(IIf(txtWEXCh.Text = "", 0, txtWEXCh.Text), 2)
    End Sub

    ''' <summary>
    ''' Stores the selected entry's ItemData value, not its text or index, in sNo. It runs again on
    ''' every change of selection, so sNo always follows the current entry.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        sNo = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemData(Combo1, Combo1.SelectedIndex)
    End Sub
End Class
