' Declares three ADOX COM interfaces as embedded interop types, which the runtime matches to other
' definitions carrying the same GUID. Columns and Properties each reach a single element through a
' default indexer. Property exposes one Value, marked as its default member for late-bound
' callers.
Imports LODGE
Namespace Global.ADOX
<System.Runtime.InteropServices.ComImport(),  _
 System.Runtime.InteropServices.Guid("0000061D-0000-0010-8000-00AA006D2EA4"),  _
 System.Runtime.InteropServices.TypeIdentifier()>  _
Public Interface Columns
	Inherits _Collection
	
	''' <summary>
	''' The index is marshaled as a VARIANT, so any value convertible to one can be passed, and the
	''' COM collection alone decides how to resolve it.
	''' </summary>
	<System.Runtime.InteropServices.DispId(0)>  _
	Default ReadOnly Property Item(<System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByVal Index As Object) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> Column
End Interface

<System.Runtime.InteropServices.ComImport(),  _
 System.Runtime.InteropServices.Guid("00000504-0000-0010-8000-00AA006D2EA4"),  _
 System.Runtime.InteropServices.TypeIdentifier()>  _
Public Interface Properties
	Inherits _Collection
	
	<System.Runtime.InteropServices.DispId(0)>  _
	Default ReadOnly Property Item(<System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> ByVal Index As Object) As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)> [Property]
End Interface

<System.Runtime.InteropServices.ComImport(),  _
 System.Reflection.DefaultMember("Value"),  _
 System.Runtime.InteropServices.Guid("00000503-0000-0010-8000-00AA006D2EA4"),  _
 System.Runtime.InteropServices.TypeIdentifier()>  _
Public Interface [Property]
	
	''' <summary>
	''' Both get and set pass a VARIANT, so assigned values must be types COM can convert.
	''' </summary>
	<System.Runtime.InteropServices.DispId(0)>  _
	Property Value() As <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)> Object
End Interface

End Namespace
