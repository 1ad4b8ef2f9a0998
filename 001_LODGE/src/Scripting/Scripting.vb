Imports LODGE
Namespace Global.Scripting
<System.Runtime.InteropServices.TypeIdentifier("420b2830-e718-11cf-893d-00a0c9054228", "Scripting.Tristate")>  _
Public Enum Tristate As Integer
	TristateTrue = -1
	
	TristateFalse = 0
	
	''' <summary>
	''' TristateUseDefault and TristateMixed share -2, so once stored the two cannot be told apart.
	''' </summary>
	TristateUseDefault = -2
	
	TristateMixed = -2
	
End Enum

<System.Runtime.InteropServices.TypeIdentifier("420b2830-e718-11cf-893d-00a0c9054228", "Scripting.IOMode")>  _
Public Enum IOMode As Integer
	ForReading = 1
	
	ForWriting = 2
	
	ForAppending = 8
	
End Enum

End Namespace
