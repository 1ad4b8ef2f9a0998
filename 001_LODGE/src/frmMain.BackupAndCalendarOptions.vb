' Backs up data by running an external program, and controls how the main form's calendar range is
' chosen. TakeBackup starts a fixed executable, waits for it to exit and reports the result as a
' Boolean. The chkDate and chkMonth CheckStateChanged handlers keep the two boxes mutually
' exclusive, each clearing the other, and chkMonth also enables or disables the year and month
' combo boxes. Both calendar buttons act only when chkMonth is checked: they hide fill, call
' fillCal and show fill again. cmdCalRef first moves the date pickers to a window around today.
' Option Strict Off lets the handlers assign integer results straight back to CheckState.
Option Strict Off
Option Explicit On
#Region " Imports... "
Imports System.IO
#End Region
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These grid columns are declared WithEvents so that event handlers can name them in Handles
    ''' clauses. The numbers in their names do not follow declaration order.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn449 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn450 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn451 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn470 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn471 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn472 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn452 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn453 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn454 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn455 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn456 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn457 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn458 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn459 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn460 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn461 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn462 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn463 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn464 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn465 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn466 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn467 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn468 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn469 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn473 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn474 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn475 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn476 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn477 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn478 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn479 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn480 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn481 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn482 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn483 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn484 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn485 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn486 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn487 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn488 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn489 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn490 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn491 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn492 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn493 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn500 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn501 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn502 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn494 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn495 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn496 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn497 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn498 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn499 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn503 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn504 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn505 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn506 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn507 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn508 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Returns True only after the external program has been started and has exited. It returns
    ''' False if the file is missing or if any exception occurs, and the program's exit code is
    ''' never checked.
    ''' </summary>
    Public Function TakeBackup() As Boolean
        Try
            ' The fixed path is checked before launching, so a missing file gives the user a
            ' message box instead of falling into the silent Catch.
            If Not File.Exists("c:\4Lodge\quadavia.exe") Then
                MsgBox("quadaVia.exe could not be found, backup can not continue!")
                Return False
            End If
            ' With Wait set to True and no timeout given, Shell blocks the calling thread until
            ' the program closes, so the form stops responding for the whole backup.
            Shell("c:\4Lodge\quadavia.exe", AppWinStyle.NormalFocus, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Checking the date-range box clears the month box, enables both date pickers and disables the
    ''' year and month combo boxes.
    ''' </summary>
    Private Sub chkDate_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDate.CheckStateChanged
        ' On Unchecked the handler exits at once. When chkMonth's handler clears this box, that
        ' change re-enters here and stops without touching chkMonth, so the handlers do not loop.
        If chkDate.CheckState = 0 Then Exit Sub
        ' CheckState minus one maps Checked (1) to Unchecked (0) and Indeterminate (2) to Checked
        ' (1). A normal click that checks chkDate therefore unchecks chkMonth.
        chkMonth.CheckState = chkDate.CheckState - 1
        dtStart.Enabled = True
        dtEnd.Enabled = True
        ComboYearSelection.Enabled = False
        ComboMonthSelection.Enabled = False
    End Sub

    ''' <summary>
    ''' Checking the month box clears the date-range box and enables the year and month combo boxes.
    ''' Unchecking it disables them again.
    ''' </summary>
    Private Sub chkMonth_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMonth.CheckStateChanged
        If chkMonth.CheckState = 0 Then
            ComboYearSelection.Enabled = False
            ComboMonthSelection.Enabled = False
            Exit Sub
        End If
        ' The same minus-one mapping applies here: chkMonth Checked (1) sets chkDate to Unchecked
        ' (0). chkDate's handler then exits on its zero check.
        chkDate.CheckState = chkMonth.CheckState - 1
        ComboYearSelection.Enabled = True
        ComboMonthSelection.Enabled = True
    End Sub

    ''' <summary>
    ''' In month mode, this resets the range to one around today before refilling. The chkDate
    ''' branch does nothing.
    ''' </summary>
    Private Sub cmdCalRef_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalRef.Click
        If chkMonth.CheckState = System.Windows.Forms.CheckState.Checked Then
            fill.Visible = False
            ' OADate values count days as a double, so adding and subtracting whole numbers shifts
            ' by days. If today is the 10th of a 30-day month, dtStart becomes the 2nd and dtEnd
            ' becomes the 2nd of the next month, 30 days later.
            dtStart.Value = System.Date.FromOADate(Today.ToOADate - 8)
            dtEnd.Value = System.Date.FromOADate(Today.ToOADate + 22)
            ' The pickers are updated before fillCal runs, and fill stays hidden until it returns.
            fillCal()
            fill.Visible = True


        ElseIf chkDate.CheckState = System.Windows.Forms.CheckState.Checked Then

        End If
    End Sub

    ''' <summary>
    ''' Like cmdCalRef, but the date pickers keep their current values and are not reset around
    ''' today.
    ''' </summary>
    Private Sub cmdCustomCal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCustomCal.Click
        If chkMonth.CheckState = System.Windows.Forms.CheckState.Checked Then
            fill.Visible = False

            ' fill is hidden around this call in the same way as in cmdCalRef.
            fillCal()
            fill.Visible = True


        ElseIf chkDate.CheckState = System.Windows.Forms.CheckState.Checked Then
        End If
    End Sub

End Class
