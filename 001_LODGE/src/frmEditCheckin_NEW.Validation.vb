' Checks the check-in editing form's guest and stay fields before they are used, returning True
' only when the needed fields are non-empty. ValidData first reads the compulsory-field list from
' the company table, then puts a placeholder into any blank field whose Tag appears in that list.
' After that, one ordered chain finds the first blank field, focuses it and shows a message.
' ValidDataT applies the same pattern to the room and checkout date. Both functions catch any
' exception, report and log it, and return False.
Option Strict Off
Option Explicit On
Partial Friend Class frmEditCheckin_NEW
	Inherits System.Windows.Forms.Form

    Private Function ValidData() As Boolean
        Try
            ValidData = False
            Dim sMess As String
            Dim IsMandatory As String  'to be used when the company specifies to be mandatory
            '-----------------------------quotation_changes on the 3rd of july 2015
            check_RStemp() '-- creates an instance of the temporary recordset --
            With rstemp
                .Open("select * from company", Cnn)
                If .RecordCount > 0 Then
                    ' Only the first company row is read. If the table has no rows, IsMandatory is
                    ' never assigned, no tag can match, and no placeholders are filled.
                    IsMandatory = IIf(IsDBNull(.Fields("Company_Compul").Value), "", .Fields("Company_Compul").Value)
                End If
            End With
            '------- Quotation changes end of change

            If txtLN.Text = "" Then
                ' Each tag is wrapped in commas so it matches whole entries only. For example,
                ' with the list ",LN,FN," and the tag "ln", the search text is ",LN,", found at
                ' position 1. Under Option Strict Off the nonzero position counts as True, so a
                ' listed field needs commas on both sides in the stored list.
                If InStr((UCase(IsMandatory)), "," & UCase(txtLN.Tag) & ",") Then
                    ' A single space is non-empty, so the field passes the blank check below.
                    txtLN.Text = " " '-- for Validation purposes
                End If
            End If
            If txtFN.Text = "" Then
                If InStr((UCase(IsMandatory)), "," & UCase(txtFN.Tag) & ",") Then
                    txtFN.Text = " " '-- for Validation purposes
                End If
            End If
            If txtMI.Text = "" Then
                If InStr((UCase(IsMandatory)), "," & UCase(txtMI.Tag) & ",") Then
                    txtMI.Text = " " '-- for Validation purposes
                End If
            End If

            If txtAddress.Text = "" Then
                If InStr((UCase(IsMandatory)), "," & UCase(txtAddress.Tag) & ",") Then
                    txtAddress.Text = "Nill" '-- for Validation purposes
                End If
            End If
            If txtAge.Text = "" Then
                If InStr((UCase(IsMandatory)), "," & UCase(txtAge.Tag) & ",") Then
                    txtAge.Text = "0" '-- for Validation purposes
                End If
            End If
            If cmbSex.Text = "" Then
                If InStr((UCase(IsMandatory)), "," & UCase(cmbSex.Tag) & ",") Then
                    cmbSex.Text = "Nill" '-- for Validation purposes
                End If
            End If
            If cmbNational.Text = "" Then
                If InStr((UCase(IsMandatory)), "," & UCase(cmbNational.Tag) & ",") Then
                    cmbNational.Text = "Nill" '-- for Validation purposes
                End If
            End If
            If txtTelNo.Text = "" Then
                If InStr((UCase(IsMandatory)), "," & UCase(txtTelNo.Tag) & ",") Then
                    txtTelNo.Text = "0" '-- for Validation purposes
                End If
            End If

            If txtCompany.Text = "" Then
                If InStr((UCase(IsMandatory)), "," & UCase(txtCompany.Tag) & ",") Then
                    txtCompany.Text = "Nill" '-- for Validation purposes
                End If
            End If
            ' The tax number gets its placeholder whether or not it is listed, so a blank value is
            ' always replaced before the checks run.
            If txtTaxNo.Text = "" Then '- this one is outside the above unbreakable link this is on purposes
                txtTaxNo.Text = "Nill" '-- for Validation purposes
            End If

            ' The order of this chain decides which blank field is reported and focused; only the
            ' first one found gets a message.
            If txtLN.Text = "" Then
                txtLN.Focus()
                sMess = "Please Enter Last Name..."
            ElseIf txtFN.Text = "" Then
                txtFN.Focus()
                sMess = "Please Enter First Name..."
            ElseIf txtMI.Text = "" Then
                txtMI.Focus()
                sMess = "Please Enter Middle Name..."
            ElseIf txtAddress.Text = "" Then
                txtAddress.Focus()
                sMess = "Please Enter Address..."
            ElseIf txtAge.Text = "" Then
                txtAge.Focus()
                sMess = "Please Enter Age..."
            ElseIf cmbSex.Text = "" Then
                cmbSex.Focus()
                sMess = "Please Enter Sex..."
            ElseIf cmbNational.Text = "" Then
                cmbNational.Focus()
                sMess = "Please Enter Nationality..."
            ElseIf txtTelNo.Text = "" Then
                txtTelNo.Focus()
                sMess = "Please Enter the Telephone Number..."
            ElseIf txtCompany.Text = "" Then
                txtCompany.Focus()
                sMess = "Please Enter Company..."
            ElseIf txtTaxNo.Text = "" Then
                txtTaxNo.Focus()
                sMess = "Please Tax/VAT details..."
            Else
                ValidData = True
            End If
            ' Reaching here still False means a blank field was found and sMess holds its prompt.
            If ValidData = False Then
                MsgBox(sMess)
            End If
        Catch ex As Exception
            ' Returning False on any error keeps a failed read of the company table from being
            ' treated as valid data.
            ValidData = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->ValidData() !.. " & vbNewLine & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' The return value defaults to False and becomes True only when the final Else is reached.
    ''' </summary>
    Private Function ValidDataT() As Boolean

        Try
            Dim sMess As String
            ' The room is checked through its label, but focus goes to the room list.
            If lblRoomNo.Text = "" Then
                lvroom.Focus()
                sMess = "Please enter the Room Number..."
            ElseIf txtEndDate.Text = "" Then
                txtEndDate.Focus()
                sMess = "Please enter the Checkout Date..."
            ElseIf lblRoomNo.Text = "" Then
                sMess = "Please enter the Room Number to be reserved..."
                lvroom.Focus()

            Else
                ValidDataT = True
            End If
            If ValidDataT = False Then
                MsgBox(sMess)
            End If
        Catch ex As Exception
            ' Errors are handled as in ValidData: they are shown, written to the log, and the
            ' function returns False.
            ValidDataT = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->ValidDataT() !.. " & vbNewLine & ex.Message)
        End Try
    End Function
End Class
