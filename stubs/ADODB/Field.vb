' Stand-in for ADODB.Field and ADODB.Fields of the COM ADO library: a column of a Recordset's current row.
Imports System.Globalization

Namespace Global.ADODB

    ''' <summary>
    ''' What the server told of one column of a result: name, type and the table it comes from.
    ''' </summary>
    Friend Class ColumnInfo
        Public Name As String
        Public Type As DataTypeEnum
        Public DefinedSize As Integer
        Public Precision As Byte
        Public NumericScale As Byte
        Public BaseSchema As String
        Public BaseTable As String
        Public BaseColumn As String
        Public IsKey As Boolean
        Public IsAutoIncrement As Boolean
    End Class

    ''' <summary>
    ''' A Field stands where its value is used: late-bound code converts it through IConvertible,
    ''' typed code through the conversion to String, and ToString gives the value's text.
    ''' </summary>
    Public Class Field
        Implements IConvertible

        Private ReadOnly _rs As Recordset
        Private ReadOnly _index As Integer

        Friend Sub New(rs As Recordset, index As Integer)
            _rs = rs
            _index = index
        End Sub

        Private ReadOnly Property Info As ColumnInfo
            Get
                Return _rs.Columns(_index)
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Info.Name
            End Get
        End Property

        Public ReadOnly Property Type As DataTypeEnum
            Get
                Return Info.Type
            End Get
        End Property

        Public ReadOnly Property DefinedSize As Integer
            Get
                Return Info.DefinedSize
            End Get
        End Property

        Public ReadOnly Property Precision As Byte
            Get
                Return Info.Precision
            End Get
        End Property

        Public ReadOnly Property NumericScale As Byte
            Get
                Return Info.NumericScale
            End Get
        End Property

        Public Property Value As Object
            Get
                Return _rs.GetValue(_index)
            End Get
            Set(value As Object)
                _rs.SetValue(_index, value)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Convert.ToString(Value, CultureInfo.CurrentCulture)
        End Function

        Public Shared Widening Operator CType(f As Field) As String
            If f Is Nothing Then Return Nothing
            Return CStr(f.Value)
        End Operator

        Private Shared Function ValueOf(o As Object) As Object
            If TypeOf o Is Field Then Return DirectCast(o, Field).Value
            Return o
        End Function

        ' "..." & rs!x & "..." on a typed Recordset
        Public Shared Operator &(a As Field, b As Object) As String
            Return CStr(Microsoft.VisualBasic.CompilerServices.Operators.ConcatenateObject(ValueOf(a), ValueOf(b)))
        End Operator

        Public Shared Operator &(a As Object, b As Field) As String
            Return CStr(Microsoft.VisualBasic.CompilerServices.Operators.ConcatenateObject(ValueOf(a), ValueOf(b)))
        End Operator

        Public Shared Operator &(a As Field, b As Field) As String
            Return CStr(Microsoft.VisualBasic.CompilerServices.Operators.ConcatenateObject(ValueOf(a), ValueOf(b)))
        End Operator

        Private ReadOnly Property Conv As IConvertible
            Get
                Dim v As Object = Value
                If TypeOf v Is IConvertible Then Return DirectCast(v, IConvertible)
                Return Convert.ToString(v)
            End Get
        End Property

        Public Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Return Convert.GetTypeCode(Value)
        End Function

        Public Function ToBoolean(provider As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return Conv.ToBoolean(provider)
        End Function

        Public Function ToChar(provider As IFormatProvider) As Char Implements IConvertible.ToChar
            Return Conv.ToChar(provider)
        End Function

        Public Function ToSByte(provider As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return Conv.ToSByte(provider)
        End Function

        Public Function ToByte(provider As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return Conv.ToByte(provider)
        End Function

        Public Function ToInt16(provider As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return Conv.ToInt16(provider)
        End Function

        Public Function ToUInt16(provider As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return Conv.ToUInt16(provider)
        End Function

        Public Function ToInt32(provider As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return Conv.ToInt32(provider)
        End Function

        Public Function ToUInt32(provider As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return Conv.ToUInt32(provider)
        End Function

        Public Function ToInt64(provider As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return Conv.ToInt64(provider)
        End Function

        Public Function ToUInt64(provider As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return Conv.ToUInt64(provider)
        End Function

        Public Function ToSingle(provider As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return Conv.ToSingle(provider)
        End Function

        Public Function ToDouble(provider As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return Conv.ToDouble(provider)
        End Function

        Public Function ToDecimal(provider As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return Conv.ToDecimal(provider)
        End Function

        Public Function ToDateTime(provider As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return Conv.ToDateTime(provider)
        End Function

        Private Function ToString1(provider As IFormatProvider) As String Implements IConvertible.ToString
            Return Conv.ToString(provider)
        End Function

        Public Function ToType(conversionType As Type, provider As IFormatProvider) As Object Implements IConvertible.ToType
            Return Conv.ToType(conversionType, provider)
        End Function
    End Class

    ''' <summary>
    ''' The columns of a Recordset, by ordinal or by name (any case).
    ''' </summary>
    <System.Reflection.DefaultMember("Item")>
    Public Class Fields
        Implements IEnumerable

        Private ReadOnly _rs As Recordset
        Private ReadOnly _fields As New List(Of Field)

        Friend Sub New(rs As Recordset)
            _rs = rs
            For i As Integer = 0 To rs.Columns.Count - 1
                _fields.Add(New Field(rs, i))
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _fields.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Dim i As Integer = _rs.ColumnIndex(DirectCast(Index, String))
                    If i < 0 Then Throw New Runtime.InteropServices.COMException("Item cannot be found in the collection corresponding to the requested name or ordinal.", -2146825023)
                    Return _fields(i)
                End If
                Dim n As Integer = CInt(Index)
                If n < 0 OrElse n >= _fields.Count Then Throw New Runtime.InteropServices.COMException("Item cannot be found in the collection corresponding to the requested name or ordinal.", -2146825023)
                Return _fields(n)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _fields.GetEnumerator()
        End Function
    End Class

End Namespace
