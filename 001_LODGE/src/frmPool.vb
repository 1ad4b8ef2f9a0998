Option Strict Off
Option Explicit On
''' <summary>
''' Swimming-pool order entry: the bar's order form (frmBar) over the swimming-pool items and the
''' pool order tables, settled by Pool2. Pool2 calls this form's total label and totals Label99, total
''' and Gtotal; they are frmBar's Label8, amount and TotalAmount.
''' </summary>
Friend Class frmPool
    Inherits frmBar

    Public Sub New()
        MyBase.New()
        ItemTable = "swimmingpool"
        PriceField = 2
        Outlet = "pool"
        Me.Name = "frmPool"
        Me.Text = "Swimming Pool Transaction"
    End Sub

    Public ReadOnly Property Label99() As System.Windows.Forms.Label
        Get
            Return Label8
        End Get
    End Property

    Public Property total() As Decimal
        Get
            Return amount
        End Get
        Set(ByVal Value As Decimal)
            amount = Value
        End Set
    End Property

    Public Property Gtotal() As Decimal
        Get
            Return TotalAmount
        End Get
        Set(ByVal Value As Decimal)
            TotalAmount = Value
        End Set
    End Property
End Class
