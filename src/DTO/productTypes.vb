' Holds ten fields, each behind its own property that stores and returns the value unchanged, with
' no checks or cross-field rules. An instance points at its order item only through the
' t_orderItemID value, and amounts such as t_charge stay text, so no arithmetic happens here.
' Unassigned Integers read 0 and unassigned Strings read Nothing.
Namespace DTO
''' <summary>
''' One extra chosen for an order item, as a row of orderItemTypes. pI, tn, mi, ma and su are read
''' nowhere, and their private fields end in "Property". Each member goes straight to its field
''' with no checks.
''' </summary>
Public Class productTypes
   
    Private pIProperty As Integer
    ''' <summary>
    ''' The order item is referenced by value only; nothing here checks that the ID exists.
    ''' </summary>
    Private t_orderItemID As Integer
    Private t_productType As String
    Private t_productTypeDesc As String
    Private tnProperty As String
    ''' <summary>
    ''' The charge is a String, so "2" and "2.00" are stored exactly as given.
    ''' </summary>
    Private t_charge As String
    Private miProperty As Integer
    Private maProperty As Integer
    Private suProperty As String
    ''' <summary>
    ''' t_uniqueID and t_orderItemID are separate Integers; nothing here enforces uniqueness or ties
    ''' one to the other.
    ''' </summary>
    Private t_uniqueID As Integer

    Public Sub New()

    End Sub
    Public Sub New(ByVal ID As Integer)

    End Sub

    ''' <summary>
    ''' A Set with no parameter list receives the implicit parameter Value, typed as the property's
    ''' type, here Integer.
    ''' </summary>
    Public property t_uniqueIDProperty() As Integer 
        Get
            Return Me.t_uniqueID
        End Get
        Set
            Me.t_uniqueID = Value
        End Set
    End Property    
    Public property pI() As Integer 
        Get
            Return Me.pIProperty
        End Get
        Set
            Me.pIProperty = Value
        End Set
    End Property    
    Public property t_orderItemIDProperty() As Integer 
        Get
            Return Me.t_orderItemID
        End Get
        Set
            Me.t_orderItemID = Value
        End Set
    End Property    
    Public property t_productTypeProperty() As String 
        Get
            Return Me.t_productType
        End Get
        Set
            Me.t_productType = Value
        End Set
    End Property    
    Public property t_productTypeDescProperty() As String 
        Get
            Return Me.t_productTypeDesc
        End Get
        Set
            Me.t_productTypeDesc = Value
        End Set
    End Property     
    Public property tn() As String 
        Get
            Return Me.tnProperty
        End Get
        Set
            Me.tnProperty = Value
        End Set
    End Property    
    Public property t_chargeProperty() As String 
        Get
            Return Me.t_charge
        End Get
        Set
            Me.t_charge = Value
        End Set
    End Property    
    Public property mi() As Integer 
        Get
            Return Me.miProperty
        End Get
        Set
            Me.miProperty = Value
        End Set
    End Property   
    Public property ma() As Integer 
        Get
            Return Me.maProperty
        End Get
        Set
            Me.maProperty = Value
        End Set
    End Property   
    Public property su() As String 
        Get
            Return Me.suProperty
        End Get
        Set
            Me.suProperty = Value
        End Set
    End Property   
End Class
End Namespace
