Namespace My
    Partial Friend Class MyApplication

        ' Under Mono a dialog shown with ShowDialog and ended by Dispose (the forms' Exit buttons) leaves the forms
        ' beneath it disabled. When the program is idle, the forms that no visible modal dialog covers are enabled.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            AddHandler System.Windows.Forms.Application.Idle, AddressOf EnableUncoveredForms
        End Sub

        Private Sub EnableUncoveredForms(ByVal sender As Object, ByVal e As EventArgs)
            Dim forms = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            Dim modal = forms.LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
            For Each f In forms
                If Not f.Enabled AndAlso (modal Is Nothing OrElse f Is modal) Then f.Enabled = True
            Next
        End Sub
    End Class
End Namespace
