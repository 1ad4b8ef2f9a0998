' Shows the newest available application version with its feature notes, and starts an upgrade
' download. On load, VersionNumber gets the features and version through LicenseMgmt and, when one
' exists, replaces the features text with the update comment read straight from the licence SQL
' database. The install button can first read that comment again to confirm an upgrade exists and
' ask the user. Only then does it write the upgrade file and download. Each query opens its own
' connection in cn and clears it afterwards.
Imports System.Net.Mail
Imports System.ServiceModel

Public Class frmCheckforUpdate
    ''' <summary>
    ''' When set to 1, install checks for an upgrade and asks for confirmation first; any other
    ''' value installs directly.
    ''' </summary>
    Public intDownloadUpdate As Integer = 0
    Dim connectionString As String = "Data Source=" & System.Configuration.ConfigurationManager.AppSettings("LicenceDbServer") & ";Initial Catalog=CYRETIALicence;Persist Security Info=True;User ID=<db-user>;Password=<db-password>"
    Dim cmd As New SqlClient.SqlCommand
    Dim cn As New SqlClient.SqlConnection(connectionString)
    ''' <summary>
    ''' A new connection is built on every call, so it starts closed and is opened here. The
    ''' function returns False when opening throws.
    ''' </summary>
    Private Function GetConnection() As Boolean
        cn = New SqlClient.SqlConnection(connectionString)
        Try
            If cn.State = ConnectionState.Open Then
                Return True
            ElseIf cn.State = ConnectionState.Closed Then
                cn.Open()
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub frmCheckforUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VersionNumber()
    End Sub

    Public Function GetUpdateCommentOnCloud() As String
        Try
            Dim dt As New DataTable
            If GetConnection() Then
                Dim DA As SqlClient.SqlDataAdapter
                ' The query takes the comment of the highest-id row for this application type;
                ' IsNull maps a null comment to ''.
                Dim Query As String = " Select IsNull(UpdateComment, '') As UpdateComment from SQLApplicationVersion1 where id= (select MAX(id) from SQLApplicationVersion1 Where ApplicationType='4LODGE')"
                cmd = New SqlClient.SqlCommand(Query, cn)
                DA = New SqlClient.SqlDataAdapter(cmd)
                DA.Fill(dt)
                If dt.Rows.Count > 0 Then
                    Return dt.Rows(0).Item("UpdateComment")
                Else
                    Return ""
                End If
            End If
        Catch ex As Exception
            ' Any query failure yields "", which callers treat the same as having no comment,
            ' meaning no upgrade is available.
            Return ""
        Finally
            ' The nested Try swallows errors from closing, including when the connection was never
            ' opened. Clearing cn means the next query must go through GetConnection.
            Try
                cn.Close()
                cn = Nothing
            Catch ex As Exception

            End Try
        End Try
    End Function

    Public Sub VersionNumber()
        On Error Resume Next
        Dim appFeatures As String = LicenseMgmt.GetApplicationFeaturesOnCloud("4LODGE")
        Dim appVersion As String = LicenseMgmt.GetApplicationVersionOnCloud("4LODGE")
        Dim vArr() As String = appVersion.Split(".")
        txtfeatures.Text = appFeatures
        Dim strUpdateCommet As String = GetUpdateCommentOnCloud()
        If strUpdateCommet <> "" Then
            txtfeatures.Text = "New Upgrade Comment :" & vbNewLine & strUpdateCommet
        End If
        lblversionnumber.Text = "New features of " & vArr(0) & "." & vArr(1) & "." & vArr(2) & " version:"

    End Sub

    Private Sub btnInstall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstall.Click
        ' An empty or blank comment means no upgrade, and nothing is written or downloaded.
        If intDownloadUpdate = 1 Then
            Dim strComment As String = GetUpdateCommentOnCloud()
            If Trim(strComment) = "" Then
                MsgBox("No 4LODGE Upgrade is available!", MsgBoxStyle.OkOnly, "4LODGE Upgrade")
                Exit Sub
            ElseIf MsgBox("New 4LODGE Upgrade is Available:" & vbNewLine & strComment & vbNewLine & "Would you like to download this 4LODGE upgrade?", MsgBoxStyle.YesNo, "4LODGE Upgrade") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' The upgrade file is written before the download starts.
        Write4LODGEUGFile()
        Download4LODGEUpgradeEXE()


    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub
End Class
