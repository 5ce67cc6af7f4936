' Gives a typed view of a record held in the inherited ic object, reading and writing strings,
' dates, integers and folders by slot position instead of by name. The constructor only sets the
' inherited S10classname. Initialize_slotindex supplies the positions by resolving each field name
' through ic.IndexByName and storing the result in a Shared field. Because those fields are
' Shared, one call serves every instance and every S10_Slots_spesenbeleg wrapper. That call must
' happen after ic is available and before any property is used. Slot() hands the same ic to a
' wrapper that exposes the raw slots.
Imports NormeLor
Public Class S10_spesenbeleg
  Inherits NormeLor.Any
  ''' <summary>
  ''' These are the shared slot positions, one per field. They start at the Integer default 0, so an
  ''' access before Initialize_slotindex reads or writes slot 0 for every field. They are Friend so
  ''' that S10_Slots_spesenbeleg can read them.
  ''' </summary>
  Friend Shared slotindex_reinr As Integer
  Friend Shared slotindex_abrec As Integer
  Friend Shared slotindex_abrectext As Integer
  Friend Shared slotindex_antrg As Integer
  Friend Shared slotindex_antrgtext As Integer
  Friend Shared slotindex_datv1 As Integer
  Friend Shared slotindex_datb1 As Integer
  Friend Shared slotindex_aedat As Integer
  Friend Shared slotindex_spesen_kw As Integer
  Friend Shared slotindex_spesen_year As Integer
  Friend Shared slotindex_spesen_mo As Integer
  Friend Shared slotindex_spesen_di As Integer
  Friend Shared slotindex_spesen_mi As Integer
  Friend Shared slotindex_spesen_do As Integer
  Friend Shared slotindex_spesen_fr As Integer
  Friend Shared slotindex_spesen_sa As Integer
  Friend Shared slotindex_spesen_so As Integer
  Friend Shared slotindex_is_readonly As Integer
  Friend Shared slotindex_allspesen As Integer
  Friend Shared slotindex_allspesentemplate As Integer
  Friend Shared slotindex_rfc_input As Integer
  Friend Shared slotindex_rfc_output As Integer
  Friend Shared slotindex_rfcmessages As Integer
  Public Sub New()
    ' No index lookup happens here, so field access depends on a separate Initialize_slotindex
    ' call.
    S10classname = "spesenbeleg"
  End Sub
  ''' <summary>
  ''' Needs ic to be set, because every line calls IndexByName on it. Each run overwrites the Shared
  ''' fields, so the last instance to run it fixes the positions every instance uses. That only fits
  ''' if all objects of this class share one slot layout. Whatever IndexByName returns for a missing
  ''' name is stored unchecked.
  ''' </summary>
  Public Sub Initialize_slotindex()
    slotindex_reinr = ic.IndexByName("reinr")
    slotindex_abrec = ic.IndexByName("abrec")
    slotindex_abrectext = ic.IndexByName("abrectext")
    slotindex_antrg = ic.IndexByName("antrg")
    slotindex_antrgtext = ic.IndexByName("antrgtext")
    slotindex_datv1 = ic.IndexByName("datv1")
    slotindex_datb1 = ic.IndexByName("datb1")
    slotindex_aedat = ic.IndexByName("aedat")
    slotindex_spesen_kw = ic.IndexByName("spesen_kw")
    slotindex_spesen_year = ic.IndexByName("spesen_year")
    slotindex_spesen_mo = ic.IndexByName("spesen_mo")
    slotindex_spesen_di = ic.IndexByName("spesen_di")
    slotindex_spesen_mi = ic.IndexByName("spesen_mi")
    slotindex_spesen_do = ic.IndexByName("spesen_do")
    slotindex_spesen_fr = ic.IndexByName("spesen_fr")
    slotindex_spesen_sa = ic.IndexByName("spesen_sa")
    slotindex_spesen_so = ic.IndexByName("spesen_so")
    slotindex_is_readonly = ic.IndexByName("is_readonly")
    slotindex_allspesen = ic.IndexByName("allspesen")
    slotindex_allspesentemplate = ic.IndexByName("allspesentemplate")
    slotindex_rfc_input = ic.IndexByName("rfc_input")
    slotindex_rfc_output = ic.IndexByName("rfc_output")
    slotindex_rfcmessages = ic.IndexByName("rfcmessages")
  End Sub
  ''' <summary>
  ''' Each property forwards straight to the typed accessor of ic for its slot. No conversion or
  ''' validation happens in this class.
  ''' </summary>
  Public Property reinr() As String
    Get
      Return ic.StringByIndex(slotindex_reinr)
    End Get
    Set(ByVal value As String)
      ic.StringByIndex(slotindex_reinr) = value
    End Set
  End Property
  Public Property abrec() As String
    Get
      Return ic.StringByIndex(slotindex_abrec)
    End Get
    Set(ByVal value As String)
      ic.StringByIndex(slotindex_abrec) = value
    End Set
  End Property
  Public Property abrectext() As String
    Get
      Return ic.StringByIndex(slotindex_abrectext)
    End Get
    Set(ByVal value As String)
      ic.StringByIndex(slotindex_abrectext) = value
    End Set
  End Property
  Public Property antrg() As String
    Get
      Return ic.StringByIndex(slotindex_antrg)
    End Get
    Set(ByVal value As String)
      ic.StringByIndex(slotindex_antrg) = value
    End Set
  End Property
  Public Property antrgtext() As String
    Get
      Return ic.StringByIndex(slotindex_antrgtext)
    End Get
    Set(ByVal value As String)
      ic.StringByIndex(slotindex_antrgtext) = value
    End Set
  End Property
  ''' <summary>
  ''' The dates go through DateByIndex, so an assignment writes into the record in ic at once. This
  ''' class keeps no copy of its own.
  ''' </summary>
  Public Property datv1() As Date
    Get
      Return ic.DateByIndex(slotindex_datv1)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_datv1) = value
    End Set
  End Property
  Public Property datb1() As Date
    Get
      Return ic.DateByIndex(slotindex_datb1)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_datb1) = value
    End Set
  End Property
  Public Property aedat() As Date
    Get
      Return ic.DateByIndex(slotindex_aedat)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_aedat) = value
    End Set
  End Property
  ''' <summary>
  ''' The week number and year are plain Integer slots. Nothing here ties them to the weekday dates
  ''' below or checks their range.
  ''' </summary>
  Public Property spesen_kw() As Integer
    Get
      Return ic.IntegerByIndex(slotindex_spesen_kw)
    End Get
    Set(ByVal value As Integer)
      ic.IntegerByIndex(slotindex_spesen_kw) = value
    End Set
  End Property
  Public Property spesen_year() As Integer
    Get
      Return ic.IntegerByIndex(slotindex_spesen_year)
    End Get
    Set(ByVal value As Integer)
      ic.IntegerByIndex(slotindex_spesen_year) = value
    End Set
  End Property
  ''' <summary>
  ''' There is one Date slot per weekday, from spesen_mo to spesen_so. Each is set on its own, so
  ''' keeping them consistent with spesen_kw and spesen_year is left to the caller.
  ''' </summary>
  Public Property spesen_mo() As Date
    Get
      Return ic.DateByIndex(slotindex_spesen_mo)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_spesen_mo) = value
    End Set
  End Property
  Public Property spesen_di() As Date
    Get
      Return ic.DateByIndex(slotindex_spesen_di)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_spesen_di) = value
    End Set
  End Property
  Public Property spesen_mi() As Date
    Get
      Return ic.DateByIndex(slotindex_spesen_mi)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_spesen_mi) = value
    End Set
  End Property
  Public Property spesen_do() As Date
    Get
      Return ic.DateByIndex(slotindex_spesen_do)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_spesen_do) = value
    End Set
  End Property
  Public Property spesen_fr() As Date
    Get
      Return ic.DateByIndex(slotindex_spesen_fr)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_spesen_fr) = value
    End Set
  End Property
  Public Property spesen_sa() As Date
    Get
      Return ic.DateByIndex(slotindex_spesen_sa)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_spesen_sa) = value
    End Set
  End Property
  Public Property spesen_so() As Date
    Get
      Return ic.DateByIndex(slotindex_spesen_so)
    End Get
    Set(ByVal value As Date)
      ic.DateByIndex(slotindex_spesen_so) = value
    End Set
  End Property
  ''' <summary>
  ''' This flag is held as String, not Boolean, so callers interpret the text themselves. This class
  ''' never consults it, and every setter stays writable whatever it contains.
  ''' </summary>
  Public Property is_readonly() As String
    Get
      Return ic.StringByIndex(slotindex_is_readonly)
    End Get
    Set(ByVal value As String)
      ic.StringByIndex(slotindex_is_readonly) = value
    End Set
  End Property
  ''' <summary>
  ''' The Folder properties have no setter, so the folder object cannot be replaced through this
  ''' class. Each read fetches it again from ic by index.
  ''' </summary>
  Public ReadOnly Property allspesen() As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_allspesen)
    End Get
  End Property
  Public ReadOnly Property allspesentemplate() As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_allspesentemplate)
    End Get
  End Property
  Public ReadOnly Property rfc_input() As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_rfc_input)
    End Get
  End Property
  Public ReadOnly Property rfc_output() As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_rfc_output)
    End Get
  End Property
  Public ReadOnly Property rfcmessages() As NormeLor.Folder
    Get
      Return ic.FolderByIndex(slotindex_rfcmessages)
    End Get
  End Property
  ''' <summary>
  ''' Returns a new wrapper on every call, bound to the current ic. The wrapper reads the same
  ''' Shared indexes, so it sees the same slot positions as this instance.
  ''' </summary>
  Public Function Slot() As S10_Slots_spesenbeleg
    Return New S10_Slots_spesenbeleg(ic)
  End Function
End Class
