' Holds five header Strings: business name, ABN, address, phone and school, each behind a property
' that stores and returns the value unchanged. Unassigned values read Nothing, so readers must
' handle that before formatting them.
Namespace DTO.RenroViaForTakeaway
Public Class invoiceDTO
    Private t_businessName As String
    Private t_abn As String
    Private t_address As String
    Private t_phone As String
    Private t_school As String

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Each String parameter has the same name as a field and shadows it inside this constructor
    ''' body, so the fields are reachable only through Me.
    ''' </summary>
    Public Sub New(ByVal t_school As String, ByVal posType As Integer, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)
    End Sub
    Public Property t_abnProperty() As String
        Get
            Return Me.t_abn
        End Get
        Set(ByVal value As String)
            Me.t_abn = value
        End Set
    End Property

    Public Property t_addressProperty() As String
        Get
            Return Me.t_address
        End Get
        Set(ByVal value As String)
            Me.t_address = value
        End Set
    End Property
    Public Property t_businessNameProperty() As String
        Get
            Return Me.t_businessName
        End Get
        Set(ByVal value As String)
            Me.t_businessName = value
        End Set
    End Property
    Public Property t_phoneProperty() As String
        Get
            Return Me.t_phone
        End Get
        Set(ByVal value As String)
            Me.t_phone = value
        End Set
    End Property
    Public Property t_schoolProperty() As String
        Get
            Return Me.t_school
        End Get
        Set(ByVal value As String)
            Me.t_school = value
        End Set
    End Property
End Class
End Namespace
