' Holds one online order's header: customer contact and address text, pickup or delivery choice,
' money amounts, a delivery date split into parts, and status values. Every field sits behind a
' property that stores and returns the value unchanged. The amounts are independent fields that
' the class never recomputes, so keeping subtotal, delivery, discount and total consistent falls
' to whoever sets them. Unassigned Integers and Doubles read 0 and unassigned Strings read
' Nothing.
Namespace DTO.OnlineOrdering
Public Class onlineOrderDTO
    Private ID As Integer
    Private onlineOrderID As Integer
    Private customerID As Integer
    ''' <summary>
    ''' Any Integer is accepted; the same field name and type appear in onlineKitchenLogDTO, so
    ''' values copied between the two must follow one convention.
    ''' </summary>
    Private t_pickupOrDelivery As Integer
    Private t_eta As String
    Private t_firstname As String
    Private t_email As String
    Private t_mobile As String
    Private t_company As String
    ''' <summary>
    ''' The address parts are separate Strings and none is required, so readers must handle Nothing
    ''' for any part never set.
    ''' </summary>
    Private t_line1 As String
    Private t_line2 As String
    Private t_suburb As String
    Private t_notes As String
    ''' <summary>
    ''' t_paid is a String, so no numeric or Boolean conversion happens here.
    ''' </summary>
    Private t_paid As String
    ''' <summary>
    ''' The amounts are stored independently: setting t_subTotal to 20 and t_delivery to 5 leaves
    ''' t_totalProperty at 0 until it is assigned, for example to 25.
    ''' </summary>
    Private t_subTotal As Double
    Private t_delivery As Double
    Private t_total As Double
    ''' <summary>
    ''' The delivery moment is five separate Integers with no range checks; if a caller joins them
    ''' with New DateTime(year, month, day, hour, minute, 0), an unset month or day of 0 makes that
    ''' constructor throw ArgumentOutOfRangeException.
    ''' </summary>
    Private t_delivery_year As Integer
    Private t_delivery_month As Integer
    Private t_delivery_day As Integer
    Private t_delivery_hour As Integer
    Private t_delivery_minute As Integer
    ''' <summary>
    ''' Any Integer is accepted here, not only 0 and 1.
    ''' </summary>
    Private t_isProcessedInStore As Integer
    ''' <summary>
    ''' onlineDate is text, so any string is stored without date validation.
    ''' </summary>
    Private onlineDate As String
    ''' <summary>
    ''' The discount is not applied to any other amount here, and its sign is not checked, so a
    ''' negative value is stored as given.
    ''' </summary>
    Private t_discount As Double
    Private t_preorder As String
    ''' <summary>
    ''' The getter and setter use the bare field name; in VB that resolves to the field because no
    ''' local or parameter of that name is in scope.
    ''' </summary>
    Public Property t_preorderProperty() As String
        Get
            Return t_preorder
        End Get
        Set(ByVal value As String)
            t_preorder = value
        End Set
    End Property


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
    Public Property customerIDProperty() As Integer
        Get
            Return Me.customerID
        End Get
        Set(ByVal value As Integer)
            Me.customerID = value
        End Set
    End Property
    Public Property t_pickupOrDeliveryProperty() As Integer
        Get
            Return Me.t_pickupOrDelivery
        End Get
        Set(ByVal value As Integer)
            Me.t_pickupOrDelivery = value
        End Set
    End Property
    Public Property t_etaProperty() As String
        Get
            Return Me.t_eta
        End Get
        Set(ByVal value As String)
            Me.t_eta = value
        End Set
    End Property
    Public Property t_firstnameProperty() As String
        Get
            Return Me.t_firstname
        End Get
        Set(ByVal value As String)
            Me.t_firstname = value
        End Set
    End Property

    Public Property t_emailProperty() As String
        Get
            Return Me.t_email
        End Get
        Set(ByVal value As String)
            Me.t_email = value
        End Set
    End Property
    Public Property t_mobileProperty() As String
        Get
            Return Me.t_mobile
        End Get
        Set(ByVal value As String)
            Me.t_mobile = value
        End Set
    End Property
    Public Property t_companyProperty() As String
        Get
            Return Me.t_company
        End Get
        Set(ByVal value As String)
            Me.t_company = value
        End Set
    End Property
    Public Property t_line1Property() As String
        Get
            Return Me.t_line1
        End Get
        Set(ByVal value As String)
            Me.t_line1 = value
        End Set
    End Property
    Public Property t_line2Property() As String
        Get
            Return Me.t_line2
        End Get
        Set(ByVal value As String)
            Me.t_line2 = value
        End Set
    End Property
    Public Property t_suburbProperty() As String
        Get
            Return Me.t_suburb
        End Get
        Set(ByVal value As String)
            Me.t_suburb = value
        End Set
    End Property
    Public Property t_notesProperty() As String
        Get
            Return Me.t_notes
        End Get
        Set(ByVal value As String)
            Me.t_notes = value
        End Set
    End Property
    Public Property t_paidProperty() As String
        Get
            Return Me.t_paid
        End Get
        Set(ByVal value As String)
            Me.t_paid = value
        End Set
    End Property
    Public Property t_subTotalProperty() As Double
        Get
            Return Me.t_subTotal
        End Get
        Set(ByVal value As Double)
            Me.t_subTotal = value
        End Set
    End Property
    Public Property t_deliveryProperty() As Double
        Get
            Return Me.t_delivery
        End Get
        Set(ByVal value As Double)
            Me.t_delivery = value
        End Set
    End Property
    Public Property t_totalProperty() As Double
        Get
            Return Me.t_total
        End Get
        Set(ByVal value As Double)
            Me.t_total = value
        End Set
    End Property
    Public Property t_delivery_yearProperty() As Integer
        Get
            Return Me.t_delivery_year
        End Get
        Set(ByVal value As Integer)
            Me.t_delivery_year = value
        End Set
    End Property
    Public Property t_delivery_monthProperty() As Integer
        Get
            Return Me.t_delivery_month
        End Get
        Set(ByVal value As Integer)
            Me.t_delivery_month = value
        End Set
    End Property
    Public Property t_delivery_dayProperty() As Integer
        Get
            Return Me.t_delivery_day
        End Get
        Set(ByVal value As Integer)
            Me.t_delivery_day = value
        End Set
    End Property
    Public Property t_delivery_hourProperty() As Integer
        Get
            Return Me.t_delivery_hour
        End Get
        Set(ByVal value As Integer)
            Me.t_delivery_hour = value
        End Set
    End Property
    Public Property t_delivery_minuteProperty() As Integer
        Get
            Return Me.t_delivery_minute
        End Get
        Set(ByVal value As Integer)
            Me.t_delivery_minute = value
        End Set
    End Property
    Public Property t_isProcessedInStoreProperty() As Integer
        Get
            Return Me.t_isProcessedInStore
        End Get
        Set(ByVal value As Integer)
            Me.t_isProcessedInStore = value
        End Set
    End Property
    Public Property onlineDateProperty() As String
        Get
            Return Me.onlineDate
        End Get
        Set(ByVal value As String)
            Me.onlineDate = value
        End Set
    End Property
    Public Property t_discountProperty() As Double
        Get
            Return Me.t_discount
        End Get
        Set(ByVal value As Double)
            Me.t_discount = value
        End Set
    End Property
End Class
End Namespace
