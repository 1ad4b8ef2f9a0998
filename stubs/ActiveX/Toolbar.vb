' Stand-in for the toolbar types of MSComctlLib (Microsoft Windows Common Controls) and its Windows
' Forms wrapper AxMSComctlLib: MSComctlLib.Button, one toolbar button, and the arguments of the
' wrapper's ButtonClick event. No form here holds a toolbar; handlers still name these types.

Namespace Global.MSComctlLib

    Public Class Button

        Private ReadOnly mKey As String

        Public Sub New(ByVal Key As String)
            mKey = Key
        End Sub

        Public ReadOnly Property Key() As String
            Get
                Return mKey
            End Get
        End Property

    End Class

End Namespace

Namespace Global.AxMSComctlLib

    Public Class IToolbarEvents_ButtonClickEvent

        Public button As MSComctlLib.Button

        Public Sub New(ByVal button As MSComctlLib.Button)
            Me.button = button
        End Sub

    End Class

End Namespace
