' Holds a set of settings as plain fields behind properties: stock reminder Integers, a String
' named t_pass, a printer name, bar and pizza printer values, a cash drawer value, printers A to
' E, and six Integer flags. Every setter stores its value unchanged with no range or format check.
' The printer values are Strings here while same-named fields in orderItemsDTO are Integers, so
' moving values between the two needs an explicit conversion.
Namespace DTO.RenroViaForTakeaway
Public Class optionsDTO
    ''' <summary>
    ''' The reminder values are Integers with no range check and default to 0 when never set.
    ''' </summary>
    Private stockReminder As Integer
    Private outOfStockReminder As Integer
    Private printer As Integer
    Private t_pass As String
    ''' <summary>
    ''' Printer name and the bar, pizza and cash drawer values are Strings, so any text, including
    ''' Nothing, is stored as given.
    ''' </summary>
    Private t_printerName As String
    Private t_sentToPrinterBar As String
    Private t_sentToPrinterPizza As String
    Private t_cashDrawer As String
    ''' <summary>
    ''' Printers A to E are independent Strings; setting one leaves the others unchanged.
    ''' </summary>
    Private t_printerA As String
    Private t_printerB As String
    Private t_printerC As String
    Private t_printerD As String
    Private t_printerE As String
    ''' <summary>
    ''' These six Integers accept any value, not only 0 and 1, and each defaults to 0.
    ''' </summary>
    Private isTyro As Integer
    Private staffDiscountNote As Integer
    Private alwaysPrint As Integer
    Private reLogout As Integer
    Private customerDisplay As Integer
    Private isPCEftpos As Integer

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Each parameter has the same name as a field and shadows it inside this constructor body, so
    ''' the fields are reachable only through Me.
    ''' </summary>
    Public Sub New(ByVal t_cashDrawer As String, ByVal t_sentToPrinterPizza As String, ByVal t_sentToPrinterBar As String, ByVal t_printerName As String, ByVal t_pass As String, ByVal outOfStockReminder As Integer, ByVal stockReminder As Integer)
    End Sub
    ''' <summary>
    ''' VB names are case-insensitive, so T_printerNameProperty and t_printerNameProperty refer to
    ''' the same member; a second property differing only in case would not compile.
    ''' </summary>
    Public Property outOfStockReminderProperty() As Integer
        Get
            Return Me.outOfStockReminder
        End Get
        Set(ByVal value As Integer)
            Me.outOfStockReminder = value
        End Set
    End Property
    Public Property stockReminderProperty() As Integer
        Get
            Return Me.stockReminder
        End Get
        Set(ByVal value As Integer)
            Me.stockReminder = value
        End Set
    End Property

    Public Property t_passProperty() As String
        Get
            Return Me.t_pass
        End Get
        Set(ByVal value As String)
            Me.t_pass = value
        End Set
    End Property
    Public Property T_printerNameProperty() As String
        Get
            Return Me.t_printerName
        End Get
        Set(ByVal value As String)
            Me.t_printerName = value
        End Set
    End Property
    Public Property T_sentToPrinterBarProperty() As String
        Get
            Return Me.t_sentToPrinterBar
        End Get
        Set(ByVal value As String)
            Me.t_sentToPrinterBar = value
        End Set
    End Property
    Public Property T_sentToPrinterPizzaProperty() As String
        Get
            Return Me.t_sentToPrinterPizza
        End Get
        Set(ByVal value As String)
            Me.t_sentToPrinterPizza = value
        End Set
    End Property

    Public Property T_cashDrawerProperty() As String
        Get
            Return Me.t_cashDrawer
        End Get
        Set(ByVal value As String)
            Me.t_cashDrawer = value
        End Set
    End Property

    Public Property t_printerAProperty() As String
        Get
            Return Me.t_printerA
        End Get
        Set(ByVal value As String)
            Me.t_printerA = value
        End Set
    End Property
    Public Property t_printerBProperty() As String
        Get
            Return Me.t_printerB
        End Get
        Set(ByVal value As String)
            Me.t_printerB = value
        End Set
    End Property
    Public Property t_printerCProperty() As String
        Get
            Return Me.t_printerC
        End Get
        Set(ByVal value As String)
            Me.t_printerC = value
        End Set
    End Property
    Public Property t_printerDProperty() As String
        Get
            Return Me.t_printerD
        End Get
        Set(ByVal value As String)
            Me.t_printerD = value
        End Set
    End Property
    Public Property t_printerEProperty() As String
        Get
            Return Me.t_printerE
        End Get
        Set(ByVal value As String)
            Me.t_printerE = value
        End Set
    End Property
    Public Property isTyroProperty() As Integer
        Get
            Return Me.isTyro
        End Get
        Set(ByVal value As Integer)
            Me.isTyro = value
        End Set
    End Property
    Public Property staffDiscountNoteProperty() As Integer
        Get
            Return Me.staffDiscountNote
        End Get
        Set(ByVal value As Integer)
            Me.staffDiscountNote = value
        End Set
    End Property
    Public Property alwaysPrintProperty() As Integer
        Get
            Return Me.alwaysPrint
        End Get
        Set(ByVal value As Integer)
            Me.alwaysPrint = value
        End Set
    End Property
    Public Property reLogoutProperty() As Integer
        Get
            Return Me.reLogout
        End Get
        Set(ByVal value As Integer)
            Me.reLogout = value
        End Set
    End Property
    Public Property customerDisplayProperty() As Integer
        Get
            Return Me.customerDisplay
        End Get
        Set(ByVal value As Integer)
            Me.customerDisplay = value
        End Set
    End Property
    Public Property isPCEftposProperty() As Integer
        Get
            Return Me.isPCEftpos
        End Get
        Set(ByVal value As Integer)
            Me.isPCEftpos = value
        End Set
    End Property
End Class
End Namespace
