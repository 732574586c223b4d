' Holds one kitchen log row for an online order as plain mutable fields, each read and written
' through its own property with no checks, conversions or events. Nothing in the class links one
' field to another, so whoever fills an instance must set every value it needs. Any property never
' assigned keeps its type default: 0 for the Integers and Nothing for the Strings.
Namespace DTO.OnlineOrdering
Public Class onlineKitchenLogDTO
    Private onlineOrderID As Integer
    Private t_pickupOrDelivery As Integer
    Private t_eta As String
    Private t_firstname As String
    Private t_notes As String
    ''' <summary>
    ''' ID and onlineOrderID are independent Integers; nothing here derives one from the other, so
    ''' both must be assigned explicitly.
    ''' </summary>
    Private ID As Integer

    Private t_qty As Integer
    Private t_product As String
    Private t_productExtras As String
    ''' <summary>
    ''' An unset printer ID reads as 0, the same as an explicit 0, so readers cannot tell the two
    ''' apart.
    ''' </summary>
    Private t_printerID As Integer
    ''' <summary>
    ''' The date is kept as text with no parsing or format check, so any string, including Nothing,
    ''' is stored as given and only fails where a caller converts it.
    ''' </summary>
    Private t_onlineDate As String
    ''' <summary>
    ''' These two values are Integers rather than Booleans, and the setters accept any Integer, not
    ''' only 0 and 1.
    ''' </summary>
    Private t_isPrinted As Integer
    Private t_isProcessed As Integer

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Inside this constructor the parameter ID shadows the field of the same name; the field is
    ''' reachable only as Me.ID.
    ''' </summary>
    Public Sub New(ByVal ID As Integer)

    End Sub


    Public Property onlineOrderIDProperty() As Integer
        Get
            Return Me.onlineOrderID
        End Get
        Set(ByVal value As Integer)
            Me.onlineOrderID = value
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

    Public Property t_notesProperty() As String
        Get
            Return Me.t_notes
        End Get
        Set(ByVal value As String)
            Me.t_notes = value
        End Set
    End Property
    Public Property IDProperty() As Integer
        Get
            Return Me.ID
        End Get
        Set(ByVal value As Integer)
            Me.ID = value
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
    Public Property t_productProperty() As String
        Get
            Return Me.t_product
        End Get
        Set(ByVal value As String)
            Me.t_product = value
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
    Public Property t_printerIDProperty() As Integer
        Get
            Return Me.t_printerID
        End Get
        Set(ByVal value As Integer)
            Me.t_printerID = value
        End Set
    End Property
    Public Property t_onlineDateProperty() As String
        Get
            Return Me.t_onlineDate
        End Get
        Set(ByVal value As String)
            Me.t_onlineDate = value
        End Set
    End Property
    Public Property t_isPrintedProperty() As Integer
        Get
            Return Me.t_isPrinted
        End Get
        Set(ByVal value As Integer)
            Me.t_isPrinted = value
        End Set
    End Property
    Public Property t_isProcessedProperty() As Integer
        Get
            Return Me.t_isProcessed
        End Get
        Set(ByVal value As Integer)
            Me.t_isProcessed = value
        End Set
    End Property
End Class
End Namespace
