Namespace DTO
''' <summary>
''' Here the private fields end in "Property" while the public members use the short names, the
''' reverse of the other DTOs. Reading or writing uN, pI and the rest goes straight to the matching
''' field with no checks.
''' </summary>
Public Class productTypes
   
    Private pIProperty As Integer
    Private tIProperty As Integer
    Private tyProperty As String
    Private tdProperty As String
    Private tnProperty As String
    Private tpProperty As String
    Private miProperty As Integer
    Private maProperty As Integer
    Private suProperty As String
    Private unProperty As Integer

    Public Sub New()

    End Sub
    Public Sub New(ByVal ID As Integer)

    End Sub

    ''' <summary>
    ''' The setters use the implicit Value parameter. Integer members start at 0 and String members
    ''' at Nothing.
    ''' </summary>
    Public property uN() As Integer 
        Get
            Return Me.unProperty
        End Get
        Set
            Me.unProperty = Value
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
    Public property tI() As Integer 
        Get
            Return Me.tIProperty
        End Get
        Set
            Me.tIProperty = Value
        End Set
    End Property    
    Public property ty() As String 
        Get
            Return Me.tyProperty
        End Get
        Set
            Me.tyProperty = Value
        End Set
    End Property    
    Public property td() As String 
        Get
            Return Me.tdProperty
        End Get
        Set
            Me.tdProperty = Value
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
    Public property tp() As String 
        Get
            Return Me.tpProperty
        End Get
        Set
            Me.tpProperty = Value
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
