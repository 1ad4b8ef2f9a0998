' Declares only part of the list-view item collection's COM interface, with count, default
' indexer, Add, Clear and enumeration. The interface it imitates also has Remove and further
' members.
Imports LODGE
Namespace Global.MSComctlLib
<System.Runtime.InteropServices.ComImport(),  _
 System.Runtime.InteropServices.TypeIdentifier(),  _
 System.Runtime.InteropServices.Guid("BDD1F04C-858B-11D1-B16A-00C0F0283628")>  _
Public Interface IListItems
	Inherits System.Collections.IEnumerable
	
	<System.Runtime.InteropServices.DispId(1)>  _
	Property Count() As Integer
	
	<System.Runtime.InteropServices.DispId(0)>  _
	Default ReadOnly Property ControlDefault(<System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByVal Index As Object) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> ListItem
	
	<System.Runtime.InteropServices.DispId(2)>  _
	Function Add(<System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Index As Object, <System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Key As Object, <System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Text As Object, <System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef Icon As Object, <System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Optional(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByRef SmallIcon As Object) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> ListItem
	
	<System.Runtime.InteropServices.DispId(3)>  _
	Sub Clear()
	
End Interface

End Namespace
