' Values match Scripting's Tristate and IOMode enumerations.
Imports LODGE
Namespace Global.Scripting
Public Enum Tristate As Integer
	TristateTrue = -1
	
	TristateFalse = 0
	
	TristateUseDefault = -2
	
	TristateMixed = -2
	
End Enum

Public Enum IOMode As Integer
	ForReading = 1
	
	ForWriting = 2
	
	ForAppending = 8
	
End Enum

End Namespace
