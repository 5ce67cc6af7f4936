' Gives typed, named access to the fields of records held in a NormeLor.SmaragdObject. The
' container classes S10_maramini, S10_mard and S10_marm inherit NormeLor.Any and set their table
' name in the constructor. Each one caches field positions in shared Integer fields, which
' Initialize_slotindex fills by looking the names up on ic. Their properties then read and write
' values at those positions as String or Decimal. The S10_Slots_ classes wrap the same
' SmaragdObject and hand back the raw NormeLor.Slot for a field, reusing the shared indices of the
' matching container. For the three containers shown, those indices start at the Integer default
' of 0, so Initialize_slotindex has to run before any property or slot accessor is used.
Option Strict On ' forces you to write safe code
Imports NormeLor

''' <summary>
''' Class to help with code completion and automatic casting of Datatypes
''' Dialog-helper to access table mara
''' </summary>
Public Class S10_Slots_mara
    ''' <summary>
    ''' Object whose slots are handed out. It is a public field, so assigning another object later
    ''' sends every property of this wrapper to that object, with no check that its field layout
    ''' matches the indices in use.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ' Stores the reference as given and checks nothing. A Nothing argument is accepted here
        ' and only fails later, as a NullReferenceException, when a property calls SlotByIndex on
        ' it.
        ic = myic
    End Sub
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            ' The position comes from a shared index on S10_mara, not from this wrapper. The slot
            ' returned is only the intended one if those indices were filled for an object with
            ' the same field order as ic; otherwise SlotByIndex returns whatever sits at that
            ' position.
            Return ic.SlotByIndex(S10_mara.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property mtart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_mtart)
        End Get
    End Property
    Public ReadOnly Property mbrsh As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_mbrsh)
        End Get
    End Property
    Public ReadOnly Property matkl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_matkl)
        End Get
    End Property
    Public ReadOnly Property meins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_meins)
        End Get
    End Property
    Public ReadOnly Property bstme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_bstme)
        End Get
    End Property
    Public ReadOnly Property gewei As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_gewei)
        End Get
    End Property
    Public ReadOnly Property voleh As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_voleh)
        End Get
    End Property
    Public ReadOnly Property begru As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_begru)
        End Get
    End Property
    Public ReadOnly Property mfrpn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_mfrpn)
        End Get
    End Property
    Public ReadOnly Property bismt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_bismt)
        End Get
    End Property
    Public ReadOnly Property mtarttext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_mtarttext)
        End Get
    End Property
    Public ReadOnly Property matkltext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_matkltext)
        End Get
    End Property
    Public ReadOnly Property charbrgew As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_charbrgew)
        End Get
    End Property
    Public ReadOnly Property charntgew As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_charntgew)
        End Get
    End Property
    Public ReadOnly Property charvolum As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_charvolum)
        End Get
    End Property
    Public ReadOnly Property spart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_spart)
        End Get
    End Property
    Public ReadOnly Property maktx As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_maktx)
        End Get
    End Property
    Public ReadOnly Property imagehtml As NormeLor.Slot
        Get
            ' Same lookup as the other properties. The html and text names are only slot names
            ' here, and nothing in this class builds or checks their contents.
            Return ic.SlotByIndex(S10_mara.slotindex_imagehtml)
        End Get
    End Property
    Public ReadOnly Property availability_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_availability_html)
        End Get
    End Property
    Public ReadOnly Property charaumng As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_charaumng)
        End Get
    End Property
    Public ReadOnly Property mvkebonu As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_mvkebonu)
        End Get
    End Property
    Public ReadOnly Property tvbotvtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_tvbotvtext)
        End Get
    End Property
    Public ReadOnly Property mvkeprovg As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_mvkeprovg)
        End Get
    End Property
    Public ReadOnly Property tvprtvtext As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_tvprtvtext)
        End Get
    End Property
    Public ReadOnly Property vbapnetwr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_vbapnetwr)
        End Get
    End Property
    Public ReadOnly Property rv45aetdat As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_rv45aetdat)
        End Get
    End Property
    Public ReadOnly Property vbakwaerk As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_vbakwaerk)
        End Get
    End Property
    Public ReadOnly Property vbkdprsdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_vbkdprsdt)
        End Get
    End Property
    Public ReadOnly Property quantity As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_quantity)
        End Get
    End Property
    Public ReadOnly Property deliverydate As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_deliverydate)
        End Get
    End Property
    Public ReadOnly Property pricedate As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_pricedate)
        End Get
    End Property
    Public ReadOnly Property date_delivery As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_date_delivery)
        End Get
    End Property
    Public ReadOnly Property date_price As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_date_price)
        End Get
    End Property
    ''' <summary>
    ''' changelevel and availability_changelevel are separate shared indices, so this property and
    ''' the one below return different slots unless the two lookups produced the same position.
    ''' </summary>
    Public ReadOnly Property changelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_changelevel)
        End Get
    End Property
    Public ReadOnly Property availability_changelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_availability_changelevel)
        End Get
    End Property
    Public ReadOnly Property texts_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_texts_html)
        End Get
    End Property
    Public ReadOnly Property texts_changelevel As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_texts_changelevel)
        End Get
    End Property
    Public ReadOnly Property materialaddon1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_materialaddon1)
        End Get
    End Property
    Public ReadOnly Property materialaddon2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_materialaddon2)
        End Get
    End Property
    Public ReadOnly Property materialaddon3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_materialaddon3)
        End Get
    End Property
    Public ReadOnly Property materialaddon4 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_materialaddon4)
        End Get
    End Property
    Public ReadOnly Property materialbuttons1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_materialbuttons1)
        End Get
    End Property
    Public ReadOnly Property materialbuttons2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_materialbuttons2)
        End Get
    End Property
    Public ReadOnly Property mys10cis As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_mys10cis)
        End Get
    End Property
    Public ReadOnly Property rfcmessages As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_rfcmessages)
        End Get
    End Property
    Public ReadOnly Property material_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_material_input)
        End Get
    End Property
    Public ReadOnly Property material_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_material_output)
        End Get
    End Property
    Public ReadOnly Property conditions As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_conditions)
        End Get
    End Property
    Public ReadOnly Property schedules As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_schedules)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Slot itself rather than a converted value. No String or Decimal conversion
    ''' happens anywhere in this class, unlike the typed properties on the container classes.
    ''' </summary>
    Public ReadOnly Property plants As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mara.slotindex_plants)
        End Get
    End Property
