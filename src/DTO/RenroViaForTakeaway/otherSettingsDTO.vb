' Holds one row of settings: an ID, a font Integer, a cash drawer Integer, four area label
' Strings, an Integer for the order or takeaway choice, and four page Strings. Each field has one
' property that stores and returns the value unchanged, and unassigned values read 0 or Nothing.
Namespace DTO.RenroViaForTakeaway
Public Class otherSettingsDTO
	Private ID As Integer
	Private t_font As Integer
	''' <summary>
	''' The cash drawer value is an Integer here but a String in optionsDTO, so copying between the
	''' two needs a conversion.
	''' </summary>
	Private t_cash_drawer As Integer
	Private t_inside As String
	Private t_outside As String
	Private t_upstairs As String
	Private t_downstairs As String
	''' <summary>
	''' Any Integer is stored; no set of allowed values is enforced here.
	''' </summary>
	Private t_orderOrTakeaway As Integer
	''' <summary>
	''' The four page Strings are independent; setting one leaves the others unchanged.
	''' </summary>
	Private t_page_1 As String
	Private t_page_2 As String
	Private t_page_3 As String
	Private t_page_4 As String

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
	Public Property t_fontProperty() As Integer
		Get
			Return Me.t_font
		End Get
		Set(ByVal value As Integer)
			Me.t_font = value
		End Set
	End Property
	Public Property t_cash_drawerProperty() As Integer
		Get
			Return Me.t_cash_drawer
		End Get
		Set(ByVal value As Integer)
			Me.t_cash_drawer = value
		End Set
	End Property
	Public Property t_insideProperty() As String
		Get
			Return Me.t_inside
		End Get
		Set(ByVal value As String)
			Me.t_inside = value
		End Set
	End Property
	Public Property t_outsideProperty() As String
		Get
			Return Me.t_outside
		End Get
		Set(ByVal value As String)
			Me.t_outside = value
		End Set
	End Property
	Public Property t_upstairsProperty() As String
		Get
			Return Me.t_upstairs
		End Get
		Set(ByVal value As String)
			Me.t_upstairs = value
		End Set
	End Property
	Public Property t_downstairsProperty() As String
		Get
			Return Me.t_downstairs
		End Get
		Set(ByVal value As String)
			Me.t_downstairs = value
		End Set
	End Property
	Public Property t_orderOrTakeawayProperty() As Integer
		Get
			Return Me.t_orderOrTakeaway
		End Get
		Set(ByVal value As Integer)
			Me.t_orderOrTakeaway = value
		End Set
	End Property
	Public Property t_page_1Property() As String
		Get
			Return Me.t_page_1
		End Get
		Set(ByVal value As String)
			Me.t_page_1 = value
		End Set
	End Property
	Public Property t_page_2Property() As String
		Get
			Return Me.t_page_2
		End Get
		Set(ByVal value As String)
			Me.t_page_2 = value
		End Set
	End Property
	Public Property t_page_3Property() As String
		Get
			Return Me.t_page_3
		End Get
		Set(ByVal value As String)
			Me.t_page_3 = value
		End Set
	End Property
	Public Property t_page_4Property() As String
		Get
			Return Me.t_page_4
		End Get
		Set(ByVal value As String)
			Me.t_page_4 = value
		End Set
	End Property
End Class
End Namespace
