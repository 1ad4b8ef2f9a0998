' Stand-in for ADODB.Command, ADODB.Parameter and ADODB.Parameters of the COM ADO library.
Imports System.Runtime.InteropServices

Namespace Global.ADODB

    ''' <summary>
    ''' A text command whose "?" markers take the appended parameters in order.
    ''' </summary>
    <ProgId("ADODB.Command")>
    Public Class Command

        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdText
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Dim p As New Parameter
            p.Name = Name
            p.Type = Type
            p.Direction = Direction
            p.Size = Size
            p.Value = Value
            Return p
        End Function

        Public Function Execute() As Recordset
            If ActiveConnection Is Nothing OrElse ActiveConnection.State <> ObjectStateEnum.adStateOpen Then
                Throw New COMException("The connection cannot be used to perform this operation. It is either closed or invalid in this context.", -2146824579)
            End If
            Dim rows As RowSet = TSql.Run(ActiveConnection, CommandText, Parameters, 0)
            Return Recordset.FromRows(rows, ActiveConnection, Me)
        End Function

    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Type As DataTypeEnum
        Public Property Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput
        Public Property Size As Integer
        Public Property Value As Object
        Public Property Precision As Byte
        Public Property NumericScale As Byte

        ''' <summary>
        ''' The value as the parameter's type makes it, as the provider would convert it.
        ''' </summary>
        Friend Function TypedValue() As Object
            Dim v As Object = Value
            If TypeOf v Is Field Then v = DirectCast(v, Field).Value
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            Select Case Type
                Case DataTypeEnum.adInteger
                    Return CInt(v)
                Case DataTypeEnum.adSmallInt
                    Return CShort(v)
                Case DataTypeEnum.adBigInt
                    Return CLng(v)
                Case DataTypeEnum.adDouble
                    Return CDbl(v)
                Case DataTypeEnum.adSingle
                    Return CSng(v)
                Case DataTypeEnum.adCurrency, DataTypeEnum.adNumeric
                    Return CDec(v)
                Case DataTypeEnum.adBoolean
                    Return CBool(v)
                Case DataTypeEnum.adDBTimeStamp, DataTypeEnum.adDBDate
                    Return CDate(v)
                Case DataTypeEnum.adVarWChar, DataTypeEnum.adVarChar, DataTypeEnum.adLongVarWChar
                    Return TSql.ParamValue(CStr(v))
            End Select
            Return TSql.ParamValue(v)
        End Function
    End Class

    Public Class Parameters

        Private ReadOnly _items As New List(Of Parameter)

        Public Sub Append([Object] As Object)
            _items.Add(DirectCast([Object], Parameter))
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As Parameter
            Get
                Return _items(Index)
            End Get
        End Property
    End Class

End Namespace
