' Gives typed get and set access to the fields of a tile object, turning each field name into a
' slot index once and keeping that index in a Friend Shared field. Initialize_slotindex must run
' before any property is used, because until then every index is 0 and all properties address the
' same slot. The properties pass the cached index to StringByIndex, BooleanByIndex or
' FolderByIndex. Slot wraps the same object for callers that work with S10_Slots_tile instead.
Imports NormeLor

Imports System.Web
Public Class S10_tile
	Inherits Any

	Public Sub New()
		' The name "tile" is this class name without its S10_ prefix, the same rule every class in
		' these files follows when it sets S10classname.
		S10classname = "tile"
	End Sub

	''' <summary>
	''' The indexes are Shared, so there is one set per class, not one per object. A call to
	''' Initialize_slotindex from any instance replaces them for all instances, which assumes every
	''' tile object has the same field layout.
	''' </summary>
	Friend Shared slotindex_id As Integer
	Friend Shared slotindex_tabname As Integer
	Friend Shared slotindex_title As Integer
	Friend Shared slotindex_icon As Integer
	Friend Shared slotindex_size As Integer
	Friend Shared slotindex_layout As Integer
	Friend Shared slotindex_indicator As Integer
	Friend Shared slotindex_bottomtext As Integer
	Friend Shared slotindex_html As Integer
	Friend Shared slotindex_layoutpart As Integer
	Friend Shared slotindex_active As Integer
	Friend Shared slotindex_addon As Integer
	Friend Shared slotindex_info1 As Integer
	Friend Shared slotindex_info2 As Integer
	Friend Shared slotindex_info3 As Integer
	Friend Shared slotindex_rfc_input As Integer
	Friend Shared slotindex_rfc_output As Integer

	''' <summary>
	''' Looks up each field name once so that later property access works by index alone. For
	''' example, if IndexByName("title") returns 5, the title getter and setter both use 5 until
	''' this method runs again.
	''' </summary>
	Public Sub Initialize_slotindex()
		slotindex_id = ic.IndexByName("id")
		slotindex_tabname = ic.IndexByName("tabname")
		slotindex_title = ic.IndexByName("title")
		slotindex_icon = ic.IndexByName("icon")
		slotindex_size = ic.IndexByName("size")
		slotindex_layout = ic.IndexByName("layout")
		slotindex_indicator = ic.IndexByName("indicator")
		slotindex_bottomtext = ic.IndexByName("bottomtext")
		slotindex_html = ic.IndexByName("html")
		slotindex_layoutpart = ic.IndexByName("layoutpart")
		slotindex_active = ic.IndexByName("active")
		slotindex_addon = ic.IndexByName("addon")
		slotindex_info1 = ic.IndexByName("info1")
		slotindex_info2 = ic.IndexByName("info2")
		slotindex_info3 = ic.IndexByName("info3")
		slotindex_rfc_input = ic.IndexByName("rfc_input")
		slotindex_rfc_output = ic.IndexByName("rfc_output")

	End Sub

	''' <summary>
	''' Each String property passes the cached index and the value straight to StringByIndex, with
	''' no check or conversion in this class.
	''' </summary>
	Public Property id As String
		Get
			Return ic.StringByIndex(slotindex_id)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_id) = value
		End Set
	End Property

	Public Property tabname As String
		Get
			Return ic.StringByIndex(slotindex_tabname)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_tabname) = value
		End Set
	End Property

	Public Property title As String
		Get
			Return ic.StringByIndex(slotindex_title)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_title) = value
		End Set
	End Property

	Public Property icon As String
		Get
			Return ic.StringByIndex(slotindex_icon)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_icon) = value
		End Set
	End Property

	Public Property size As String
		Get
			Return ic.StringByIndex(slotindex_size)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_size) = value
		End Set
	End Property

	Public Property layout As String
		Get
			Return ic.StringByIndex(slotindex_layout)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_layout) = value
		End Set
	End Property

	Public Property indicator As String
		Get
			Return ic.StringByIndex(slotindex_indicator)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_indicator) = value
		End Set
	End Property

	Public Property bottomtext As String
		Get
			Return ic.StringByIndex(slotindex_bottomtext)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_bottomtext) = value
		End Set
	End Property

	Public Property html As String
		Get
			Return ic.StringByIndex(slotindex_html)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_html) = value
		End Set
	End Property

	Public Property layoutpart As String
		Get
			Return ic.StringByIndex(slotindex_layoutpart)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_layoutpart) = value
		End Set
	End Property

	''' <summary>
	''' active is held as a String, not as a Boolean like addon below, so any truth test on it is
	''' left to the caller.
	''' </summary>
	Public Property active As String
		Get
			Return ic.StringByIndex(slotindex_active)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_active) = value
		End Set
	End Property

	''' <summary>
	''' addon is the only Boolean field here, which is why it alone goes through BooleanByIndex.
	''' </summary>
	Public Property addon As Boolean
		Get
			Return ic.BooleanByIndex(slotindex_addon)
		End Get
		Set(value As Boolean)
			ic.BooleanByIndex(slotindex_addon) = value
		End Set
	End Property

	Public Property info1 As String
		Get
			Return ic.StringByIndex(slotindex_info1)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_info1) = value
		End Set
	End Property

	Public Property info2 As String
		Get
			Return ic.StringByIndex(slotindex_info2)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_info2) = value
		End Set
	End Property

	Public Property info3 As String
		Get
			Return ic.StringByIndex(slotindex_info3)
		End Get
		Set(value As String)
			ic.StringByIndex(slotindex_info3) = value
		End Set
	End Property

	''' <summary>
	''' rfc_input and rfc_output have no setter, so this class offers no way to put a different
	''' Folder at these indexes. Callers work with whatever FolderByIndex returns.
	''' </summary>
	Public ReadOnly Property rfc_input As Folder
		Get
			Return ic.FolderByIndex(slotindex_rfc_input)
		End Get
	End Property

	Public ReadOnly Property rfc_output As Folder
		Get
			Return ic.FolderByIndex(slotindex_rfc_output)
		End Get
	End Property

	''' <summary>
	''' Each call builds a new S10_Slots_tile around this object's ic, and nothing is kept between
	''' calls.
	''' </summary>
	Public Function Slot() As S10_Slots_tile
		Return New S10_Slots_tile(ic)
	End Function
End Class
