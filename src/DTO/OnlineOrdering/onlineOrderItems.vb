' Holds one line item of an online order: quantity, product ID and name, product price, and extras
' text and price, each behind a property that stores values without checks. The item refers to its
' order only through the onlineOrderID value.
Namespace DTO.OnlineOrdering
Public Class onlineOrderItems
    Private ID As Integer
    Private onlineOrderID As Integer
    Private t_qty As Integer
    Private t_productID As Integer
    Private t_product As String
    ''' <summary>
    ''' Product price and extras price are stored separately and no line total is computed or kept
    ''' here: with quantity 2, price 10 and extras 1.5 set, the class still holds only those three
    ''' numbers.
    ''' </summary>
    Private t_productPrice As Double
    Private t_productExtras As String
    Private t_productExtrasPrice As Double

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Inside this constructor the parameter ID shadows the field; the field is reachable only as
    ''' Me.ID.
    ''' </summary>
    Public Sub New(ByVal ID As Integer)

    End Sub


    Public Property IDProperty() As Integer
        Get
            Return Me.ID
        End Get
        Set(ByVal value As Integer)
            Me.ID = value
        End Set
    End Property

    Public Property onlineOrderIDProperty() As Integer
        Get
            Return Me.onlineOrderID
        End Get
        Set(ByVal value As Integer)
            Me.onlineOrderID = value
        End Set
    End Property
    Public Property t_qtyProperty() As Integer
        Get
            Return Me.t_qty
        End Get
        Set(ByVal value As Integer)
            Me.t_qty = value
        End Set
    End Property
    Public Property t_productIDProperty() As Integer
        Get
            Return Me.t_productID
        End Get
        Set(ByVal value As Integer)
            Me.t_productID = value
        End Set
    End Property
    Public Property t_productProperty() As String
        Get
            Return Me.t_product
        End Get
        Set(ByVal value As String)
            Me.t_product = value
        End Set
    End Property
    Public Property t_productPriceProperty() As Double
        Get
            Return Me.t_productPrice
        End Get
        Set(ByVal value As Double)
            Me.t_productPrice = value
        End Set
    End Property
    Public Property t_productExtrasProperty() As String
        Get
            Return Me.t_productExtras
        End Get
        Set(ByVal value As String)
            Me.t_productExtras = value
        End Set
    End Property
    Public Property t_productExtrasPriceProperty() As Double
        Get
            Return Me.t_productExtrasPrice
        End Get
        Set(ByVal value As Double)
            Me.t_productExtrasPrice = value
        End Set
    End Property
End Class
End Namespace
