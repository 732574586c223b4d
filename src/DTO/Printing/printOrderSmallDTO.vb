' Stores the pieces of a printed order as already-formatted text: header details, a server value,
' notes, line and price text, three separate line gap strings, GST, adjustment, total, payment,
' change due, date, thanks text and docket information. Beside these twenty Strings it keeps a
' barcode as a byte array and an Integer line visibility value, twenty-two fields in all, each
' with one property that stores and returns it unchanged. All amounts are Strings, so no
' arithmetic or formatting happens here; whoever fills the object must format the money text
' before setting it.
Namespace DTO.Printing
Public Class printOrderSmallDTO
    Private t_businessName As String
    Private t_abn As String
    Private t_address As String
    Private t_phone As String
    Private serverBy As String
    Private t_notes As String
    Private descriptionTotal As String
    ''' <summary>
    ''' lineGap, lineGap1 and lineGap2 are three independent Strings; setting one does not change
    ''' the others.
    ''' </summary>
    Private lineGap As String
    Private theLine As String
    Private theLinePrice As String
    ''' <summary>
    ''' GST, adjustment, total, payment and change due are text, so 12.5 and "12.50" are stored
    ''' exactly as given.
    ''' </summary>
    Private t_gst As String
    Private t_adjustment As String
    Private lineGap1 As String
    Private t_total As String
    Private lineGap2 As String
    Private t_payment As String
    Private t_changeDue As String
    Private t_date As String
    Private t_thanks As String
    ''' <summary>
    ''' Assigning an array stores the reference, not a copy, so later changes the caller makes to
    ''' that array show through BarcodeByteProperty; it is Nothing until assigned.
    ''' </summary>
    Private barcodeByte As Byte()
    ''' <summary>
    ''' t_lineVisible is an Integer with no range check, so any Integer is stored as given.
    ''' </summary>
    Private t_lineVisible As Integer
    Private t_docketInformation As String
    Public Property BarcodeByteProperty() As Byte()
        Get
            Return barcodeByte
        End Get
        Set(ByVal value As Byte())
            barcodeByte = value
        End Set
    End Property

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Each parameter has the same name as a field and shadows it inside this constructor body, so
    ''' the fields are reachable only through Me.
    ''' </summary>
    Public Sub New(ByVal t_notes As String, ByVal t_changeDue As String, ByVal theLinePrice As String, ByVal barcodeByte As Byte(), ByVal t_thanks As String, ByVal t_date As String, ByVal t_payment As String, ByVal lineGap2 As String, ByVal t_total As String, ByVal lineGap1 As String, ByVal t_adjustment As String, ByVal t_gst As String, ByVal theLine As String, ByVal lineGap As String, ByVal descriptionTotal As String, ByVal serverBy As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)
    End Sub
    Public Property DescriptionTotalProperty() As String
        Get
            Return descriptionTotal
        End Get
        Set(ByVal value As String)
            descriptionTotal = value
        End Set
    End Property

    Public Property LineGap1Property() As String
        Get
            Return lineGap1
        End Get
        Set(ByVal value As String)
            lineGap1 = value
        End Set
    End Property

    Public Property LineGap2Property() As String
        Get
            Return lineGap2
        End Get
        Set(ByVal value As String)
            lineGap2 = value
        End Set
    End Property

    Public Property LineGapProperty() As String
        Get
            Return lineGap
        End Get
        Set(ByVal value As String)
            lineGap = value
        End Set
    End Property

    Public Property ServerByProperty() As String
        Get
            Return serverBy
        End Get
        Set(ByVal value As String)
            serverBy = value
        End Set
    End Property

    Public Property T_abnProperty() As String
        Get
            Return t_abn
        End Get
        Set(ByVal value As String)
            t_abn = value
        End Set
    End Property

    Public Property T_addressProperty() As String
        Get
            Return t_address
        End Get
        Set(ByVal value As String)
            t_address = value
        End Set
    End Property

    Public Property T_adjustmentProperty() As String
        Get
            Return t_adjustment
        End Get
        Set(ByVal value As String)
            t_adjustment = value
        End Set
    End Property

    Public Property T_businessNameProperty() As String
        Get
            Return t_businessName
        End Get
        Set(ByVal value As String)
            t_businessName = value
        End Set
    End Property

    Public Property T_changeDueProperty() As String
        Get
            Return t_changeDue
        End Get
        Set(ByVal value As String)
            t_changeDue = value
        End Set
    End Property

    Public Property T_dateProperty() As String
        Get
            Return t_date
        End Get
        Set(ByVal value As String)
            t_date = value
        End Set
    End Property

    Public Property T_gstProperty() As String
        Get
            Return t_gst
        End Get
        Set(ByVal value As String)
            t_gst = value
        End Set
    End Property

    Public Property T_notesProperty() As String
        Get
            Return t_notes
        End Get
        Set(ByVal value As String)
            t_notes = value
        End Set
    End Property

    Public Property T_paymentProperty() As String
        Get
            Return t_payment
        End Get
        Set(ByVal value As String)
            t_payment = value
        End Set
    End Property

    Public Property T_phoneProperty() As String
        Get
            Return t_phone
        End Get
        Set(ByVal value As String)
            t_phone = value
        End Set
    End Property

    Public Property T_thanksProperty() As String
        Get
            Return t_thanks
        End Get
        Set(ByVal value As String)
            t_thanks = value
        End Set
    End Property

    Public Property T_totalProperty() As String
        Get
            Return t_total
        End Get
        Set(ByVal value As String)
            t_total = value
        End Set
    End Property

    Public Property TheLinePriceProperty() As String
        Get
            Return theLinePrice
        End Get
        Set(ByVal value As String)
            theLinePrice = value
        End Set
    End Property

    Public Property TheLineProperty() As String
        Get
            Return theLine
        End Get
        Set(ByVal value As String)
            theLine = value
        End Set
    End Property

    Public Property t_lineVisibleProperty() As Integer
        Get
            Return t_lineVisible
        End Get
        Set(ByVal value As Integer)
            t_lineVisible = value
        End Set
    End Property

    Public Property t_docketInformationProperty() As String
        Get
            Return t_docketInformation
        End Get
        Set(ByVal value As String)
            t_docketInformation = value
        End Set
    End Property
End Class
End Namespace
