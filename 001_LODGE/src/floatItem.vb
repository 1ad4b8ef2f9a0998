' A plain data holder with a public Key field and six properties. Each property only reads or
' writes its own private field, with no checks or side effects.
Option Strict Off
Option Explicit On
Friend Class floatItem
    ''' <summary>
    ''' Key is a bare field rather than a property and stays Nothing until assigned.
    ''' </summary>
    Public Key As String
    Private mvarname As String
    ''' <summary>
    ''' unit is an Integer, while unitQuantity, pack and packQuantity are Short, so assigning above
    ''' 32767 to those three overflows.
    ''' </summary>
    Private mvarunit As Integer
    Private mvarunitQuantity As Short
    Private mvarpack As Short
    Private mvarpackQuantity As Short
    ''' <summary>
    ''' coin starts as False until set.
    ''' </summary>
    Private mvarcoin As Boolean

    Public Property coin() As Boolean
        Get
            coin = mvarcoin
        End Get
        Set(ByVal Value As Boolean)
            mvarcoin = Value
        End Set
    End Property


    Public Property unitQuantity() As Short
        Get
            unitQuantity = mvarunitQuantity
        End Get
        Set(ByVal Value As Short)
            mvarunitQuantity = Value
        End Set
    End Property


    Public Property packQuantity() As Short
        Get
            packQuantity = mvarpackQuantity
        End Get
        Set(ByVal Value As Short)
            mvarpackQuantity = Value
        End Set
    End Property


    Public Property pack() As Short
        Get
            pack = mvarpack
        End Get
        Set(ByVal Value As Short)
            mvarpack = Value
        End Set
    End Property


    Public Property unit() As Integer
        Get
            unit = mvarunit
        End Get
        Set(ByVal Value As Integer)
            mvarunit = Value
        End Set
    End Property


    Public Property name() As String
        Get
            name = mvarname
        End Get
        Set(ByVal Value As String)
            mvarname = Value
        End Set
    End Property


End Class
