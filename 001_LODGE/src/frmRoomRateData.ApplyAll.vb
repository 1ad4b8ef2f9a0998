' Copies the weekday single-adult rate of the rate being edited to every other guest combination,
' both in the rate_builder table and in the form's text boxes. The Apply All handler first reads
' the company's Company_ZeroRate flag. That flag decides what must be true before anything
' changes: either base rows already exist in the table, or the weekday single-adult text box holds
' a price. The handler then deletes every other combination for the rate and copies the base rows
' into eleven new combinations. All of this runs inside one transaction on the shared connection
' Cnn, which is committed at the end or rolled back on any error. Two smaller handlers open the
' room category dialog and pass the levy text box's focus changes to numeric helpers.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmRoomRateData
	Inherits System.Windows.Forms.Form
	
	
	
	''' <summary>
	''' Base rows are those with WType 0, AType 0 and Adults 1 for the rate ID that Val parses from
	''' _data_3, so non-numeric text gives rate ID 0. Each insert copies every base row, one per
	''' allocated account. For example, with two base rows for rate 7, the eleven inserts add 22
	''' rows and the rate ends with 24.
	''' </summary>
	Private Sub cmdApplyAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApplyAll.Click
        ' Declared outside Try so the Catch block can see whether BeginTrans has run. Commit and
        ' rollback then happen only while a transaction is open.
        Dim inTrans As Boolean
        Try

            ' Starts False and becomes True only when the company row holds a non-null true flag.
            ' A missing row, a null flag or a false flag all lead to the branch that checks the
            ' text box.
            Dim Nochanges As Boolean

            Dim RSL As ADODB.Recordset


            Dim sqlstr As String
            ' The query has no filter, so only the first company row returned is examined.
            sqlstr = "SELECT Company_ZeroRate FROM company;"
            RSL = getRSL(sqlstr)

            ' RecordCount is used as a truth value under Option Strict Off: any non-zero count
            ' counts as True. With no row, Nochanges stays False.
            If RSL.RecordCount Then

                If IsDBNull(RSL("Company_ZeroRate").Value) Then
                    Nochanges = False
                ElseIf RSL("Company_ZeroRate").Value Then
                    Nochanges = True
                End If



            End If

            ' In zero-rate mode the price text box is not checked, because a 0.00 price is
            ' allowed. Instead the table must already hold at least one base row for this rate.
            If Nochanges = True Then

                ' Only the base combination is fetched, and only the row count is used from it.
                sqlstr = "select * from rate_builder where rateBuilderRateID = " & Val(_data_3.Text) & " AND rateBuilderWType = " & 0 & " AND rateBuilderAType = " & 0 & " AND rateBuilderAdults = " & 1 & ";"
                Dim valrs As ADODB.Recordset = getRSL(sqlstr)

                If valrs.RecordCount Then

                    'all combinations of adults and children (except XX)

                    Cnn.BeginTrans()
                    ' Set right after BeginTrans so that an error in the delete or in any insert
                    ' is rolled back.
                    inTrans = True
                    ' Removes every row of this rate except the base rows, so repeated clicks do
                    ' not pile up duplicate combinations. It must run before the inserts;
                    ' otherwise each click would add another copy of every combination.
                    Cnn.Execute("Delete from rate_builder where rateBuilderRateID = " & Val(_data_3.Text) & " AND (rateBuilderWType <> " & 0 & " or rateBuilderAType <> " & 0 & " or rateBuilderAdults <> " & 1 & ");")

                    ' Each INSERT ... SELECT reads only base rows and writes rows that differ from
                    ' them in WType, AType or Adults. As a result, no insert picks up rows written
                    ' by an earlier one. Columns are matched by position, so the AS aliases do not
                    ' decide which column receives a value. This statement writes the weekday rows
                    ' for 2 adults; the next two write 3 and 4 adults.
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 0 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 2 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    ' Each box is filled with the base price text so the screen matches the copied
                    ' rows without a reload. The value comes from the text box, not from the price
                    ' stored in the table.
                    txtWD2Ad.Text = txtWD1Ad.Text
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 0 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 3 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWD3Ad.Text = txtWD1Ad.Text
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 0 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 4 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWD4Ad.Text = txtWD1Ad.Text

                    ' Weekend rows (WType 1) for 1 to 4 adults, each a copy of the weekday
                    ' single-adult rows.
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 1 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWE1Ad.Text = txtWD1Ad.Text
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 2 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWE2Ad.Text = txtWD1Ad.Text
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 3 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWE3Ad.Text = txtWD1Ad.Text
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 4 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWE4Ad.Text = txtWD1Ad.Text

                    ' These four inserts cover the combinations with Adults 0: weekday with AType
                    ' 0, weekday with AType 1, weekend with AType 0, and weekend with AType 1.
                    ' Here WType is copied from the base row, and it is always 0 because of the
                    ' WHERE filter.
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, 0 AS rate_builder_rateBuilderAdults From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWDXAd.Text = txtWD1Ad.Text
                    ' AType is forced to 1 while WType still comes from the base row, giving a
                    ' weekday row with AType 1 and Adults 0, shown in txtWDXCh.
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, 1 AS rate_builder_rateBuilderAType, 0 AS rate_builder_rateBuilderAdults From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWDXCh.Text = txtWD1Ad.Text
                    ' Weekend row with the base AType (0) and Adults 0, mirrored into txtWEXAd.
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builderrateBuilderWType, rate_builder.rateBuilderAType, 0 AS rate_builder_rateBuilderAdults From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWEXAd.Text = txtWD1Ad.Text
                    ' Weekend row with AType 1 and Adults 0, the last of the eleven combinations,
                    ' mirrored into txtWEXCh.
                    Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builderrateBuilderWType, 1 AS rate_builder_rateBuilderAType, 0 AS rate_builder_rateBuilderAdults From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                    txtWEXCh.Text = txtWD1Ad.Text

                Else
                    ' No base row exists, so no transaction has been opened and nothing has been
                    ' deleted. The user is sent to the weekday single-adult button to allocate an
                    ' account first.
                    MsgBox("You have selected Zero Rate allowed under company parameter. You are required to Allocate atleast one account with '0.00' price in order to setup Single Adult's rate for Weekdays")
                    cmdWD1Ad.Focus()
                    Exit Sub
                End If
            Else
                ' Only an empty box or exactly "0.00" is treated as no rate; other spellings of
                ' zero, such as "0", pass this check.
                If txtWD1Ad.Text = "" Or txtWD1Ad.Text = "0.00" Then
                    ' When the handler is called from code with a Nothing sender, it returns
                    ' quietly instead of prompting.
                    If eventSender Is Nothing Then
                        Exit Sub
                    End If
                    MsgBox("Please setup Single Adult's rate for Weekdays")
                    cmdWD1Ad.Focus()
                    Exit Sub
                End If
                ' This branch does not check that base rows exist. If there are none, the delete
                ' still removes the rate's other rows and each insert adds nothing.
                Cnn.BeginTrans()
                inTrans = True
                ' Same delete as in the zero-rate branch. The eleven inserts and text-box copies
                ' that follow match that branch one for one.
                Cnn.Execute("Delete from rate_builder where rateBuilderRateID = " & Val(_data_3.Text) & " AND (rateBuilderWType <> " & 0 & " or rateBuilderAType <> " & 0 & " or rateBuilderAdults <> " & 1 & ");")

                'changes in adults and children (except XX)

                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 0 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 2 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWD2Ad.Text = txtWD1Ad.Text
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 0 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 3 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWD3Ad.Text = txtWD1Ad.Text
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 0 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 4 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWD4Ad.Text = txtWD1Ad.Text

                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 1 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWE1Ad.Text = txtWD1Ad.Text
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 2 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWE2Ad.Text = txtWD1Ad.Text
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 3 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWE3Ad.Text = txtWD1Ad.Text
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builder_rateBuilderWType, rate_builder.rateBuilderAType, 4 From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWE4Ad.Text = txtWD1Ad.Text

                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, rate_builder.rateBuilderAType, 0 AS rate_builder_rateBuilderAdults From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWDXAd.Text = txtWD1Ad.Text
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, rate_builder.rateBuilderWType, 1 AS rate_builder_rateBuilderAType, 0 AS rate_builder_rateBuilderAdults From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWDXCh.Text = txtWD1Ad.Text
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builderrateBuilderWType, rate_builder.rateBuilderAType, 0 AS rate_builder_rateBuilderAdults From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWEXAd.Text = txtWD1Ad.Text
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults)  SELECT rate_builder.rateBuilderRateID, rate_builder.rateBuilderAllocatedAccID, rate_builder.rateBuilderAllocatedAccPrice, 1 AS rate_builderrateBuilderWType, 1 AS rate_builder_rateBuilderAType, 0 AS rate_builder_rateBuilderAdults From rate_builder WHERE (((rate_builder.rateBuilderRateID)=" & Val(_data_3.Text) & ") AND ((rate_builder.rateBuilderWType)=0) AND ((rate_builder.rateBuilderAType)=0) AND ((rate_builder.rateBuilderAdults)=1));")
                txtWEXCh.Text = txtWD1Ad.Text

            End If

            ' Both branches reach this point only after BeginTrans, because their early returns
            ' leave through Exit Sub. The flag is cleared once the commit succeeds.
            If inTrans Then
                Cnn.CommitTrans()
                inTrans = False
            End If

        Catch ex As Exception
            ' The statements run inside one transaction, so a failure partway rolls back the rows
            ' already deleted and inserted. The error is logged and shown to the user.
            If inTrans Then
                inTrans = False
                Cnn.RollbackTrans()
            End If
            ' The log entry and the message both carry the exception text. Text boxes filled
            ' before the failure keep their copied values; only the table changes are undone.
            WriteLog("There occured some error while Loading data_frmRoomRateData_cmdApplyAll_Click" & Environment.NewLine & ex.Message)
            MsgBox("The rates could not be applied to all combinations and were not saved." & Environment.NewLine & ex.Message)

        End Try

	End Sub
	
	
	
	''' <summary>
	''' Sets CallInt to 2 on frmRoomCat and shows it modally with frmMain as owner. Because of On
	''' Error Resume Next, an error in either step is ignored and the click simply ends.
	''' </summary>
	Private Sub cmdLoadRoomCategories_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoadRoomCategories.Click
		On Error Resume Next
		With frmRoomCat
			.CallInt = 2
			.ShowDialog(frmMain)
		End With
	End Sub
	
	
	''' <summary>
	''' The numeric focus helper runs only when the box has text, so an empty levy box is left as it
	''' is on entry.
	''' </summary>
	Private Sub txtChargTLevy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtChargTLevy.Enter
		If txtChargTLevy.Text <> "" Then GotFocusNumeric(txtChargTLevy)
	End Sub
	
	''' <summary>
	''' On leaving, MyLostFocus receives the box and the value 2 only when the box holds text. An
	''' empty box stays empty and is not passed to the helper.
	''' </summary>
	Private Sub txtChargTLevy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtChargTLevy.Leave
		If txtChargTLevy.Text <> "" Then MyLostFocus(txtChargTLevy, 2)
	End Sub
End Class