End Class

''' <summary>
''' Container for table maramini.
''' </summary>
Public Class S10_maramini
    Inherits NormeLor.Any

    Public Sub New()
        ' Only the table name is set. Initialize_slotindex is not called from here, so the shared
        ' indices stay at 0 until a caller runs it, and constructing further instances does not
        ' reset them.
        MyBase.S10classname = "maramini"
    End Sub
    ''' <summary>
    ''' Shared by all S10_maramini instances and read through Friend access by S10_Slots_maramini.
    ''' One lookup serves every record of this table, which holds only while those records share one
    ''' field layout.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_meins As Integer
    Friend Shared slotindex_bstme As Integer
    Friend Shared slotindex_mfrpn As Integer
    Friend Shared slotindex_bismt As Integer
    ''' <summary>
    ''' Shadows hides the base member instead of overriding it. A call made through a reference
    ''' typed as NormeLor.Any runs the base version and leaves these indices unset. Because the fields
    ''' are shared, running this from any instance also changes the indices seen by all other
    ''' instances.
    ''' </summary>
    Public Shadows Sub Initialize_slotindex()
        ' Each field name is looked up once, and the result is stored without a check. Whatever
        ' IndexByName returns for a name it does not know is what the properties later pass to
        ' StringByIndex.
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_meins = ic.IndexByName("meins")
        slotindex_bstme = ic.IndexByName("bstme")
        slotindex_mfrpn = ic.IndexByName("mfrpn")
        slotindex_bismt = ic.IndexByName("bismt")
    End Sub

    Public Property mandt() As String
        Get
            ' Reads through the cached position. For example, if IndexByName gave 2 for "mandt",
            ' this returns ic.StringByIndex(2). Before initialization it reads position 0, the
            ' same position every other property of this class would read then.
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ' Writes straight into ic at the same position. This class adds no validation,
            ' trimming or conversion, so any string, including Nothing, is passed on to
            ' StringByIndex unchanged.
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property matnr() As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property meins() As String
        Get
            Return ic.StringByIndex(slotindex_meins)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins) = value
        End Set
    End Property
    Public Property bstme() As String
        Get
            Return ic.StringByIndex(slotindex_bstme)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bstme) = value
        End Set
    End Property
    Public Property mfrpn() As String
        Get
            Return ic.StringByIndex(slotindex_mfrpn)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mfrpn) = value
        End Set
    End Property
    ''' <summary>
    ''' Last of the six maramini fields. Adding a field means adding a shared index, a lookup line
    ''' in Initialize_slotindex, a property here and a matching property in S10_Slots_maramini; if
    ''' any of these is left out, the two classes stop agreeing.
    ''' </summary>
    Public Property bismt() As String
        Get
            Return ic.StringByIndex(slotindex_bismt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bismt) = value
        End Set
    End Property
    ''' <summary>
    ''' This also shadows the base member, so a call through an NormeLor.Any reference does not return
    ''' this typed wrapper. Each call builds a new wrapper around the same ic. The wrapper holds no
    ''' data of its own, so keeping or discarding one has no effect on the record.
    ''' </summary>
    Public Shadows Function Slot() As S10_Slots_maramini
        Return New S10_Slots_maramini(ic)
    End Function
End Class

''' <summary>
''' Class to help with code completion and automatic casting of Datatypes
''' </summary>
Public Class S10_Slots_maramini
    ''' <summary>
    ''' Same pattern as S10_Slots_mara, but it reads S10_maramini's shared indices. Two wrappers
    ''' obtained from Slot() on the same record point at the same ic.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            ' Uses the same shared index as the typed mandt property. Slot().mandt and mandt
            ' therefore address one position in ic: the first returns it as a Slot, the second as
            ' a String.
            Return ic.SlotByIndex(S10_maramini.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_maramini.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property meins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_maramini.slotindex_meins)
        End Get
    End Property
    Public ReadOnly Property bstme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_maramini.slotindex_bstme)
        End Get
    End Property
    Public ReadOnly Property mfrpn As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_maramini.slotindex_mfrpn)
        End Get
    End Property
    Public ReadOnly Property bismt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_maramini.slotindex_bismt)
        End Get
    End Property
End Class

''' <summary>
''' Container for table mard.
''' Dialog-helper to access table mard
''' </summary>
Public Class S10_mard
    Inherits NormeLor.Any

    Public Sub New()
        ' Sets the table name for this container. As with maramini, the fourteen shared indices
        ' below stay at 0 until Initialize_slotindex is called.
        MyBase.S10classname = "mard"
    End Sub
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_werks As Integer
    Friend Shared slotindex_lgort As Integer
    ''' <summary>
    ''' labst, umlme, insme and retme are read as Decimal further down. The str-prefixed fields have
    ''' their own indices, are looked up under different names and are read as String, and nothing
    ''' in this class keeps the two sets in step.
    ''' </summary>
    Friend Shared slotindex_labst As Integer
    Friend Shared slotindex_umlme As Integer
    Friend Shared slotindex_insme As Integer
    Friend Shared slotindex_retme As Integer
    Friend Shared slotindex_meins As Integer
    Friend Shared slotindex_wname As Integer
    Friend Shared slotindex_lname As Integer
    Friend Shared slotindex_strlabst As Integer
    Friend Shared slotindex_strumlme As Integer
    Friend Shared slotindex_strinsme As Integer
    Friend Shared slotindex_strretme As Integer
    ''' <summary>
    ''' Fills all fourteen shared positions in one pass through ic. It has to run after ic is
    ''' available on the base, because every lookup goes through it, and running it again simply
    ''' overwrites the shared values.
    ''' </summary>
    Public Shadows Sub Initialize_slotindex()
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_werks = ic.IndexByName("werks")
        slotindex_lgort = ic.IndexByName("lgort")
        slotindex_labst = ic.IndexByName("labst")
        slotindex_umlme = ic.IndexByName("umlme")
        slotindex_insme = ic.IndexByName("insme")
        slotindex_retme = ic.IndexByName("retme")
        slotindex_meins = ic.IndexByName("meins")
        slotindex_wname = ic.IndexByName("wname")
        slotindex_lname = ic.IndexByName("lname")
        slotindex_strlabst = ic.IndexByName("strlabst")
        slotindex_strumlme = ic.IndexByName("strumlme")
        slotindex_strinsme = ic.IndexByName("strinsme")
        slotindex_strretme = ic.IndexByName("strretme")
    End Sub

    Public Property matnr() As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property werks() As String
        Get
            Return ic.StringByIndex(slotindex_werks)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_werks) = value
        End Set
    End Property
    Public Property lgort() As String
        Get
            Return ic.StringByIndex(slotindex_lgort)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgort) = value
        End Set
    End Property
    Public Property labst() As Decimal
        Get
            ' Decimal access through DecimalByIndex. Before Initialize_slotindex runs,
            ' slotindex_labst is 0, so this calls DecimalByIndex(0), the same position the String
            ' property matnr would read at that point.
            Return ic.DecimalByIndex(slotindex_labst)
        End Get
        Set(ByVal value As Decimal)
            ' Writes the Decimal into ic at the cached position. The String property strlabst uses
            ' a separate index, so this setter does not write strlabst in this class.
            ic.DecimalByIndex(slotindex_labst) = value
        End Set
    End Property
    Public Property umlme() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_umlme)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_umlme) = value
        End Set
    End Property
    Public Property insme() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_insme)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_insme) = value
        End Set
    End Property
    Public Property retme() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_retme)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_retme) = value
        End Set
    End Property
    ''' <summary>
    ''' meins also exists on S10_maramini, but each class keeps its own shared index. The two can
    ''' differ when the tables order their fields differently.
    ''' </summary>
    Public Property meins() As String
        Get
            Return ic.StringByIndex(slotindex_meins)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meins) = value
        End Set
    End Property
    Public Property wname() As String
        Get
            Return ic.StringByIndex(slotindex_wname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_wname) = value
        End Set
    End Property
    Public Property lname() As String
        Get
            Return ic.StringByIndex(slotindex_lname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lname) = value
        End Set
    End Property
    Public Property strlabst() As String
        Get
            ' String counterpart of labst, read from its own position. Reading or writing it goes
            ' through StringByIndex only, with no link to the Decimal value in this class.
            Return ic.StringByIndex(slotindex_strlabst)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_strlabst) = value
        End Set
    End Property
    Public Property strumlme() As String
        Get
            Return ic.StringByIndex(slotindex_strumlme)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_strumlme) = value
        End Set
    End Property
    Public Property strinsme() As String
        Get
            Return ic.StringByIndex(slotindex_strinsme)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_strinsme) = value
        End Set
    End Property
    Public Property strretme() As String
        Get
            Return ic.StringByIndex(slotindex_strretme)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_strretme) = value
        End Set
    End Property

    ''' <summary>
    ''' Returns a fresh S10_Slots_mard over the same ic. A new wrapper is built on every call, and
    ''' it reads the shared indices at the time each property is used, not at the time Slot() is
    ''' called.
    ''' </summary>
    Public Shadows Function Slot() As S10_Slots_mard
        Return New S10_Slots_mard(ic)
    End Function
