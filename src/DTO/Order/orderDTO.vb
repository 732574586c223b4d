' Wraps one Integer order number behind a read/write property; a new instance holds 0 until it is
' set.
Namespace DTO.Order
Public Class orderDTO
    Private t_orderID As Integer

    Public Sub New()

    End Sub
    Public Sub New(ByVal ID As Integer)

    End Sub


    Public Property t_orderIDProperty() As Integer
        Get
            Return Me.t_orderID
        End Get
        Set(ByVal value As Integer)
            Me.t_orderID = value
        End Set
    End Property

End Class
End Namespace
