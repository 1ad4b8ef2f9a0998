' Checks the reservation form before it is saved. ValidData handles the guest details and
' ValidDataT handles the room and checkout date. ValidData first reads a comma-separated list of
' field tags from the company table. Any blank field whose Tag is in that list gets a placeholder,
' so it passes. It then reports the first field still blank. Both functions return True only when
' nothing is missing, and otherwise show a message. On an exception they also log the error and
' return False.
Imports ADODB

Partial Friend Class Reservation_NEW
    Inherits System.Windows.Forms.Form

    Private Function ValidData() As Boolean
        Try
            Dim Msg As String
            Dim Company_Com As String
            Call check_RStemp()
            ' Only the current record after opening, the first row, supplies the list.
            rstemp.Open("select * from company", Cnn)

            ' With no company rows, Company_Com is never assigned, so InStr finds no match and no
            ' field gets a placeholder.
            If rstemp.RecordCount > 0 Then
                ' A null column becomes an empty list rather than failing in UCase.
                Company_Com = IIf(IsDBNull(rstemp.Fields("Company_Compul").Value), "", rstemp.Fields("Company_Compul").Value)
            End If

            If txtLN.Text = "" Then
                ' The Tag is wrapped in commas so that only a whole list entry matches,
                ' case-insensitively. For example, a list ",AGE,TEL," and a Tag "age" give the
                ' search ",AGE,", which is found. A Tag "AG" is not found.
                If InStr(UCase(Company_Com), "," & UCase(txtLN.Tag) & ",") <> 0 Then
                    ' A single space is not "", so the required-field check below accepts it. Name
                    ' fields get a space, text fields "Nill", and age and telephone "0".
                    txtLN.Text = " "
                End If
            End If

            If txtFN.Text = "" Then
                If InStr(UCase(Company_Com), "," & UCase(txtFN.Tag) & ",") <> 0 Then
                    txtFN.Text = " "
                End If
            End If

            If txtMI.Text = "" Then
                If InStr(UCase(Company_Com), "," & UCase(txtMI.Tag) & ",") <> 0 Then
                    txtMI.Text = " "
                End If
            End If

            If txtAddress.Text = "" Then
                If InStr(UCase(Company_Com), "," & UCase(txtAddress.Tag) & ",") <> 0 Then
                    txtAddress.Text = "Nill"
                End If
            End If

            If txtAge.Text = "" Then
                If InStr(UCase(Company_Com), "," & UCase(txtAge.Tag) & ",") <> 0 Then
                    txtAge.Text = "0"
                End If
            End If

            If cmbSex.Text = "" Then
                If InStr(UCase(Company_Com), "," & UCase(cmbSex.Tag) & ",") <> 0 Then
                    cmbSex.Text = "Nill"
                End If
            End If

            If cmbNational.Text = "" Then
                If InStr(UCase(Company_Com), "," & UCase(cmbNational.Tag) & ",") <> 0 Then
                    cmbNational.Text = "Nill"
                End If
            End If

            If txtTelNo.Text = "" Then
                If InStr(UCase(Company_Com), "," & UCase(txtTelNo.Tag) & ",") <> 0 Then
                    txtTelNo.Text = "0"
                End If
            End If

            If txtCompany.Text = "" Then
                If InStr(UCase(Company_Com), "," & UCase(txtCompany.Tag) & ",") <> 0 Then
                    txtCompany.Text = "Nill"
                End If
            End If
            '----------------------------

            If txtLN.Text = "" Then
                ' The tests run in a fixed order, so only the first blank field is focused and
                ' reported.
                txtLN.Focus()
                Msg = "Please Enter Last Name..."
            ElseIf txtFN.Text = "" Then
                txtFN.Focus()
                Msg = "Please Enter First Name..."
            ElseIf txtMI.Text = "" Then
                txtMI.Focus()
                Msg = "Please Enter Middle Name..."
            ElseIf txtAddress.Text = "" Then
                txtAddress.Focus()
                Msg = "Please Enter Address..."
            ElseIf txtAge.Text = "" Then
                txtAge.Focus()
                Msg = "Please Enter Age..."
            ElseIf cmbSex.Text = "" Then
                cmbSex.Focus()
                Msg = "Please Enter Sex..."
            ElseIf cmbNational.Text = "" Then
                cmbNational.Focus()
                Msg = "Please Enter Nationality..."
            ElseIf txtTelNo.Text = "" Then
                txtTelNo.Focus()
                Msg = "Please Enter the Telephone Number..."
            ElseIf txtCompany.Text = "" Then
                txtCompany.Focus()
                Msg = "Please Enter Company..."
            Else
                ' The function result stays False unless this branch is reached.
                ValidData = True
            End If

            ' Every branch that leaves the result False has set Msg.
            If Not ValidData Then
                MsgBox(Msg)
            End If

            Exit Function
        Catch ex As Exception
            ValidData = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->ValidData() !.. " & vbNewLine & ex.Message)
        End Try
    End Function
    Private Function ValidDataT() As Boolean
        Try
            Dim Msg As String
            ' Focus goes to the lvroom list rather than to the label.
            If lblRoomNo.Text = "" Then
                lvroom.Focus()
                Msg = "Please enter the Room Number..."
            ElseIf txtEndDate.Text = "" Then
                txtEndDate.Focus()
                Msg = "Please enter the Checkout Date..."

            ElseIf lblRoomNo.Text = "" Then
                Msg = "Please enter the Room Number to be reserved..."
                lvroom.Focus()
            Else
                ' The result is True only when both the room and the checkout date are present.
                ValidDataT = True
            End If

            If Not ValidDataT Then
                MsgBox(Msg)
            End If

            Exit Function
        Catch ex As Exception
            ' The result is set explicitly, so callers treat any exception as failed validation.
            ValidDataT = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->ValidDataT() !.. " & vbNewLine & ex.Message)
        End Try
    End Function

End Class
