' Declares only part of the list-view item's COM interface, which also has members such as Key,
' Index and Icon.
Imports LODGE
Namespace Global.MSComctlLib
<System.Runtime.InteropServices.ComImport(),  _
 System.Runtime.InteropServices.TypeIdentifier(),  _
 System.Runtime.InteropServices.Guid("BDD1F04E-858B-11D1-B16A-00C0F0283628")>  _
Public Interface IListItem
	
	<System.Runtime.InteropServices.DispId(0)>  _
	Property [Default]() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
	
	<System.Runtime.InteropServices.DispId(10)>  _
	Property Text() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
	
	<System.Runtime.InteropServices.DispId(7)>  _
	Property Selected() As Boolean
	
	<System.Runtime.InteropServices.DispId(13)>  _
	Default Property SubItems(<System.Runtime.InteropServices.In()> ByVal Index As Short) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)> String
	
	<System.Runtime.InteropServices.DispId(16)>  _
	Property ListSubItems() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> ListSubItems
	
End Interface

End Namespace
