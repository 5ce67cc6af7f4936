Imports NormeLor

''' <summary>
''' Typed view over framework class "mara". It holds string fields, including those named *_html,
''' plus two Date fields and three integer change counters. It also has one object slot and six
''' folders.
''' </summary>
Public Class S10_mara
    Inherits Any

    ''' <summary>
    ''' The constructor only records the class name on the base and resolves no slot indexes. A new
    ''' instance therefore still sees every index at 0 until Initialize_slotindex has been called on
    ''' some instance. Because the indexes are Shared, one call on any instance serves later
    ''' instances too. That holds only while each instance's ic lays out "mara" the same way, since
    ''' an index found on one ic is reused against another.
    ''' </summary>
    Sub New()
        ' The name set here is the bare class name, without the S10_ prefix.
        MyBase.S10classname = "mara"
    End Sub

    ''' <summary>
    ''' There are 52 Shared indexes, shared by all instances of this class and separate from the
    ''' same-named ones in other wrappers. Each stays 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_mandt As Integer
    ''' <summary>
    ''' Each field holds a position, not a value; the value itself lives in ic and is reached
    ''' through the matching property below. The text after slotindex_ is the same string passed to
    ''' IndexByName and the same name as the property. Searching for one name should therefore find
    ''' exactly three places: this field, its lookup and its property.
    ''' </summary>
    Friend Shared slotindex_matnr As Integer
    Friend Shared slotindex_mtart As Integer
    Friend Shared slotindex_mbrsh As Integer
    Friend Shared slotindex_matkl As Integer
    Friend Shared slotindex_meins As Integer
    Friend Shared slotindex_bstme As Integer
    Friend Shared slotindex_gewei As Integer
    Friend Shared slotindex_voleh As Integer
    Friend Shared slotindex_begru As Integer
    Friend Shared slotindex_mfrpn As Integer
    Friend Shared slotindex_bismt As Integer
    Friend Shared slotindex_mtarttext As Integer
    Friend Shared slotindex_matkltext As Integer
    Friend Shared slotindex_charbrgew As Integer
    Friend Shared slotindex_charntgew As Integer
    Friend Shared slotindex_charvolum As Integer
    Friend Shared slotindex_spart As Integer
    Friend Shared slotindex_maktx As Integer
    Friend Shared slotindex_imagehtml As Integer
    Friend Shared slotindex_availability_html As Integer
    Friend Shared slotindex_charaumng As Integer
    Friend Shared slotindex_mvkebonu As Integer
    Friend Shared slotindex_tvbotvtext As Integer
    Friend Shared slotindex_mvkeprovg As Integer
    Friend Shared slotindex_tvprtvtext As Integer
    Friend Shared slotindex_vbapnetwr As Integer
    Friend Shared slotindex_rv45aetdat As Integer
    Friend Shared slotindex_vbakwaerk As Integer
    Friend Shared slotindex_vbkdprsdt As Integer
    Friend Shared slotindex_quantity As Integer
    Friend Shared slotindex_deliverydate As Integer
    Friend Shared slotindex_pricedate As Integer
    Friend Shared slotindex_date_delivery As Integer
    Friend Shared slotindex_date_price As Integer
    Friend Shared slotindex_changelevel As Integer
    Friend Shared slotindex_availability_changelevel As Integer
    Friend Shared slotindex_texts_html As Integer
    Friend Shared slotindex_texts_changelevel As Integer
    Friend Shared slotindex_materialaddon1 As Integer
    Friend Shared slotindex_materialaddon2 As Integer
    Friend Shared slotindex_materialaddon3 As Integer
    Friend Shared slotindex_materialaddon4 As Integer
    Friend Shared slotindex_materialbuttons1 As Integer
    Friend Shared slotindex_materialbuttons2 As Integer
    Friend Shared slotindex_mys10cis As Integer
    Friend Shared slotindex_rfcmessages As Integer
    Friend Shared slotindex_material_input As Integer
    Friend Shared slotindex_material_output As Integer
    Friend Shared slotindex_conditions As Integer
    Friend Shared slotindex_schedules As Integer
    Friend Shared slotindex_plants As Integer


    ''' <summary>
    ''' Must run before any property or Slot() access. Every slot declared above needs a matching
    ''' lookup here, or its index stays 0. The strings must match exactly, since nothing checks them
    ''' at compile time.
    ''' </summary>
    Sub Initialize_slotindex()
        ' Initialize_slotindex is an instance method, but every assignment here writes a Shared
        ' field, so one call changes the indexes used by every instance at once. Calling it again
        ' overwrites each field with the result of looking the name up on this instance's ic. Each
        ' line uses only its own name, so reordering, adding or removing a line does not shift any
        ' other index.
        slotindex_mandt = ic.IndexByName("mandt")
        slotindex_matnr = ic.IndexByName("matnr")
        slotindex_mtart = ic.IndexByName("mtart")
        slotindex_mbrsh = ic.IndexByName("mbrsh")
        slotindex_matkl = ic.IndexByName("matkl")
        slotindex_meins = ic.IndexByName("meins")
        slotindex_bstme = ic.IndexByName("bstme")
        slotindex_gewei = ic.IndexByName("gewei")
        slotindex_voleh = ic.IndexByName("voleh")
        slotindex_begru = ic.IndexByName("begru")
        slotindex_mfrpn = ic.IndexByName("mfrpn")
        slotindex_bismt = ic.IndexByName("bismt")
        slotindex_mtarttext = ic.IndexByName("mtarttext")
        slotindex_matkltext = ic.IndexByName("matkltext")
        slotindex_charbrgew = ic.IndexByName("charbrgew")
        slotindex_charntgew = ic.IndexByName("charntgew")
        slotindex_charvolum = ic.IndexByName("charvolum")
        slotindex_spart = ic.IndexByName("spart")
        slotindex_maktx = ic.IndexByName("maktx")
        ' imagehtml has no underscore, unlike availability_html and texts_html. The string here is
        ' sent to IndexByName exactly as written, so changing its spelling here without matching
        ' the framework name sends a different name.
        slotindex_imagehtml = ic.IndexByName("imagehtml")
        slotindex_availability_html = ic.IndexByName("availability_html")
        slotindex_charaumng = ic.IndexByName("charaumng")
        slotindex_mvkebonu = ic.IndexByName("mvkebonu")
        slotindex_tvbotvtext = ic.IndexByName("tvbotvtext")
        slotindex_mvkeprovg = ic.IndexByName("mvkeprovg")
        slotindex_tvprtvtext = ic.IndexByName("tvprtvtext")
        slotindex_vbapnetwr = ic.IndexByName("vbapnetwr")
        slotindex_rv45aetdat = ic.IndexByName("rv45aetdat")
        slotindex_vbakwaerk = ic.IndexByName("vbakwaerk")
        slotindex_vbkdprsdt = ic.IndexByName("vbkdprsdt")
        slotindex_quantity = ic.IndexByName("quantity")
        slotindex_deliverydate = ic.IndexByName("deliverydate")
        slotindex_pricedate = ic.IndexByName("pricedate")
        slotindex_date_delivery = ic.IndexByName("date_delivery")
        slotindex_date_price = ic.IndexByName("date_price")
        slotindex_changelevel = ic.IndexByName("changelevel")
        slotindex_availability_changelevel = ic.IndexByName("availability_changelevel")
        slotindex_texts_html = ic.IndexByName("texts_html")
        slotindex_texts_changelevel = ic.IndexByName("texts_changelevel")
        slotindex_materialaddon1 = ic.IndexByName("materialaddon1")
        slotindex_materialaddon2 = ic.IndexByName("materialaddon2")
        slotindex_materialaddon3 = ic.IndexByName("materialaddon3")
        slotindex_materialaddon4 = ic.IndexByName("materialaddon4")
        slotindex_materialbuttons1 = ic.IndexByName("materialbuttons1")
        slotindex_materialbuttons2 = ic.IndexByName("materialbuttons2")
        ' mys10cis is looked up exactly like the string slots. The kind of value a slot carries is
        ' chosen only by which ByIndex accessor its property calls, not by anything in this
        ' method.
        slotindex_mys10cis = ic.IndexByName("mys10cis")
        slotindex_rfcmessages = ic.IndexByName("rfcmessages")
        slotindex_material_input = ic.IndexByName("material_input")
        slotindex_material_output = ic.IndexByName("material_output")
        slotindex_conditions = ic.IndexByName("conditions")
        slotindex_schedules = ic.IndexByName("schedules")
        ' A new slot needs three edits that nothing links: a Shared field above, a lookup line
        ' here and a property below. Leaving out the lookup still compiles, and the property then
        ' uses index 0.
        slotindex_plants = ic.IndexByName("plants")
    End Sub


    ''' <summary>
    ''' Every scalar property follows the same pattern. The getter passes the Shared index to a
    ''' typed accessor on ic and returns the result, and the setter writes through the same accessor
    ''' with the same index. No value is cached in this class, so each read goes back to ic and
    ''' reflects changes made to that slot elsewhere through ic.
    ''' </summary>
    Public Property mandt As String
        Get
            ' Nothing in this getter checks the index. Before Initialize_slotindex runs,
            ' slotindex_mandt is 0 and this reads whatever slot index 0 addresses. Every other
            ' unresolved property would read that same slot, so early reads of mandt and matnr,
            ' for example, would address one slot instead of two.
            Return ic.StringByIndex(slotindex_mandt)
        End Get
        Set(value As String)
            ' The value is forwarded unchanged, including Nothing or an empty string. Any
            ' trimming, length limit or validation does not happen in this class.
            ic.StringByIndex(slotindex_mandt) = value
        End Set
    End Property


    Public Property matnr As String
        Get
            Return ic.StringByIndex(slotindex_matnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matnr) = value
        End Set
    End Property


    Public Property mtart As String
        Get
            Return ic.StringByIndex(slotindex_mtart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mtart) = value
        End Set
    End Property


    Public Property mbrsh As String
        Get
            Return ic.StringByIndex(slotindex_mbrsh)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mbrsh) = value
        End Set
    End Property


    Public Property matkl As String
        Get
            Return ic.StringByIndex(slotindex_matkl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matkl) = value
        End Set
    End Property


    Public Property meins As String
        Get
            Return ic.StringByIndex(slotindex_meins)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_meins) = value
        End Set
    End Property


    Public Property bstme As String
        Get
            Return ic.StringByIndex(slotindex_bstme)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bstme) = value
        End Set
    End Property


    Public Property gewei As String
        Get
            Return ic.StringByIndex(slotindex_gewei)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_gewei) = value
        End Set
    End Property


    Public Property voleh As String
        Get
            Return ic.StringByIndex(slotindex_voleh)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_voleh) = value
        End Set
    End Property


    Public Property begru As String
        Get
            Return ic.StringByIndex(slotindex_begru)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_begru) = value
        End Set
    End Property


    Public Property mfrpn As String
        Get
            Return ic.StringByIndex(slotindex_mfrpn)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mfrpn) = value
        End Set
    End Property


    Public Property bismt As String
        Get
            Return ic.StringByIndex(slotindex_bismt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_bismt) = value
        End Set
    End Property


    ''' <summary>
    ''' mtarttext is a slot of its own next to mtart. Setting either one never updates the other, so
    ''' a caller that changes a code-like field must also set its text field if both are read later.
    ''' </summary>
    Public Property mtarttext As String
        Get
            Return ic.StringByIndex(slotindex_mtarttext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mtarttext) = value
        End Set
    End Property


    Public Property matkltext As String
        Get
            Return ic.StringByIndex(slotindex_matkltext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_matkltext) = value
        End Set
    End Property


    Public Property charbrgew As String
        Get
            Return ic.StringByIndex(slotindex_charbrgew)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_charbrgew) = value
        End Set
    End Property


    Public Property charntgew As String
        Get
            Return ic.StringByIndex(slotindex_charntgew)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_charntgew) = value
        End Set
    End Property


    Public Property charvolum As String
        Get
            Return ic.StringByIndex(slotindex_charvolum)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_charvolum) = value
        End Set
    End Property


    Public Property spart As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property


    Public Property maktx As String
        Get
            Return ic.StringByIndex(slotindex_maktx)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_maktx) = value
        End Set
    End Property


    ''' <summary>
    ''' Like the other *_html properties, this is a plain string slot. Nothing in this wrapper
    ''' escapes, checks or builds markup, so the text is handed to ic exactly as assigned.
    ''' </summary>
    Public Property imagehtml As String
        Get
            Return ic.StringByIndex(slotindex_imagehtml)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_imagehtml) = value
        End Set
    End Property


    Public Property availability_html As String
        Get
            ' availability_html and availability_changelevel are separate slots. Writing this
            ' string does not change the counter, so any link between the two must be kept by the
            ' caller.
            Return ic.StringByIndex(slotindex_availability_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_availability_html) = value
        End Set
    End Property


    Public Property charaumng As String
        Get
            Return ic.StringByIndex(slotindex_charaumng)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_charaumng) = value
        End Set
    End Property


    Public Property mvkebonu As String
        Get
            Return ic.StringByIndex(slotindex_mvkebonu)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mvkebonu) = value
        End Set
    End Property


    Public Property tvbotvtext As String
        Get
            Return ic.StringByIndex(slotindex_tvbotvtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tvbotvtext) = value
        End Set
    End Property


    Public Property mvkeprovg As String
        Get
            Return ic.StringByIndex(slotindex_mvkeprovg)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_mvkeprovg) = value
        End Set
    End Property


    Public Property tvprtvtext As String
        Get
            Return ic.StringByIndex(slotindex_tvprtvtext)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_tvprtvtext) = value
        End Set
    End Property


    ''' <summary>
    ''' This is held as a string, and so are quantity, rv45aetdat and vbkdprsdt. No numeric or date
    ''' parsing happens in this wrapper, so callers parse and format these values themselves.
    ''' </summary>
    Public Property vbapnetwr As String
        Get
            ' Example: assigning "12.50" passes the text "12.50" to StringByIndex, and no
            ' conversion to a number happens here. Decimal separators and culture rules are
            ' whatever the caller used when it built the string.
            Return ic.StringByIndex(slotindex_vbapnetwr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbapnetwr) = value
        End Set
    End Property


    Public Property rv45aetdat As String
        Get
            Return ic.StringByIndex(slotindex_rv45aetdat)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_rv45aetdat) = value
        End Set
    End Property


    Public Property vbakwaerk As String
        Get
            Return ic.StringByIndex(slotindex_vbakwaerk)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbakwaerk) = value
        End Set
    End Property


    Public Property vbkdprsdt As String
        Get
            Return ic.StringByIndex(slotindex_vbkdprsdt)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_vbkdprsdt) = value
        End Set
    End Property


    Public Property quantity As String
        Get
            Return ic.StringByIndex(slotindex_quantity)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_quantity) = value
        End Set
    End Property


    ''' <summary>
    ''' deliverydate and pricedate are string slots, separate from the Date slots date_delivery and
    ''' date_price. Writing one leaves the other untouched, so code that reads both must set both.
    ''' </summary>
    Public Property deliverydate As String
        Get
            ' The getter reads only the string slot for "deliverydate". After setting
            ' date_delivery alone, this property still returns whatever text was stored before.
            Return ic.StringByIndex(slotindex_deliverydate)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_deliverydate) = value
        End Set
    End Property


    Public Property pricedate As String
        Get
            Return ic.StringByIndex(slotindex_pricedate)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_pricedate) = value
        End Set
    End Property


    ''' <summary>
    ''' This is a Date slot, distinct from the string slot deliverydate.
    ''' </summary>
    Public Property date_delivery As Date
        Get
            ' This goes through DateByIndex rather than StringByIndex, so the value is not
            ' converted from or to text in this class. Date is a value type, so this property
            ' never yields a null reference. Code that needs an unset marker must compare against
            ' a Date value it chooses.
            Return ic.DateByIndex(slotindex_date_delivery)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_date_delivery) = value
        End Set
    End Property


    Public Property date_price As Date
        Get
            ' date_price mirrors date_delivery, with its own index and the same DateByIndex
            ' accessor. It is independent of the string slot pricedate.
            Return ic.DateByIndex(slotindex_date_price)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_date_price) = value
        End Set
    End Property


    ''' <summary>
    ''' changelevel, availability_changelevel and texts_changelevel are independent integer slots.
    ''' Writing one does not touch the others.
    ''' </summary>
    Public Property changelevel As Integer
        Get
            ' A caller writing changelevel += 1 performs one IntegerByIndex read and one separate
            ' write, both with slotindex_changelevel. Starting from 2147483647, the addition
            ' overflows. Visual Basic raises an OverflowException for that when integer overflow
            ' checks are on, which is its default.
            Return ic.IntegerByIndex(slotindex_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_changelevel) = value
        End Set
    End Property


    Public Property availability_changelevel As Integer
        Get
            Return ic.IntegerByIndex(slotindex_availability_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_availability_changelevel) = value
        End Set
    End Property


    Public Property texts_html As String
        Get
            ' Setting texts_html leaves texts_changelevel as it was. Code that reads the counter
            ' to detect new text depends on the caller also setting the counter.
            Return ic.StringByIndex(slotindex_texts_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_texts_html) = value
        End Set
    End Property


    Public Property texts_changelevel As Integer
        Get
            ' This is read with IntegerByIndex, so it comes back as a number, unlike the string
            ' slots quantity and vbapnetwr, which are never parsed here.
            Return ic.IntegerByIndex(slotindex_texts_changelevel)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_texts_changelevel) = value
        End Set
    End Property


    ''' <summary>
    ''' materialaddon1 to materialaddon4 and materialbuttons1 and materialbuttons2 are independent
    ''' string slots. Nothing in the code ties their numbering to any order.
    ''' </summary>
    Public Property materialaddon1 As String
        Get
            ' Each of these six properties uses its own Shared index. Filling materialaddon2
            ' therefore does not require materialaddon1 to be set, and an empty one does not
            ' affect its neighbours.
            Return ic.StringByIndex(slotindex_materialaddon1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_materialaddon1) = value
        End Set
    End Property


    Public Property materialaddon2 As String
        Get
            Return ic.StringByIndex(slotindex_materialaddon2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_materialaddon2) = value
        End Set
    End Property


    Public Property materialaddon3 As String
        Get
            Return ic.StringByIndex(slotindex_materialaddon3)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_materialaddon3) = value
        End Set
    End Property


    Public Property materialaddon4 As String
        Get
            Return ic.StringByIndex(slotindex_materialaddon4)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_materialaddon4) = value
        End Set
    End Property


    Public Property materialbuttons1 As String
        Get
            Return ic.StringByIndex(slotindex_materialbuttons1)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_materialbuttons1) = value
        End Set
    End Property


    Public Property materialbuttons2 As String
        Get
            Return ic.StringByIndex(slotindex_materialbuttons2)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_materialbuttons2) = value
        End Set
    End Property


    ''' <summary>
    ''' This is the only object-valued slot in the class. Unlike the folders, it has a setter, so
    ''' the referenced object can be replaced.
    ''' </summary>
    Public Property mys10cis As veltemex
        Get
            ' The getter hands back whatever ic's ObjectByIndex returns at this index, typed as
            ' veltemex. The setter passes the given reference to ic without checking it, so
            ' assigning Nothing is forwarded as well.
            Return ic.ObjectByIndex(slotindex_mys10cis)
        End Get
        Set(value As veltemex)
            ic.ObjectByIndex(slotindex_mys10cis) = value
        End Set
    End Property


    ''' <summary>
    ''' The six folders from here on are read-only. Their references can't be replaced through this
    ''' wrapper.
    ''' </summary>
    Public ReadOnly Property rfcmessages As Folder
        Get
            ' Each call asks ic for the folder at the stored index, and the wrapper keeps no
            ' reference of its own. Read-only covers only replacing the reference through this
            ' property. The returned folder can still be used as its own type allows.
            Return ic.FolderByIndex(slotindex_rfcmessages)
        End Get
    End Property


    Public ReadOnly Property material_input As Folder
        Get
            ' material_input and material_output are fetched by separate indexes. Nothing here
            ' copies items from one folder to the other.
            Return ic.FolderByIndex(slotindex_material_input)
        End Get
    End Property


    Public ReadOnly Property material_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_material_output)
        End Get
    End Property


    Public ReadOnly Property conditions As Folder
        Get
            Return ic.FolderByIndex(slotindex_conditions)
        End Get
    End Property


    Public ReadOnly Property schedules As Folder
        Get
            Return ic.FolderByIndex(slotindex_schedules)
        End Get
    End Property


    Public ReadOnly Property plants As Folder
        Get
            ' plants is the last folder. Like the others, it depends on slotindex_plants having
            ' been set by Initialize_slotindex before the first read.
            Return ic.FolderByIndex(slotindex_plants)
        End Get
    End Property


    ''' <summary>
    ''' Returns a new wrapper on each call over the same ic, relying on the Shared indexes above.
    ''' </summary>
    Function Slot() As S10_Slots_mara
        ' ic is read at the moment of the call and passed to the new object. Two calls return
        ' different objects even over the same ic, so comparing them with Is gives False. A loop
        ' can keep one result instead of calling Slot() on each pass.
        Return New S10_Slots_mara(ic)
    End Function
End Class
