' Holds one cart line: index, barcode, product text, category, tax text, selling price, quantity
' and total in both text and numeric form, product ID as text, barcode bytes, a picture string, an
' Integer stock value, twenty Integers p1 to p20, pizza size, base, three topping and condiment
' lists, notes, extra charges and an item category. Each field has one property that stores and
' returns the value unchanged. The text and numeric forms of price, quantity and total are
' separate fields that nothing keeps in step, so the code that fills a line must set both. Lists
' and the byte array are held by reference and start as Nothing.
Namespace DTO.Product
Public Class cartDTO

    ''' <summary>
    ''' t_index is a plain Integer; nothing here keeps it unique or in sequence across cart lines.
    ''' </summary>
    Private t_index As Integer
    Private t_barcode As String
    Private t_product As String
    Private t_line1 As String
    Private t_line2 As String
    Private t_category As String
    ''' <summary>
    ''' Tax here is a String, while orderItemsDTO stores tax as a Double, so copying between them
    ''' needs a conversion.
    ''' </summary>
    Private t_tax As String
    ''' <summary>
    ''' The String forms are not derived from the numbers: setting t_sellingPriceProperty to 4.5 and
    ''' t_qtyProperty to 2 leaves every String form at Nothing and t_totalProperty at 0 until each
    ''' is assigned.
    ''' </summary>
    Private t_sellingPriceString As String
    Private t_qtyString As String
    Private t_totalString As String
    ''' <summary>
    ''' The product ID is a String here but an Integer in orderItemsDTO and onlineOrderItems, so
    ''' moving it between them needs a conversion.
    ''' </summary>
    Private t_productID As String
    Private t_sellingPrice As Double
    ''' <summary>
    ''' Quantity is a Double, so fractional quantities are accepted without rounding.
    ''' </summary>
    Private t_qty As Double
    Private t_total As Double
    ''' <summary>
    ''' Assigning an array stores the reference, not a copy, so later changes the caller makes to
    ''' that array are visible through BarcodeByteProperty.
    ''' </summary>
    Private barcodeByte As Byte()
    Private t_picture As String
    ''' <summary>
    ''' Any Integer is stored here, not only 0 and 1.
    ''' </summary>
    Private t_ignoreStock As Integer
    ''' <summary>
    ''' p1 to p12 are plain Integers with no checks, each defaulting to 0; p13 to p20 are declared
    ''' further down in the same way.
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
    Private t_pizza_size As String
    Private t_pizza_Base As String
    ''' <summary>
    ''' These three lists start as Nothing, so a caller must assign a List before calling Add on
    ''' one, or the call throws NullReferenceException.
    ''' </summary>
    Private t_pizza_toppings As List(Of String)
    Private t_pizza_additional_toppings As List(Of String)
    Private t_pizza_condiments As List(Of String)
    Private t_pizza_notes As String
    ''' <summary>
    ''' Extra charges are text, so no amount is added to t_total or t_sellingPrice here.
    ''' </summary>
    Private t_pizza_extra_charges As String
    ''' <summary>
    ''' Like the same-named field in orderItemsDTO, this is a plain Integer with no range check.
    ''' </summary>
    Private t_itemCategory As Integer
    Public Property BarcodeByteProperty() As Byte()
        Get
            Return barcodeByte
        End Get
        Set(ByVal value As Byte())
            barcodeByte = value
        End Set
    End Property

    ''' <summary>
    ''' Each parameter has the same name as a field and shadows it inside this constructor body, so
    ''' the fields are reachable only through Me.
    ''' </summary>
    Public Sub New(ByVal p12 As Integer, ByVal p11 As Integer, ByVal p10 As Integer, ByVal p9 As Integer, ByVal p8 As Integer, ByVal p7 As Integer, ByVal p6 As Integer, ByVal p5 As Integer, ByVal p4 As Integer, ByVal p3 As Integer, ByVal p2 As Integer, ByVal p1 As Integer, ByVal t_ignoreStock As Integer, ByVal t_picture As String, ByVal barcodeByte As Byte(), ByVal t_sellingPrice As Double, ByVal t_qty As Double, ByVal t_total As Double, ByVal t_line2 As String, ByVal t_line1 As String, ByVal t_productID As String, ByVal t_totalString As String, ByVal t_qtyString As String, ByVal t_sellingPriceString As String, ByVal t_tax As String, ByVal t_category As String, ByVal t_product As String, ByVal t_barcode As String, ByVal t_index As Integer)
    End Sub
    Public Sub New()
    End Sub
    Public Property t_productProperty() As String
        Get
            Return t_product
        End Get
        Set(ByVal value As String)
            t_product = value
        End Set
    End Property

    Public Property t_line1Property() As String
        Get
            Return t_line1
        End Get
        Set(ByVal value As String)
            t_line1 = value
        End Set
    End Property

    Public Property t_line2Property() As String
        Get
            Return t_line2
        End Get
        Set(ByVal value As String)
            t_line2 = value
        End Set
    End Property

    Public Property t_sellingPriceStringProperty() As String
        Get
            Return t_sellingPriceString
        End Get
        Set(ByVal value As String)
            t_sellingPriceString = value
        End Set
    End Property

    Public Property t_qtyStringProperty() As String
        Get
            Return t_qtyString
        End Get
        Set(ByVal value As String)
            t_qtyString = value
        End Set
    End Property

    Public Property t_totalStringProperty() As String
        Get
            Return t_totalString
        End Get
        Set(ByVal value As String)
            t_totalString = value
        End Set
    End Property

    Public Property t_taxProperty() As String
        Get
            Return t_tax
        End Get
        Set(ByVal value As String)
            t_tax = value
        End Set
    End Property

    Public Property t_indexProperty() As Integer
        Get
            Return t_index
        End Get
        Set(ByVal value As Integer)
            t_index = value
        End Set
    End Property

    Public Property t_categoryProperty() As String
        Get
            Return t_category
        End Get
        Set(ByVal value As String)
            t_category = value
        End Set
    End Property

    Public Property t_productIDProperty() As String
        Get
            Return t_productID
        End Get
        Set(ByVal value As String)
            t_productID = value
        End Set
    End Property

    Public Property t_qtyProperty() As Double
        Get
            Return t_qty
        End Get
        Set(ByVal value As Double)
            t_qty = value
        End Set
    End Property

    Public Property t_sellingPriceProperty() As Double
        Get
            Return t_sellingPrice
        End Get
        Set(ByVal value As Double)
            t_sellingPrice = value
        End Set
    End Property

    Public Property t_totalProperty() As Double
        Get
            Return t_total
        End Get
        Set(ByVal value As Double)
            t_total = value
        End Set
    End Property

    Public Property t_barcodeProperty() As String
        Get
            Return t_barcode
        End Get
        Set(ByVal value As String)
            t_barcode = value
        End Set
    End Property

    Public Property t_pictureProperty() As String
        Get
            Return t_picture
        End Get
        Set(ByVal value As String)
            t_picture = value
        End Set
    End Property

    Public Property t_ignoreStockProperty() As Integer
        Get
            Return t_ignoreStock
        End Get
        Set(ByVal value As Integer)
            t_ignoreStock = value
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

    Public Property t_pizza_sizeProperty() As String
        Get
            Return t_pizza_size
        End Get
        Set(ByVal value As String)
            t_pizza_size = value
        End Set
    End Property

    Public Property t_pizza_BaseProperty() As String
        Get
            Return t_pizza_Base
        End Get
        Set(ByVal value As String)
            t_pizza_Base = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored List itself, so Add or Remove through it changes this cart
    ''' line; assigning one List to two lines makes both see the same edits.
    ''' </summary>
    Public Property t_pizza_toppingsProperty() As List(Of String)
        Get
            Return t_pizza_toppings
        End Get
        Set(ByVal value As List(Of String))
            t_pizza_toppings = value
        End Set
    End Property

    Public Property t_pizza_additional_toppingsProperty() As List(Of String)
        Get
            Return t_pizza_additional_toppings
        End Get
        Set(ByVal value As List(Of String))
            t_pizza_additional_toppings = value
        End Set
    End Property

    Public Property t_pizza_condimentsProperty() As List(Of String)
        Get
            Return t_pizza_condiments
        End Get
        Set(ByVal value As List(Of String))
            t_pizza_condiments = value
        End Set
    End Property

    Public Property t_pizza_notesProperty() As String
        Get
            Return t_pizza_notes
        End Get
        Set(ByVal value As String)
            t_pizza_notes = value
        End Set
    End Property

    Public Property t_pizza_extra_chargesProperty() As String
        Get
            Return t_pizza_extra_charges
        End Get
        Set(ByVal value As String)
            t_pizza_extra_charges = value
        End Set
    End Property
    Public Property t_itemCategoryProperty() As Integer
        Get
            Return t_itemCategory
        End Get
        Set(ByVal value As Integer)
            t_itemCategory = value
        End Set
    End Property
    ''' <summary>
    ''' A field may be declared anywhere in a VB class; p13 to p20 sit beside their properties and
    ''' still start at 0.
    ''' </summary>
    Private p13 As Integer

    Public Property P13_Property() As Integer
        Get
            Return p13
        End Get
        Set(ByVal value As Integer)
            p13 = value
        End Set
    End Property
    Private p14 As Integer

    Public Property P14_Property() As Integer
        Get
            Return p14
        End Get
        Set(ByVal value As Integer)
            p14 = value
        End Set
    End Property
    Private p15 As Integer

    Public Property P15_Property() As Integer
        Get
            Return p15
        End Get
        Set(ByVal value As Integer)
            p15 = value
        End Set
    End Property
    Private p16 As Integer

    Public Property P16_Property() As Integer
        Get
            Return p16
        End Get
        Set(ByVal value As Integer)
            p16 = value
        End Set
    End Property
    Private p17 As Integer

    Public Property P17_Property() As Integer
        Get
            Return p17
        End Get
        Set(ByVal value As Integer)
            p17 = value
        End Set
    End Property
    Private p18 As Integer

    Public Property P18_Property() As Integer
        Get
            Return p18
        End Get
        Set(ByVal value As Integer)
            p18 = value
        End Set
    End Property
    Private p19 As Integer

    Public Property P19_Property() As Integer
        Get
            Return p19
        End Get
        Set(ByVal value As Integer)
            p19 = value
        End Set
    End Property
    Private p20 As Integer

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
