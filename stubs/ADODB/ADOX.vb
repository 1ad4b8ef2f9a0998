' Stand-in for ADOX (Microsoft ADO Ext. for DDL and Security): the Catalog's table list, and the
' interfaces that 001_LODGE/src/ADOX/IADOXDB.vb inherits or names.
Imports System.Runtime.InteropServices

Namespace Global.ADOX

    Public Interface _Collection
        Inherits IEnumerable
    End Interface

    Public Interface Column
    End Interface

    Public Class Table
        Public Property Name As String
    End Class

    Public Class Tables
        Implements _Collection

        Private ReadOnly _items As New List(Of Table)

        Friend Sub New(items As List(Of Table))
            _items = items
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Tables lists the tables and views of the connection's database.
    ''' </summary>
    <ProgId("ADOX.Catalog")>
    Public Class Catalog
        Public Property ActiveConnection As ADODB.Connection

        Public ReadOnly Property Tables As Tables
            Get
                Dim items As New List(Of Table)
                Dim rs As ADODB.Recordset = ADODB.Recordset.FromRows(ADODB.TSql.Query(ActiveConnection, "SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() ORDER BY TABLE_NAME"), ActiveConnection, Nothing)
                While Not rs.EOF
                    items.Add(New Table With {.Name = CStr(rs(0).Value)})
                    rs.MoveNext()
                End While
                Return New Tables(items)
            End Get
        End Property
    End Class

End Namespace
