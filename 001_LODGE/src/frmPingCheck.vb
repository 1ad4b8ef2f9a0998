Imports System.Net


Public Class frmPingCheck
    ' Shared, because a passed check disposes the form before the caller reads the result.
    Public Shared PingTest As Boolean = False
    Private Sub PinCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The pings run on thread pool threads so the form can keep showing progress. Each check
        ' counts its own 20 results.
        QueueResult = New Concurrent.ConcurrentQueue(Of PingItem)
        For i As Integer = 1 To 20
            Threading.ThreadPool.QueueUserWorkItem(AddressOf PingCheck, i)
        Next
    End Sub


    Protected Sub PingCheck(ByVal XValue As Integer)
        Try

            Dim tmpPingIPHost As IPHostEntry
            Dim tmpPingItem As New PingItem()
            tmpPingIPHost = Dns.GetHostEntry(LicenseMgmt.serviceHostAddress)
            Threading.Thread.Sleep(1000)


            If tmpPingIPHost.AddressList.Length > 0 Then

                If My.Computer.Network.Ping(tmpPingIPHost.AddressList(0).ToString, 2000) Then
                    PingTest = True
                    tmpPingItem.Counter = XValue
                    tmpPingItem.Status = True
                    QueueResult.Enqueue(tmpPingItem)
                Else
                    tmpPingItem.Status = False
                    QueueResult.Enqueue(tmpPingItem)
                    PingTest = False


                End If
            End If

        Catch ex As Exception
            Dim tmpFailedItem As New PingItem()
            tmpFailedItem.Counter = XValue
            tmpFailedItem.Status = False
            QueueResult.Enqueue(tmpFailedItem)
            PingTest = False
            Exit Sub
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        lbltimes.Text = "Please Wait..." & vbNewLine & "Checking Internet Connection " & QueueResult.Count & " Time(s)"


        ' Each work item enqueues one result, a failed one when the lookup or ping throws, but none
        ' when the host resolves to no address. Results arrive in any order, so only the count is checked.
        If QueueResult.Count = 20 Then
            Dim Successes As Integer
            For Each Item As PingItem In QueueResult
                If Item.Status = True Then
                    Successes = Successes + 1
                End If
            Next

            ' Ten or more successes out of 20 passes. For example, 9 successes ends the
            ' application.
            If Successes < 10 Then
                PingTest = False
                Timer1.Enabled = False
                Me.Close()
                MsgBox("Your internet connection is not stable - please ensure you use an Internet connection of 3G or better.")
                ' This exits the whole process after the message is dismissed, not just this form.
                Environment.Exit(0)
            Else
                PingTest = True
                Timer1.Enabled = False
                Me.Close()
                Me.Dispose()
            End If
        Else
            PingTest = True
            frmRegister.WriteLog("Please Wait..." & vbNewLine & "Checking Internet Connection " & QueueResult.Count & " Time(s)")
        End If
    End Sub
End Class
