' Lets the user pick columns of the guest table in a checked list and returns the unchecked ones
' as a comma-delimited string. getCompul fills lstFilter, shows the form modally and reads
' localCompul after the button handler fills it. sCompul both seeds the checks and receives the
' result, so its format has to match on both sides.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmCompul
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' The instance built during DefInstance creation, or the first instance of the start-up
        ' form, becomes the shared default.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmCompul
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmCompul
        Get
            ' A new form is built whenever none exists or the last one was disposed, as both
            ' buttons do on closing.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCompul()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCompul)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Dim localCompul As String
    Public Sub getCompul(ByRef iCompID As Short, ByRef sCompul As String)
        Dim varField As ADODB.Field
        Try
            ' iCompID is used only in this check; zero or below returns with sCompul unchanged.
            If iCompID <= 0 Then Exit Sub

            Call check_RStemp()
            rstemp.Open("select * from guest", Cnn)
            For Each varField In rstemp.Fields
                If varField.Name = "guest_id" Then
                Else
                    lstFilter.Items.Add(varField.Name)
                    ' The match is case-insensitive and needs commas on both sides of each name.
                    ' For example, ",PHONE,EMAIL," leaves "email" unchecked.
                    If InStr(UCase(sCompul), "," & UCase(varField.Name) & ",") = 0 Then
                        lstFilter.SetItemChecked(lstFilter.Items.Count - 1, True)
                    End If
                End If
            Next

            ' Blocks until a button handler disposes the form.
            Call ShowDialog()
            ' An empty result (Exit) keeps the previous sCompul; with every item checked it is ",".
            If localCompul <> "" Then sCompul = localCompul
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmCompul_getCompul" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub BtnUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnUpdate.Click, BtnExit.Click
        Dim i As Object
        Dim card, sa As Object
        Try
            card = eventSender.Tag
            ' Both buttons share this handler and are told apart by Tag. Any other tag does
            ' nothing.
            If card = "Cancel" Then
                Me.Dispose()
            ElseIf card = "Save" Then
                sa = ""
                For i = 0 To lstFilter.Items.Count - 1
                    If lstFilter.GetItemChecked(i) = True Then
                    Else
                        localCompul = localCompul & VB6.GetItemString(lstFilter, i) & ","
                    End If
                Next
                localCompul = "," & localCompul
                Me.Dispose()
            End If
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmCompul_getCompul" & vbNewLine & ex.Message)
        End Try
    End Sub
End Class
