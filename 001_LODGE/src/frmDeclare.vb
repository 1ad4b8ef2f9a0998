Option Strict Off
Option Explicit On
' The cash-up declaration that frmCashup opens (cmdDeclation_Click) once the till is counted: it
' shows the till and server figures of frmCashup.gDeclaration per tender with the outage, and
' Declare saves the Declaration row the night audit looks for, starts the next declaration ID and
' prints the cash-up (frmDLL.printDeclarationA4).
Friend Class frmDeclare
	Inherits System.Windows.Forms.Form

	Private Sub frmDeclare_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		With frmCashup.gDeclaration
			lblHeading.Text = "Declaration " & .id & " - " & .personName & " - " & .declarationDate
			gridTotals.Rows.Clear()
			gridTotals.Rows.Add("Cash", FormatNumber(.cashCount, 0), FormatNumber(.cashPOS, 2), FormatNumber(.cashServer, 2), FormatNumber(.cashPOS - .cashServer, 2))
			gridTotals.Rows.Add("Cards", FormatNumber(.cardCount, 0), FormatNumber(.cardPOS, 2), FormatNumber(.cardServer, 2), FormatNumber(.cardPOS - .cardServer, 2))
			gridTotals.Rows.Add("Cheques", FormatNumber(.chequeCount, 0), FormatNumber(.chequePOS, 2), FormatNumber(.chequeServer, 2), FormatNumber(.chequePOS - .chequeServer, 2))
			gridTotals.Rows.Add("Payouts", FormatNumber(.payoutCount, 0), FormatNumber(.payoutPOS, 2), FormatNumber(.payoutServer, 2), FormatNumber(.payoutPOS - .payoutServer, 2))
			gridTotals.Rows.Add("Total", FormatNumber(CDec(.payoutCount) + .cashCount + .cardCount + .chequeCount, 0), FormatNumber(.cashPOS + .cardPOS + .chequePOS - .payoutPOS, 2), FormatNumber(.cashServer + .cardServer + .chequeServer - .payoutServer, 2), FormatNumber(.cashPOS + .cardPOS + .chequePOS - .payoutPOS - (.cashServer + .cardServer + .chequeServer - .payoutServer), 2))
		End With
	End Sub

	Private Sub cmdDeclare_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeclare.Click
		Try
			saveDeclaration(frmCashup.gDeclaration)
		Catch ex As Exception
			MsgBox("There occured an error!.. " & ex.Message)
			WriteLog("There occured an error in frmDeclare->cmdDeclare_Click() !.. " & vbNewLine & ex.Message)
			Exit Sub
		End Try
		' The completed declaration is printed (shown in the report viewer).
		frmDLL.printDeclarationA4(frmCashup.gDeclaration)
		Me.Dispose()
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Dispose()
	End Sub

	''' <summary>
	''' Writes the declaration as one Declaration row under its ID (till figures in the plain
	''' columns, server figures in the *Server columns) and moves company.Company_DeclarationID on,
	''' so that the payments, deposits and payouts taken from now on fall into the next cash-up.
	''' </summary>
	Public Sub saveDeclaration(ByVal lDeclaration As declaration)
		Dim cmd As New ADODB.Command
		cmd.ActiveConnection = Cnn
		cmd.CommandText = "INSERT INTO Declaration (DeclarationID, Declaration_Date, Declaration_PersonID, Declaration_Cash, Declaration_CashServer, Declaration_CashCount, Declaration_Cheque, Declaration_ChequeServer, Declaration_ChequeCount, Declaration_Card, Declaration_CardServer, Declaration_CardCount, Declaration_Payout, Declaration_PayoutServer, Declaration_PayoutCount) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
		With lDeclaration
			cmd.Parameters.Append(cmd.CreateParameter("id", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, .id))
			cmd.Parameters.Append(cmd.CreateParameter("date", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, 0, .declarationDate))
			cmd.Parameters.Append(cmd.CreateParameter("person", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, .personID))
			cmd.Parameters.Append(cmd.CreateParameter("cash", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, .cashPOS))
			cmd.Parameters.Append(cmd.CreateParameter("cashServer", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, .cashServer))
			cmd.Parameters.Append(cmd.CreateParameter("cashCount", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, .cashCount))
			cmd.Parameters.Append(cmd.CreateParameter("cheque", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, .chequePOS))
			cmd.Parameters.Append(cmd.CreateParameter("chequeServer", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, .chequeServer))
			cmd.Parameters.Append(cmd.CreateParameter("chequeCount", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, .chequeCount))
			cmd.Parameters.Append(cmd.CreateParameter("card", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, .cardPOS))
			cmd.Parameters.Append(cmd.CreateParameter("cardServer", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, .cardServer))
			cmd.Parameters.Append(cmd.CreateParameter("cardCount", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, .cardCount))
			cmd.Parameters.Append(cmd.CreateParameter("payout", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, .payoutPOS))
			cmd.Parameters.Append(cmd.CreateParameter("payoutServer", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, .payoutServer))
			cmd.Parameters.Append(cmd.CreateParameter("payoutCount", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, .payoutCount))
			cmd.Execute()

			cmd = New ADODB.Command
			cmd.ActiveConnection = Cnn
			cmd.CommandText = "UPDATE company SET Company_DeclarationID = ?"
			cmd.Parameters.Append(cmd.CreateParameter("next", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, .id + 1))
			cmd.Execute()
			.complete = True
		End With
	End Sub
End Class
