' Builds the VAT report for the main form and handles its toolbar and menu clicks, most of which
' open a modal dialog. GenerateVATReport uses the shared recordset rs twice: first for the company
' row, then as the report's data source. It uses rstemp for the period total. Because rs is
' reopened, any company values must be read before the second open. Exit records the log-off,
' clears terminal registrations on a non-local server path, and ends the process.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO
Imports System.IO.StringReader
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Object
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents mnutransfer As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The dates are passed ByRef but only read. They are joined into the exec strings by VB's
    ''' default Date-to-String conversion, so their text follows the current culture.
    ''' </summary>
    Private Sub GenerateVATReport(ByRef startDate As Date, ByRef finishdate As Date)
        Dim frmSweepCR As Object = New rptCollection("VAT Report", "lblComp,lblStart,lblFinish,lblSI,lblSE,lblSET,lblT")
        Call check_RS()
        rs.Open("exec qryComp", Cnn, -1, -1)
        Dim Comp As String = rs.Fields("Company_Name").Value
        ' A tax rate of zero or less stops the report with a message before any totals are
        ' fetched.
        If rs.Fields("Company_TaxPer").Value > 0 Then
        Else
            MsgBox("You need to setup VAT information under Hotel Details in order to see this report!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Call check_RStemp()
        rstemp.Open("exec WeeklyTotal '" & startDate & "','" & finishdate & "'", Cnn, -1, -1)
        Dim Grand As Decimal
        ' When WeeklyTotal returns no row or a null total, Grand is 0, so every amount label shows
        ' zero.
        If rstemp.RecordCount > 0 Then
            Grand = IIf(IsDBNull(rstemp.Fields("total").Value), 0, rstemp.Fields("total").Value)
        Else
            Grand = 0
        End If
        ' The payments include VAT, which is taken out of them: a Grand of 1150 at Company_TaxPer
        ' 15 gives a VAT of 150. A zero or negative Grand gives a VAT of 0.
        Dim VAT As Decimal = (IIf(Grand <= 0, 0, Grand) * rs.Fields("Company_TaxPer").Value) / (100 + rs.Fields("Company_TaxPer").Value)
        ' From here on rs holds report rows, not the company row, which is why Comp was copied
        ' into a string first.
        Call check_RS()
        rs.Open("exec Weekly '" & startDate & "','" & finishdate & "'", Cnn, -1, -1)
        With frmSweepCR
            .DataSource = rs
            With .Sections("Section4").Controls
                ' The label collection is read from index 1 to Count. Only labels whose names
                ' match get a caption; the others keep their designed text.
                For I = 1 To .Count
                    If TypeOf .Item(I) Is MSDataReportLib.RptLabel Then
                        If .Item(I).name = "lblComp" Then .Item(I).Caption = Comp
                        If .Item(I).name = "lblStart" Then
                            .Item(I).Caption = startDate
                        ElseIf .Item(I).name = "lblFinish" Then
                            .Item(I).Caption = finishdate
                        End If
                        If .Item(I).name = "lblSI" Then .Item(I).Caption = FormatCurrency(Grand, 2)
                        ' Sales excluding VAT are Grand minus VAT; the 1150 at 15% example shows
                        ' 1000.
                        If .Item(I).name = "lblSE" Then .Item(I).Caption = FormatCurrency(Grand - VAT, 2)
                        ' lblSET shows the same figure as lblSE.
                        If .Item(I).name = "lblSET" Then .Item(I).Caption = FormatCurrency(Grand - VAT, 2)
                        If .Item(I).name = "lblT" Then .Item(I).Caption = FormatCurrency(VAT, 2)
                    End If
                Next I
            End With
            .Refresh()
            .Show(Microsoft.VisualBasic.Compatibility.VB6.FormShowConstants.Modal)
        End With
        ' This close runs only after the modal report window returns.
        rs.Close()
    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub TSBtnNightAudit_Click(sender As Object, e As EventArgs)
        Call NightAuditRun(True)
    End Sub

    Private Sub mnuTransaction_Click(sender As Object, e As EventArgs)
        ' Nothing in this code re-enables mnuIn after this click.
        mnuIn.Enabled = False
    End Sub


    Public Sub mnuRStatus_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        RoomStatus.ShowDialog()
    End Sub

    Public Sub mnuRT_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        frmViewArchive.ShowDialog()
    End Sub


    Public Sub mnutransfer_Click(eventSender As System.Object, eventArgs As System.EventArgs)
        frmRoomTransfer.ShowDialog()
    End Sub

    Private Sub TSBtnExtraCharges_Click(sender As Object, e As EventArgs)
        ' Disposing the default instance first means the next access creates a new form, so no
        ' state from an earlier visit carries over.
        frmRestaurant.Dispose()
        frmRestaurant.ShowDialog()
    End Sub

    Private Sub TSBtnPool_Click(sender As Object, e As EventArgs)
        frmPool.ShowDialog()
    End Sub

    Private Sub TSBtnBar_Click(sender As Object, e As EventArgs)
        frmBar.ShowDialog()
    End Sub

    ''' <summary>
    ''' Both lookups below match against POS_IPAddress, first with the computer name and then with
    ''' the IP address. Every matching terminal has POS_RefID reset to 0.
    ''' </summary>
    Private Sub TSBtnExit_Click(sender As Object, e As EventArgs)
        Dim terminal As Object
        Dim MyApp As String

        Call AuditTrack(userLogin & " has logged off")

        ' The check is case-insensitive, so terminals are only touched when serverPath does not
        ' begin with c:\.
        If LCase(Strings.Left(serverPath, 3)) <> "c:\" Then
            MyApp = GetComputerNameAPI()
            terminal = getRSL("SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(MyApp, "'", "''") & "';")
            If terminal.RecordCount Then
                Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 0 WHERE terminals.POS_CID=" & terminal("POS_CID") & ";")
            End If

            MyApp = GetIPAddress()
            If MyApp <> "" Then
                terminal = getRSL("SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(MyApp, "'", "''") & "';")
                If terminal.RecordCount Then
                    Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 0 WHERE terminals.POS_CID=" & terminal("POS_CID") & ";")
                End If
            End If
        End If
        End
    End Sub

    ''' <summary>
    ''' This method is the only one here with a Handles clause. It forwards to mnutransfer_Click,
    ''' passing mnutransfer as the sender.
    ''' </summary>
    Public Sub mnutransferC_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles mnutransferC.Click
        mnutransfer_Click(mnutransfer, New System.EventArgs())
    End Sub
End Class