End Class

''' <summary>
''' Class to help with code completion and automatic casting of Datatypes
''' Dialog-helper to access table mard
''' </summary>
Public Class S10_Slots_mard
    ''' <summary>
    ''' Public field, like the other slot wrappers. It is set once by the constructor below and can
    ''' be reassigned by any caller.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property werks As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_werks)
        End Get
    End Property
    Public ReadOnly Property lgort As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_lgort)
        End Get
    End Property
    ''' <summary>
    ''' Hands back the slot for labst without the Decimal conversion that S10_mard.labst applies,
    ''' through the same shared index.
    ''' </summary>
    Public ReadOnly Property labst As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_labst)
        End Get
    End Property
    Public ReadOnly Property umlme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_umlme)
        End Get
    End Property
    Public ReadOnly Property insme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_insme)
        End Get
    End Property
    Public ReadOnly Property retme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_retme)
        End Get
    End Property
    Public ReadOnly Property meins As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_meins)
        End Get
    End Property
    Public ReadOnly Property wname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_wname)
        End Get
    End Property
    Public ReadOnly Property lname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_lname)
        End Get
    End Property
    ''' <summary>
    ''' strlabst's slot comes from its own shared index, so it is a different position from labst's
    ''' unless IndexByName returned equal values for both names.
    ''' </summary>
    Public ReadOnly Property strlabst As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_strlabst)
        End Get
    End Property
    Public ReadOnly Property strumlme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_strumlme)
        End Get
    End Property
    Public ReadOnly Property strinsme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_strinsme)
        End Get
    End Property
    Public ReadOnly Property strretme As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_mard.slotindex_strretme)
        End Get
    End Property
End Class

''' <summary>
''' Container for table marm.
''' </summary>
Public Class S10_marm
    Inherits NormeLor.Any

    Public Sub New()
        ' Names the table for the base class. The five marm indices below start at 0, like those
        ' of the other containers.
        MyBase.S10classname = "marm"
    End Sub
    Friend Shared slotindex_mandt As Integer
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_meinh As Integer
    Friend Shared slotindex_umrez As Integer
    Friend Shared slotindex_umren As Integer
    ''' <summary>
    ''' Looks up the five marm field positions on ic. Since the fields are shared, calling this on
    ''' one marm record fixes the indices for every marm instance and for S10_Slots_marm.
    ''' </summary>
    Public Shadows Sub Initialize_slotindex()
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_meinh = ic.IndexByName("meinh")
        slotindex_umrez = ic.IndexByName("umrez")
        slotindex_umren = ic.IndexByName("umren")
    End Sub

    Public Property mandt() As String
        Get
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property
    Public Property matnr() As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property
    Public Property meinh() As String
        Get
            Return ic.StringByIndex(slotindex_meinh)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_meinh) = value
        End Set
    End Property
    ''' <summary>
    ''' umrez and umren are both Decimal. For example, if IndexByName returned 3 and 4 for them,
    ''' umrez reads DecimalByIndex(3) and umren reads DecimalByIndex(4). This class does no
    ''' arithmetic with the pair.
    ''' </summary>
    Public Property umrez() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_umrez)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_umrez) = value
        End Set
    End Property
    Public Property umren() As Decimal
        Get
            Return ic.DecimalByIndex(slotindex_umren)
        End Get
        Set(ByVal value As Decimal)
            ic.DecimalByIndex(slotindex_umren) = value
        End Set
    End Property
    ''' <summary>
    ''' Shadows the base Slot and wraps the same ic in an S10_Slots_marm, which reads the shared
    ''' marm indices.
    ''' </summary>
    Public Shadows Function Slot() As S10_Slots_marm
        Return New S10_Slots_marm(ic)
    End Function
End Class

''' <summary>
''' Class to help with code completion and automatic casting of Datatypes
''' </summary>
Public Class S10_Slots_marm
    ''' <summary>
    ''' Holds the record whose slots are returned. A Nothing value here makes each property below
    ''' throw when it calls SlotByIndex.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property mandt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_marm.slotindex_mandt)
        End Get
    End Property
    Public ReadOnly Property matnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_marm.slotindex_matnr)
        End Get
    End Property
    Public ReadOnly Property meinh As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_marm.slotindex_meinh)
        End Get
    End Property
    ''' <summary>
    ''' Returns umrez's slot through the same shared index that S10_marm.umrez uses for its Decimal
    ''' value.
    ''' </summary>
    Public ReadOnly Property umrez As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_marm.slotindex_umrez)
        End Get
    End Property
    Public ReadOnly Property umren As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_marm.slotindex_umren)
        End Get
    End Property
End Class
