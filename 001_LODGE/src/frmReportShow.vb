' Shows a report in a viewer and lets the user print it, email it as a PDF, or send it over
' WhatsApp as a link to an uploaded PDF. Load logs the report on to the database with the shared
' credentials and refreshes the viewer. When the caller has set IsEMail or IsWUP, Load also runs
' the matching send handler and closes the form. Email and WhatsApp both export the report to a
' time-stamped PDF in a local folder first. Email then sends that file through SendMail, and
' WhatsApp uploads it and sends a URL built from an app setting.
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmReportShow
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Report used by printing and by the email export; cmdPrint fills it from the viewer, so the
	''' email handler relies on it already being set.
	''' </summary>
	Public mReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
	Public intReport As Short
    ''' <summary>
    ''' IsEMail and IsWUP are cleared again in Load after the silent send, so a later load shows the
    ''' form normally.
    ''' </summary>
    Public IsEMail As Boolean
    Public IsWUP As Boolean
    ''' <summary>
    ''' One dialog is kept for the form's lifetime, so the printer picked last time is offered again
    ''' on the next print.
    ''' </summary>
    Dim cdbPrinter As New System.Windows.Forms.PrintDialog

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' Dispose releases the form and its viewer directly, without going through the Close
        ' sequence.
        Dispose()
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Try
            ' Cancelling the dialog leaves the report and printer unchanged.
            If cdbPrinter.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The viewer's current source is copied into mReport, so a later email exports what
            ' was printed.
            mReport = CrViewer1.ReportSource
            mReport.PrintOptions.PrinterName = cdbPrinter.PrinterSettings.PrinterName
            ' The page range comes from the dialog's settings, and the printer name was set on the
            ' line above.
            mReport.PrintToPrinter(0, False, cdbPrinter.PrinterSettings.FromPage, cdbPrinter.PrinterSettings.ToPage)

            ' Lets pending window messages run so the form repaints after the dialog and the print
            ' job.
            Application.DoEvents()
            cmdPrint.Focus()

        Catch ex As Exception
            MsgBox("There occured an error while printing report!" & ex.Message)
        End Try

    End Sub
    Private Sub frmReportShow_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape (ASCII 27) closes the form and marks the key handled; every other key passes
        ' through unchanged.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 27 Then KeyAscii = 0 : Me.Close()
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
	End Sub
	
	Private Sub frmReportShow_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Me.CrViewer1.Top = Me.picButtons.Height
        Me.CrViewer1.Left = 0
        ' The difference is taken in twips and converted back, so the viewer fills the client area
        ' below the button strip.
        Me.CrViewer1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(CrViewer1.Top))
        Me.CrViewer1.Width = Me.ClientRectangle.Width

    End Sub

    Private Sub picButtons_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picButtons.Resize
        ' Keeps the close button 90 twips from the strip's right edge. At 96 DPI (15 twips per
        ' pixel), a 800 px strip and 75 px button give 12000 − 1125 − 90 = 10785 twips, which is
        ' 719 px.
        cmdClose.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(picButtons.Width) - VB6.PixelsToTwipsX(cmdClose.Width) - 90)
    End Sub
	
	
	Private Sub tmrZoom_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrZoom.Tick
        On Error Resume Next
        ' The timer switches itself off, so the zoom is applied once and is not reapplied over the
        ' user's own zoom. Errors from the zoom call are ignored.
        tmrZoom.Enabled = False
        CrViewer1.Zoom(120)
    End Sub

    Private Sub frmReportShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The logon must be set before RefreshReport, or the report's query cannot connect.
        CrViewer1.ReportSource.SetDatabaseLogon(PubSQLServerUserName, PubSQLServerPassword)

        Me.Owner = frmMain
        Me.CrViewer1.RefreshReport()

        ' Silent mode: the caller sets IsEMail or IsWUP before showing the form. The report is
        ' sent while hidden, focus goes back to frmMain, and the form closes itself without
        ' being seen (a form disposed while ShowDialog is still showing it stays the modal
        ' loop's form, and later windows use it).
        If IsEMail = True Or IsWUP = True Then
            Me.Hide()
            If IsEMail = True Then
                Call btnEmail_Click(Nothing, Nothing)
            End If
            If IsWUP = True Then
                Call BtnWUP_Click(Nothing, Nothing)
            End If
            IsEMail = False
            IsWUP = False
            frmMain.Activate()
            frmMain.Focus()
            Close()
        End If
    End Sub

    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The recipient comes from the button's AccessibleDescription, and the file-name
            ' prefix from its Tag; both are set by the code that opens the form.
            Dim ToEmailAddress As String = btnEmail.AccessibleDescription
            Dim AttachmentPath As String
            Dim SubjectString As String

            If Not System.IO.Directory.Exists("C:\4LODGE\Email\") Then
                System.IO.Directory.CreateDirectory("C:\4LODGE\Email\")
            End If

            ' If the HTML template cannot be found or created, nothing is exported or sent.
            If CheckAndCreateEmailTemplateFromTemp("StatementEmailTemplate_LODGE.html") = False Then Exit Sub

            If Trim(ToEmailAddress) <> "" Then

                ' hh is a 12-hour clock, so tt supplies the AM/PM part. A report at 15:05:09 gets
                ' a name ending in "03-05-09_PM.pdf".
                AttachmentPath = "C:\4LODGE\Email\" & btnEmail.Tag & "_" & DateTime.Now.ToString("dd-MM-yyyy_hh-mm-ss_tt") & ".pdf"
                ' Strips *, @, %, $ and double quotes from the whole path, and the next line
                ' removes spaces, so a Tag of "Room 12" becomes "Room12".
                AttachmentPath = Replace(Replace(Replace(Replace(Replace(AttachmentPath, "*", ""), "@", ""), "%", ""), "$", ""), """", "")
                AttachmentPath = Replace(AttachmentPath, " ", "")

                Try
                    ' The subject is chosen from the form caption; only "Reservation" and
                    ' "CheckOut" have a subject text.
                    If Me.Text = "Reservation" Then
                        SubjectString = "Your Reservation details from "
                    ElseIf Me.Text = "CheckOut" Then
                        SubjectString = "Your Checkout details from "
                    End If
                    mReport.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, AttachmentPath)
                    ' The 10000 is passed on as the timeout to the mail helper.
                    If SendMail(ToEmailAddress, AttachmentPath, SubjectString, 10000) Then
                        MessageBox.Show(Me, "Email sent successfully to : " & ToEmailAddress, "Email")
                    Else
                        MessageBox.Show(Me, "Email could not be sent to : " & ToEmailAddress, "Email")
                    End If
                Catch ex As Exception
                    Cursor.Current = Cursors.Default
                    MsgBox("Error while sending email" & vbCrLf & ex.Message, vbInformation)
                End Try
            Else
                MsgBox("Email Address not found...")
            End If
        Catch ex As Exception
            MsgBox("Error while sending email", vbInformation)
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Function SendMail(ByVal ToEmail As String, ByVal AttachmentPath As String, ByVal Subject As String, ByVal Timeout As Integer) As Boolean
        Try
            Dim smtp As New System.Net.Mail.SmtpClient
            Dim message As New System.Net.Mail.MailMessage
            Dim RsCompany As New ADODB.Recordset
            Dim CompanyEmail As String
            Dim CompanyName As String
            ' Company name is read from the first row of the company table and passed to the
            ' helper as the sender name.
            RsCompany = modRecordSet.getRS("Select Company_Name, Company_Email from company")
            CompanyName = RsCompany.Fields("Company_Name").Value
            CompanyEmail = RsCompany.Fields("Company_Email").Value
            RsCompany.Close()
            Dim ErrMsg As String = ""
            Dim AEmailHelper As New _4POSCommon.EmailHelper
            ' The helper's result becomes the return value; any exception, including a missing
            ' company row, returns False instead of raising.
            SendMail = AEmailHelper.SendMailOneAttachment_LODGE(ToEmail, CompanyName, AttachmentPath, Subject, Timeout, ErrMsg)
            message.Dispose()
            smtp.Dispose()
        Catch ex As Exception
            SendMail = False
        End Try
    End Function

    Private Sub BtnWUP_Click(sender As Object, e As EventArgs) Handles BtnWUP.Click
        Try
            ' Night audit and cash-up send to the shared mobile number with a fixed file prefix.
            ' Any other Tag uses the form's AccessibleDescription as the number and the Tag as the
            ' prefix.
            If Me.Tag = "NightAudit" Then
                Cursor.Current = Cursors.WaitCursor
                Dim ToMobileNo As String = WMobileNo
                Dim AttachmentPath As String

                If Not System.IO.Directory.Exists("C:\4LODGE\Email\") Then
                    System.IO.Directory.CreateDirectory("C:\4LODGE\Email\")
                End If

                If Trim(ToMobileNo) <> "" Then
                    AttachmentPath = "C:\4LODGE\Email\NightAudit_" & DateTime.Now.ToString("dd-MM-yyyy_hh-mm-ss_tt") & ".pdf"
                    AttachmentPath = Replace(Replace(Replace(Replace(Replace(AttachmentPath, "*", ""), "@", ""), "%", ""), "$", ""), """", "")
                    Try
                        ' Unlike email, this exports the viewer's own source rather than mReport.
                        CrViewer1.ReportSource.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, AttachmentPath)

                        ' Nothing is uploaded without a voucher number, because the voucher forms
                        ' part of the download URL.
                        If WVoucherNo <> "" AndAlso (WCountryCode & ToMobileNo).Trim <> "" Then
                            ' A non-empty return from Uploadfile is taken as a successful upload.
                            ' On failure the send is skipped without a message.
                            If Uploadfile(AttachmentPath) <> "" Then
                                Dim URL2 As String
                                ' The URL is the configured upload base, then the voucher number,
                                ' "/WhatsApp/", and the PDF's file name, so it points at the file
                                ' just uploaded.
                                URL2 = System.Configuration.ConfigurationManager.AppSettings("WhatsAppUploadUrl") & WVoucherNo & "/WhatsApp/" & System.IO.Path.GetFileName(AttachmentPath)
                                Dim WhatsApp As New POSWhatsApp.WhatsApp
                                ' The success message appears only when SendMessage returns True;
                                ' a False result shows nothing.
                                If WhatsApp.SendMessage((WCountryCode & ToMobileNo).Trim, "4poscash", "4pos_url1," & URL2 & "") = True Then
                                    MsgBox("Whatsup Sent successfully to : " & ToMobileNo)
                                End If
                            End If
                        End If

                    Catch ex As Exception
                        Cursor.Current = Cursors.Default
                        MsgBox("Error while sending Whatsup" & vbCrLf & ex.Message, vbInformation)
                    End Try
                Else
                    MsgBox("Mobile no not found...")
                End If
            ElseIf Me.Tag = "Cashup" Then
                Cursor.Current = Cursors.WaitCursor
                Dim ToMobileNo As String = WMobileNo
                Dim AttachmentPath As String

                If Not System.IO.Directory.Exists("C:\4LODGE\Email\") Then
                    System.IO.Directory.CreateDirectory("C:\4LODGE\Email\")
                End If

                If Trim(ToMobileNo) <> "" Then
                    ' Same steps as the night-audit branch, with a "Cashup_" prefix.
                    AttachmentPath = "C:\4LODGE\Email\Cashup_" & DateTime.Now.ToString("dd-MM-yyyy_hh-mm-ss_tt") & ".pdf"
                    AttachmentPath = Replace(Replace(Replace(Replace(Replace(AttachmentPath, "*", ""), "@", ""), "%", ""), "$", ""), """", "")
                    Try
                        CrViewer1.ReportSource.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, AttachmentPath)

                        If WVoucherNo <> "" AndAlso (WCountryCode & ToMobileNo).Trim <> "" Then
                            If Uploadfile(AttachmentPath) <> "" Then
                                Dim URL2 As String
                                URL2 = System.Configuration.ConfigurationManager.AppSettings("WhatsAppUploadUrl") & WVoucherNo & "/WhatsApp/" & System.IO.Path.GetFileName(AttachmentPath)
                                Dim WhatsApp As New POSWhatsApp.WhatsApp
                                If WhatsApp.SendMessage((WCountryCode & ToMobileNo).Trim, "4poscash", "4pos_url1," & URL2 & "") = True Then
                                    MsgBox("Whatsup Sent successfully to : " & ToMobileNo)
                                End If
                            End If
                        End If

                    Catch ex As Exception
                        Cursor.Current = Cursors.Default
                        MsgBox("Error while sending Whatsup" & vbCrLf & ex.Message, vbInformation)
                    End Try
                Else
                    MsgBox("Mobile no not found...")
                End If
            Else

                Dim ToMobileNo As String = Me.AccessibleDescription
                Dim AttachmentPath As String

                If Not System.IO.Directory.Exists("C:\4LODGE\Email\") Then
                    System.IO.Directory.CreateDirectory("C:\4LODGE\Email\")
                End If

                If Trim(ToMobileNo) <> "" Then

                    ' Tag is turned into the file prefix here; a form with no Tag throws, and the
                    ' outer handler reports it. Spaces are not removed in this branch.
                    AttachmentPath = "C:\4LODGE\Email\" & Me.Tag.ToString() & "_" & DateTime.Now.ToString("dd-MM-yyyy_hh-mm-ss_tt") & ".pdf"
                    AttachmentPath = Replace(Replace(Replace(Replace(Replace(AttachmentPath, "*", ""), "@", ""), "%", ""), "$", ""), """", "")

                    Try
                        CrViewer1.ReportSource.ExportToDisk(CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat, AttachmentPath)

                        If WVoucherNo <> "" AndAlso (WCountryCode & ToMobileNo).Trim <> "" Then
                            If Uploadfile(AttachmentPath) <> "" Then
                                Dim URL2 As String
                                URL2 = System.Configuration.ConfigurationManager.AppSettings("WhatsAppUploadUrl") & WVoucherNo & "/WhatsApp/" & System.IO.Path.GetFileName(AttachmentPath)
                                Dim WhatsApp As New POSWhatsApp.WhatsApp
                                If WhatsApp.SendMessage((WCountryCode & ToMobileNo).Trim, "4poscash", "4pos_url1," & URL2 & "") = True Then
                                    MsgBox("Whatsup Sent successfully to : " & ToMobileNo)
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        Cursor.Current = Cursors.Default
                        MsgBox("Error while sending Whatsup" & vbCrLf & ex.Message, vbInformation)
                    End Try
                Else
                    MsgBox("Mobile no not found...")
                End If
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox("Error while sending Whatsup" & vbCrLf & ex.Message, vbInformation)
        Finally
            ' Restores the cursor on every path, including the early exits and successful sends
            ' that skip the inner resets.
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
