' Holds one order line: order and product IDs, unit cost, amount, quantity, description, tax,
' several Integer printer values, a GST-inclusive amount as text, an item category and twenty
' Integers named p1 to p20. Each field has one property that stores and returns the value
' unchanged. No member computes anything, so the amounts, tax and text forms are only as
' consistent as the code that sets them.
Namespace DTO.Order
Public Class orderItemsDTO
    Private t_orderID As Integer
    Private t_productID As Integer
    ''' <summary>
    ''' Nothing here computes t_amta from t_copr and t_qana: with copr 3.5 and qana 2 set, amta
    ''' still reads 0 until it is assigned, for example to 7.
    ''' </summary>
    Private t_copr As Double 'copr = cost of individual unit
    Private t_amta As Double 'amta = total amount
    ''' <summary>
    ''' Quantity is a Double, so fractional quantities such as 0.5 are accepted without rounding.
    ''' </summary>
    Private t_qana As Double 'qana = quantity
    Private t_dsca As String
    ''' <summary>
    ''' Tax is a separate Double that is never derived from t_amta here.
    ''' </summary>
    Private t_tax As Double
    ''' <summary>
    ''' These printer values are Integers with no range check; any Integer is stored as given.
    ''' </summary>
    Private t_sendToPrinter As Integer
    Private t_sentToPrinterBar As Integer
    Private t_sentToPrinterPizza As Integer
    ''' <summary>
    ''' The five printer values A to E are independent Integers; setting one leaves the others
    ''' unchanged.
    ''' </summary>
    Private t_printerA As Integer
    Private t_printerB As Integer
    Private t_printerC As Integer
    Private t_printerD As Integer
    Private t_printerE As Integer
    ''' <summary>
    ''' p1 to p20 are plain Integers with no checks; each defaults to 0 and pairs with one
    ''' P&lt;n&gt;_Property.
    ''' </summary>
    Private p1 As Integer
    Private p2 As Integer
    Private p3 As Integer
    Private p4 As Integer
    Private p5 As Integer
    Private p6 As Integer
    Private p7 As Integer
    Private p8 As Integer
    Private p9 As Integer
    Private p10 As Integer
    Private p11 As Integer
    Private p12 As Integer
    Private p13 As Integer
    Private p14 As Integer
    Private p15 As Integer
    Private p16 As Integer
    Private p17 As Integer
    Private p18 As Integer
    Private p19 As Integer
    Private p20 As Integer
    ''' <summary>
    ''' The GST-inclusive amount is a String while t_amta is a Double, and no conversion runs
    ''' between them, so changing t_amta leaves this text as it was.
    ''' </summary>
    Private t_amtaIncGst As String

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Each parameter has the same name as a field and shadows it inside this constructor body, so
    ''' the fields are reachable only through Me.
    ''' </summary>
    Public Sub New(ByVal p12 As Integer, ByVal p11 As Integer, ByVal p10 As Integer, ByVal p9 As Integer, ByVal p8 As Integer, ByVal p7 As Integer, ByVal p6 As Integer, ByVal p5 As Integer, ByVal p4 As Integer, ByVal p3 As Integer, ByVal p2 As Integer, ByVal p1 As Integer, ByVal t_sentToPrinterPizza As Integer, ByVal t_sentToPrinterBar As Integer, ByVal t_sendToPrinter As Integer, ByVal t_tax As Double, ByVal t_dsca As String, ByVal t_qana As Double, ByVal t_amta As Double, ByVal t_copr As Double, ByVal t_productID As Integer, ByVal t_orderID As Integer)
    End Sub
    Public Property t_orderIDProperty() As Integer
        Get
            Return Me.t_orderID
        End Get
        Set(ByVal value As Integer)
            Me.t_orderID = value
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
    Public Property t_dscaProperty() As String
        Get
            Return Me.t_dsca
        End Get
        Set(ByVal value As String)
            Me.t_dsca = value
        End Set
    End Property
    Public Property t_qanaProperty() As Double
        Get
            Return Me.t_qana
        End Get
        Set(ByVal value As Double)
            Me.t_qana = value
        End Set
    End Property
    Public Property t_amtaProperty() As Double
        Get
            Return Me.t_amta
        End Get
        Set(ByVal value As Double)
            Me.t_amta = value
        End Set
    End Property
    Public Property t_taxProperty() As Double
        Get
            Return Me.t_tax
        End Get
        Set(ByVal value As Double)
            Me.t_tax = value
        End Set
    End Property
    Public Property t_coprProperty() As Double
        Get
            Return Me.t_copr
        End Get
        Set(ByVal value As Double)
            Me.t_copr = value
        End Set
    End Property
    Public Property t_sendToPrinterProperty() As Integer
        Get
            Return Me.t_sendToPrinter
        End Get
        Set(ByVal value As Integer)
            Me.t_sendToPrinter = value
        End Set
    End Property
    ''' <summary>
    ''' VB names are case-insensitive, so callers may write t_sentToPrinterBarProperty; both
    ''' spellings bind to this one member, and another property differing only in case would not
    ''' compile.
    ''' </summary>
    Public Property T_sentToPrinterBarProperty() As Integer
        Get
            Return Me.t_sentToPrinterBar
        End Get
        Set(ByVal value As Integer)
            Me.t_sentToPrinterBar = value
        End Set
    End Property
    Public Property T_sentToPrinterPizzaProperty() As Integer
        Get
            Return Me.t_sentToPrinterPizza
        End Get
        Set(ByVal value As Integer)
            Me.t_sentToPrinterPizza = value
        End Set
    End Property
    Public Property t_printerAProperty() As Integer
        Get
            Return Me.t_printerA
        End Get
        Set(ByVal value As Integer)
            Me.t_printerA = value
        End Set
    End Property
    Public Property t_printerBProperty() As Integer
        Get
            Return Me.t_printerB
        End Get
        Set(ByVal value As Integer)
            Me.t_printerB = value
        End Set
    End Property
    Public Property t_printerCProperty() As Integer
        Get
            Return Me.t_printerC
        End Get
        Set(ByVal value As Integer)
            Me.t_printerC = value
        End Set
    End Property
    Public Property t_printerDProperty() As Integer
        Get
            Return Me.t_printerD
        End Get
        Set(ByVal value As Integer)
            Me.t_printerD = value
        End Set
    End Property
    Public Property t_printerEProperty() As Integer
        Get
            Return Me.t_printerE
        End Get
        Set(ByVal value As Integer)
            Me.t_printerE = value
        End Set
    End Property

    Public Property P1_Property() As Integer
        Get
            Return p1
        End Get
        Set(ByVal value As Integer)
            p1 = value
        End Set
    End Property

    Public Property P2_Property() As Integer
        Get
            Return p2
        End Get
        Set(ByVal value As Integer)
            p2 = value
        End Set
    End Property

    Public Property P3_Property() As Integer
        Get
            Return p3
        End Get
        Set(ByVal value As Integer)
            p3 = value
        End Set
    End Property

    Public Property P4_Property() As Integer
        Get
            Return p4
        End Get
        Set(ByVal value As Integer)
            p4 = value
        End Set
    End Property

    Public Property P5_Property() As Integer
        Get
            Return p5
        End Get
        Set(ByVal value As Integer)
            p5 = value
        End Set
    End Property

    Public Property P6_Property() As Integer
        Get
            Return p6
        End Get
        Set(ByVal value As Integer)
            p6 = value
        End Set
    End Property

    Public Property P7_Property() As Integer
        Get
            Return p7
        End Get
        Set(ByVal value As Integer)
            p7 = value
        End Set
    End Property

    Public Property P8_Property() As Integer
        Get
            Return p8
        End Get
        Set(ByVal value As Integer)
            p8 = value
        End Set
    End Property

    Public Property P9_Property() As Integer
        Get
            Return p9
        End Get
        Set(ByVal value As Integer)
            p9 = value
        End Set
    End Property

    Public Property P10_Property() As Integer
        Get
            Return p10
        End Get
        Set(ByVal value As Integer)
            p10 = value
        End Set
    End Property

    Public Property P11_Property() As Integer
        Get
            Return p11
        End Get
        Set(ByVal value As Integer)
            p11 = value
        End Set
    End Property

    Public Property P12_Property() As Integer
        Get
            Return p12
        End Get
        Set(ByVal value As Integer)
            p12 = value
        End Set
    End Property

    Public Property t_amtaIncGst_Property() As String
        Get
            Return t_amtaIncGst
        End Get
        Set(ByVal value As String)
            t_amtaIncGst = value
        End Set
    End Property
    ''' <summary>
    ''' A field may be declared anywhere in a VB class; having no initialiser, it starts at 0 like
    ''' the others.
    ''' </summary>
    Private t_itemCategory As Integer

    Public Property t_itemCategoryProperty() As Integer
        Get
            Return t_itemCategory
        End Get
        Set(ByVal value As Integer)
            t_itemCategory = value
        End Set
    End Property
    ''' <summary>
    ''' P13 to P20 follow the same pattern as P1 to P12, each storing and returning its own Integer.
    ''' </summary>
    Public Property P13_Property() As Integer
        Get
            Return p13
        End Get
        Set(ByVal value As Integer)
            p13 = value
        End Set
    End Property

    Public Property P14_Property() As Integer
        Get
            Return p14
        End Get
        Set(ByVal value As Integer)
            p14 = value
        End Set
    End Property

    Public Property P15_Property() As Integer
        Get
            Return p15
        End Get
        Set(ByVal value As Integer)
            p15 = value
        End Set
    End Property

    Public Property P16_Property() As Integer
        Get
            Return p16
        End Get
        Set(ByVal value As Integer)
            p16 = value
        End Set
    End Property

    Public Property P17_Property() As Integer
        Get
            Return p17
        End Get
        Set(ByVal value As Integer)
            p17 = value
        End Set
    End Property

    Public Property P18_Property() As Integer
        Get
            Return p18
        End Get
        Set(ByVal value As Integer)
            p18 = value
        End Set
    End Property

    Public Property P19_Property() As Integer
        Get
            Return p19
        End Get
        Set(ByVal value As Integer)
            p19 = value
        End Set
    End Property

    Public Property P20_Property() As Integer
        Get
            Return p20
        End Get
        Set(ByVal value As Integer)
            p20 = value
        End Set
    End Property
End Class
End Namespace
