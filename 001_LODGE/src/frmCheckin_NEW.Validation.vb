' Checks the check-in form's guest and stay fields before the record is saved, reading shared
' recordset rstemp over connection Cnn. ValidData first pulls a comma-delimited tag list from the
' company table and fills placeholder text into empty controls whose Tag is in that list. It then
' walks the fields in a fixed order, focusing the first empty one and showing its message.
' ValidDataT does the same for the room and checkout date. Both return False and log the exception
' text if anything throws.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Friend Class frmCheckin_NEW
    Inherits System.Windows.Forms.Form

    Private Function ValidData() As Boolean
        Try
            Dim sMsg As String
            Dim sCom_CompulsoryF As String
            ValidData = False
            ' check_RStemp runs before rstemp is opened again, since the recordset is shared with
            ' other routines.
            check_RStemp()
            rstemp.Open("select * from company", Cnn)
            ' Only the current (first) company row is read; with no rows, sCom_CompulsoryF stays
            ' Nothing, UCase gives "", and no placeholder is filled.
            If rstemp.RecordCount > 0 Then _
                sCom_CompulsoryF = _
                IIf(IsDBNull(rstemp.Fields("Company_Compul").Value), "", rstemp.Fields("Company_Compul").Value)

            ' The tag is wrapped in commas so only whole entries match. For example, with
            ' Company_Compul ",ADDRESS,AGE," and txtAddress.Tag "address", InStr finds ",ADDRESS,"
            ' at a nonzero position and the address becomes "Nill". Under Option Strict Off, a
            ' nonzero position counts as True. The stored list needs leading and trailing commas
            ' for its first and last entries to match.
            If txtLN.Text = "" Then
                ' A single space counts as non-empty text, so the name check further down passes.
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(txtLN.Tag) & ",") Then txtLN.Text = " "
            End If
            If txtFN.Text = "" Then
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(txtFN.Tag) & ",") Then txtFN.Text = " "
            End If
            If txtMI.Text = "" Then
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(txtMI.Tag) & ",") Then txtMI.Text = " "
            End If
            If txtAddress.Text = "" Then
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(txtAddress.Tag) & ",") Then txtAddress.Text = "Nill"
            End If
            If txtAge.Text = "" Then
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(txtAge.Tag) & ",") Then txtAge.Text = "0"
            End If
            If cmbSex.Text = "" Then
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(cmbSex.Tag) & ",") Then cmbSex.Text = "Nill"
            End If
            If cmbNational.Text = "" Then
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(cmbNational.Tag) & ",") Then cmbNational.Text = "Nill"
            End If
            If txtTelNo.Text = "" Then
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(txtTelNo.Tag) & ",") Then txtTelNo.Text = "0"
            End If
            If txtCompany.Text = "" Then
                If InStr(UCase(sCom_CompulsoryF), "," & UCase(txtCompany.Tag) & ",") Then txtCompany.Text = "Nill"
            End If
            ' Tax number is defaulted whatever the list says, so its check further down never
            ' stops validation.
            If txtTaxNo.Text = "" Then
                txtTaxNo.Text = "Nill"
            End If

            ' Only the first empty field in this order gets focus and a message. Later empty
            ' fields are reported on the next attempt.
            If txtLN.Text = "" Then
                txtLN.Focus()
                sMsg = "Please Enter Last Name..."
            ElseIf txtFN.Text = "" Then
                txtFN.Focus()
                sMsg = "Please Enter First Name..."
            ElseIf txtMI.Text = "" Then
                txtMI.Focus()
                sMsg = "Please Enter Middle Name..."
            ElseIf txtAddress.Text = "" Then
                txtAddress.Focus()
                sMsg = "Please Enter Address..."
            ElseIf txtAge.Text = "" Then
                txtAge.Focus()
                sMsg = "Please Enter Age..."
            ElseIf cmbSex.Text = "" Then
                cmbSex.Focus()
                sMsg = "Please Enter Sex..."
            ElseIf cmbNational.Text = "" Then
                cmbNational.Focus()
                sMsg = "Please Enter Nationality..."
            ElseIf txtTelNo.Text = "" Then
                txtTelNo.Focus()
                sMsg = "Please Enter the Telephone Number..."
            ElseIf txtCompany.Text = "" Then
                txtCompany.Focus()
                sMsg = "Please Enter Company..."
            ElseIf txtTaxNo.Text = "" Then
                txtTaxNo.Focus()
                sMsg = "Please Tax/VAT details..."
            Else
                ValidData = True
            End If
            ' The message is shown only when a field failed. Success returns True silently.
            If ValidData = False Then MsgBox(sMsg)
        Catch ex As Exception
            ValidData = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->ValidData() !.. " & vbNewLine & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Validates room selection and checkout date, returning True only when both are present.
    ''' </summary>
    Private Function ValidDataT() As Boolean
        Try
            Dim sMsg As String
            ValidDataT = False
            ' The comparison includes the ampersand access-key marker in the button caption. Both
            ' branches currently apply identical checks.
            If cmdSummUpdate.Text = "&Check In" Then
                If lblRoomNo.Text = "" Then
                    lvroom.Focus()
                    sMsg = "Please enter the Room Number..."
                ElseIf txtEndDate.Text = "" Then
                    txtEndDate.Focus()
                    sMsg = "Please enter the Checkout Date..."
                ElseIf lblRoomNo.Text = "" Then
                    sMsg = "Please enter the Room Number to be reserved..."
                    lvroom.Focus()
                Else
                    ValidDataT = True
                End If
            Else
                If lblRoomNo.Text = "" Then
                    lvroom.Focus()
                    sMsg = "Please enter the Room Number..."
                ElseIf txtEndDate.Text = "" Then
                    txtEndDate.Focus()
                    sMsg = "Please enter the Checkout Date..."
                ElseIf lblRoomNo.Text = "" Then
                    sMsg = "Please enter the Room Number to be reserved..."
                    lvroom.Focus()
                Else
                    ValidDataT = True
                End If
            End If
            If ValidDataT = False Then MsgBox(sMsg)
        Catch ex As Exception
            ' Any exception, including one from the focus calls, is reported and logged, and the
            ' function returns False.
            ValidDataT = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->ValidDataT() !.. " & vbNewLine & ex.Message)
        End Try
    End Function

End Class
