Option Strict Off
Option Explicit On
Imports System.Configuration
Imports System.Net.Mail
''' <summary>
''' Stands in for EmailHelper of the maker's _4POSCommon library: sends the program's mails (the
''' forgotten-password mail, the WhatsApp application mail and a report with one attachment) over
''' SMTP to the host and port in the appSettings SmtpHost and SmtpPort, from SmtpFrom. The HTML
''' templates are the files the program keeps in C:\4LODGE\EmailTemplate\. Each call returns True
''' when the mail was handed to the server, otherwise False with the reason in its last argument.
''' </summary>
Namespace Global._4POSCommon

    Public Class EmailHelper

        Private Const TemplateFolder As String = "C:\4LODGE\EmailTemplate\"

        Public Function SendMailForgetPassword(ByVal ToEmail As String, ByVal Subject As String, ByVal BodyHtml As String, ByVal Timeout As Integer, ByRef ReturnMsg As String) As Boolean
            Return Send(ToEmail, "", Subject, BodyHtml, "", Timeout, ReturnMsg)
        End Function

        ''' <summary>
        ''' The body is the WhatsApp application template, which the caller makes sure exists.
        ''' </summary>
        Public Function SendEmailForWhatApp(ByVal ToEmail As String, ByVal Subject As String, ByVal Timeout As Integer, ByRef ReturnMsg As String) As Boolean
            Dim BodyHtml As String
            Try
                BodyHtml = IO.File.ReadAllText(TemplateFolder & "WhatAppEmailTemplate.html")
            Catch ex As Exception
                ReturnMsg = ex.Message
                Return False
            End Try
            Return Send(ToEmail, "", Subject, BodyHtml, "", Timeout, ReturnMsg)
        End Function

        ''' <summary>
        ''' Sends a report file from the company: the subject ends with the company name, the
        ''' sender shows it, and the body is the statement template.
        ''' </summary>
        Public Function SendMailOneAttachment_LODGE(ByVal ToEmail As String, ByVal CompanyName As String, ByVal AttachmentPath As String, ByVal Subject As String, ByVal Timeout As Integer, ByRef ErrMsg As String) As Boolean
            Dim BodyHtml As String
            Try
                BodyHtml = IO.File.ReadAllText(TemplateFolder & "StatementEmailTemplate_LODGE.html")
            Catch ex As Exception
                ErrMsg = ex.Message
                Return False
            End Try
            Return Send(ToEmail, CompanyName, Subject & CompanyName, BodyHtml, AttachmentPath, Timeout, ErrMsg)
        End Function

        Private Function Send(ByVal ToEmail As String, ByVal FromName As String, ByVal Subject As String, ByVal BodyHtml As String, ByVal AttachmentPath As String, ByVal Timeout As Integer, ByRef ReturnMsg As String) As Boolean
            ReturnMsg = ""
            Try
                Using EmailMsg As New MailMessage()
                    EmailMsg.From = New MailAddress(ConfigurationManager.AppSettings("SmtpFrom"), FromName)
                    EmailMsg.To.Add(ToEmail)
                    EmailMsg.Subject = Subject
                    EmailMsg.Body = BodyHtml
                    EmailMsg.IsBodyHtml = True
                    If AttachmentPath <> "" Then
                        EmailMsg.Attachments.Add(New Attachment(AttachmentPath))
                    End If
                    Using sndObj As New SmtpClient(ConfigurationManager.AppSettings("SmtpHost"), CInt(ConfigurationManager.AppSettings("SmtpPort")))
                        If Timeout > 0 Then sndObj.Timeout = Timeout
                        sndObj.Send(EmailMsg)
                    End Using
                End Using
                Return True
            Catch ex As Exception
                ReturnMsg = ex.Message
                Return False
            End Try
        End Function

    End Class

End Namespace
