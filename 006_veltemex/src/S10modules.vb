' Gives generic NormeLor objects typed views, one class per object class name, so code can read
' and write named fields as ordinary VB properties. Each class looks up its field names once in
' Initialize_slotindex and caches the resulting positions in Shared fields. From then on, every
' getter and setter reaches ic by position, not by name. A Slot() call returns a companion
' S10_Slots_ object over the same ic, which hands out NormeLor.Slot objects instead of values.
' Initialize_slotindex has to run before any property or slot accessor is used, because until then
' every cached position is the Integer default of 0.
Option Strict Off
Option Explicit On

Imports System
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Linq
Imports System.Web.Script.Serialization

''' <summary>
''' Typed view of objects whose class name is mycustomer. All properties forward to the ic object
''' inherited from NormeLor.Any, so the values live in ic. The class declares no instance fields of
''' its own, only the Shared positions below.
''' </summary>
Public Class S10_mycustomer
Inherits NormeLor.Any

''' <summary>
''' Each slotindex_ field caches the position of one named field. Because the fields are Shared, one
''' value serves every instance, so positions resolved from one ic are applied to every other ic.
''' All mycustomer objects must therefore use the same layout for these names. Friend access lets
''' S10_Slots_mycustomer read them.
''' </summary>
Friend Shared slotindex_kunnr As Integer
Friend Shared slotindex_land1 As Integer
Friend Shared slotindex_name1 As Integer
Friend Shared slotindex_name2 As Integer
Friend Shared slotindex_name3 As Integer
Friend Shared slotindex_pstlz As Integer
Friend Shared slotindex_ort01 As Integer
Friend Shared slotindex_stras As Integer
Friend Shared slotindex_regio As Integer
Friend Shared slotindex_klabc As Integer
Friend Shared slotindex_klabcsort As Integer
Friend Shared slotindex_kvgr1 As Integer
Friend Shared slotindex_kvgr2 As Integer
Friend Shared slotindex_kvgr3 As Integer
Friend Shared slotindex_kvgr4 As Integer
Friend Shared slotindex_kvgr5 As Integer
Friend Shared slotindex_land1text As Integer
Friend Shared slotindex_regiotext As Integer
Friend Shared slotindex_prevvisit1 As Integer
Friend Shared slotindex_prevvisit2 As Integer
Friend Shared slotindex_prevvisit3 As Integer
Friend Shared slotindex_nextvisit1 As Integer
Friend Shared slotindex_visitid1 As Integer
Friend Shared slotindex_visitid2 As Integer
Friend Shared slotindex_visitid3 As Integer
Friend Shared slotindex_visitid4 As Integer
''' <summary>
''' The _string positions are looked up separately from kunnr and the visit dates. Nothing in this
''' class derives one from the other.
''' </summary>
Friend Shared slotindex_kunnr_string As Integer
Friend Shared slotindex_prevvisit1_string As Integer
Friend Shared slotindex_prevvisit2_string As Integer
Friend Shared slotindex_prevvisit3_string As Integer
Friend Shared slotindex_nextvisit1_string As Integer
Friend Shared slotindex_revenue_size As Integer
Friend Shared slotindex_contacts_coefficient As Integer
Friend Shared slotindex_revenue_trend As Integer
Friend Shared slotindex_contacts As Integer
Friend Shared slotindex_revenue_position As Integer
Friend Shared slotindex_revenue As Integer
Friend Shared slotindex_revenue_12 As Integer
Friend Shared slotindex_revenue_24 As Integer
Friend Shared slotindex_revenue_36 As Integer
Friend Shared slotindex_revenue_target As Integer
Friend Shared slotindex_revenue_performance_integer As Integer
Friend Shared slotindex_revenue_performance As Integer
Friend Shared slotindex_contacts_performance As Integer
Friend Shared slotindex_complaints_performance As Integer
''' <summary>
''' prodrev is the only folder-valued field of this class. It is read through FolderByIndex and
''' never written through a setter.
''' </summary>
Friend Shared slotindex_prodrev As Integer
Friend Shared slotindex_revenue_performance_html As Integer
Friend Shared slotindex_contacts_performance_html As Integer
Friend Shared slotindex_complaints_performance_html As Integer
Friend Shared slotindex_abc_class_html As Integer
Friend Shared slotindex_complaints_count As Integer
Friend Shared slotindex_performance_position As Integer
Friend Shared slotindex_contacts_count As Integer

''' <summary>
''' Only records the class name in S10classname. It resolves no positions, so a new instance still
''' depends on Initialize_slotindex having run.
''' </summary>
Sub New()
  S10classname = "mycustomer"
End Sub

''' <summary>
''' Looks up each field name in ic and stores its position in the Shared fields. It reads ic, so it
''' must run on an instance whose ic is already set. Running it again overwrites the positions for
''' every instance, including existing S10_Slots_mycustomer wrappers, which read them at call time.
''' </summary>
Public Sub Initialize_slotindex()
     ' These strings must match the field names in ic exactly. Renaming a VB property does not
     ' change the name it is looked up by, and a typo only shows when the wrong position is used.
     slotindex_kunnr = ic.IndexByName("kunnr")
     slotindex_land1 = ic.IndexByName("land1")
     slotindex_name1 = ic.IndexByName("name1")
     slotindex_name2 = ic.IndexByName("name2")
     slotindex_name3 = ic.IndexByName("name3")
     slotindex_pstlz = ic.IndexByName("pstlz")
     slotindex_ort01 = ic.IndexByName("ort01")
     slotindex_stras = ic.IndexByName("stras")
     slotindex_regio = ic.IndexByName("regio")
     slotindex_klabc = ic.IndexByName("klabc")
     slotindex_klabcsort = ic.IndexByName("klabcsort")
     slotindex_kvgr1 = ic.IndexByName("kvgr1")
     slotindex_kvgr2 = ic.IndexByName("kvgr2")
     slotindex_kvgr3 = ic.IndexByName("kvgr3")
     slotindex_kvgr4 = ic.IndexByName("kvgr4")
     slotindex_kvgr5 = ic.IndexByName("kvgr5")
     slotindex_land1text = ic.IndexByName("land1text")
     slotindex_regiotext = ic.IndexByName("regiotext")
     slotindex_prevvisit1 = ic.IndexByName("prevvisit1")
     slotindex_prevvisit2 = ic.IndexByName("prevvisit2")
     slotindex_prevvisit3 = ic.IndexByName("prevvisit3")
     slotindex_nextvisit1 = ic.IndexByName("nextvisit1")
     slotindex_visitid1 = ic.IndexByName("visitid1")
     slotindex_visitid2 = ic.IndexByName("visitid2")
     slotindex_visitid3 = ic.IndexByName("visitid3")
     slotindex_visitid4 = ic.IndexByName("visitid4")
     ' The _string names are looked up as fields in their own right, not built from kunnr or the
     ' date field names.
     slotindex_kunnr_string = ic.IndexByName("kunnr_string")
     slotindex_prevvisit1_string = ic.IndexByName("prevvisit1_string")
     slotindex_prevvisit2_string = ic.IndexByName("prevvisit2_string")
     slotindex_prevvisit3_string = ic.IndexByName("prevvisit3_string")
     slotindex_nextvisit1_string = ic.IndexByName("nextvisit1_string")
     slotindex_revenue_size = ic.IndexByName("revenue_size")
     slotindex_contacts_coefficient = ic.IndexByName("contacts_coefficient")
     slotindex_revenue_trend = ic.IndexByName("revenue_trend")
     slotindex_contacts = ic.IndexByName("contacts")
     slotindex_revenue_position = ic.IndexByName("revenue_position")
     slotindex_revenue = ic.IndexByName("revenue")
     slotindex_revenue_12 = ic.IndexByName("revenue_12")
     slotindex_revenue_24 = ic.IndexByName("revenue_24")
     slotindex_revenue_36 = ic.IndexByName("revenue_36")
     slotindex_revenue_target = ic.IndexByName("revenue_target")
     slotindex_revenue_performance_integer = ic.IndexByName("revenue_performance_integer")
     slotindex_revenue_performance = ic.IndexByName("revenue_performance")
     slotindex_contacts_performance = ic.IndexByName("contacts_performance")
     slotindex_complaints_performance = ic.IndexByName("complaints_performance")
     ' prodrev is resolved the same way as the scalar fields. Only its accessor below differs,
     ' using FolderByIndex.
     slotindex_prodrev = ic.IndexByName("prodrev")
     slotindex_revenue_performance_html = ic.IndexByName("revenue_performance_html")
     slotindex_contacts_performance_html = ic.IndexByName("contacts_performance_html")
     slotindex_complaints_performance_html = ic.IndexByName("complaints_performance_html")
     slotindex_abc_class_html = ic.IndexByName("abc_class_html")
     slotindex_complaints_count = ic.IndexByName("complaints_count")
     slotindex_performance_position = ic.IndexByName("performance_position")
     slotindex_contacts_count = ic.IndexByName("contacts_count")
End Sub

''' <summary>
''' Each property below pairs its cached position with the ic accessor for its type, here
''' StringByIndex. Changing a property type means changing the accessor in both the getter and the
''' setter to match.
''' </summary>
Public Property kunnr As String
Get
     return ic.StringByIndex(slotindex_kunnr)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_kunnr) = value
End Set
End Property

Public Property land1 As String
Get
     return ic.StringByIndex(slotindex_land1)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_land1) = value
End Set
End Property

Public Property name1 As String
Get
     return ic.StringByIndex(slotindex_name1)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_name1) = value
End Set
End Property

Public Property name2 As String
Get
     return ic.StringByIndex(slotindex_name2)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_name2) = value
End Set
End Property

Public Property name3 As String
Get
     return ic.StringByIndex(slotindex_name3)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_name3) = value
End Set
End Property

Public Property pstlz As String
Get
     return ic.StringByIndex(slotindex_pstlz)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_pstlz) = value
End Set
End Property

Public Property ort01 As String
Get
     return ic.StringByIndex(slotindex_ort01)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_ort01) = value
End Set
End Property

Public Property stras As String
Get
     return ic.StringByIndex(slotindex_stras)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_stras) = value
End Set
End Property

Public Property regio As String
Get
     return ic.StringByIndex(slotindex_regio)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_regio) = value
End Set
End Property

Public Property klabc As String
Get
     return ic.StringByIndex(slotindex_klabc)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_klabc) = value
End Set
End Property

Public Property klabcsort As String
Get
     return ic.StringByIndex(slotindex_klabcsort)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_klabcsort) = value
End Set
End Property

Public Property kvgr1 As String
Get
     return ic.StringByIndex(slotindex_kvgr1)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_kvgr1) = value
End Set
End Property

Public Property kvgr2 As String
Get
     return ic.StringByIndex(slotindex_kvgr2)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_kvgr2) = value
End Set
End Property

Public Property kvgr3 As String
Get
     return ic.StringByIndex(slotindex_kvgr3)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_kvgr3) = value
End Set
End Property

Public Property kvgr4 As String
Get
     return ic.StringByIndex(slotindex_kvgr4)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_kvgr4) = value
End Set
End Property

Public Property kvgr5 As String
Get
     return ic.StringByIndex(slotindex_kvgr5)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_kvgr5) = value
End Set
End Property

Public Property land1text As String
Get
     return ic.StringByIndex(slotindex_land1text)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_land1text) = value
End Set
End Property

Public Property regiotext As String
Get
     return ic.StringByIndex(slotindex_regiotext)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_regiotext) = value
End Set
End Property

''' <summary>
''' Date fields go through DateByIndex. The matching prevvisit1_string is a separate String slot, so
''' setting this date does not update that text, and the reverse holds too.
''' </summary>
Public Property prevvisit1 As Date
Get
     return ic.DateByIndex(slotindex_prevvisit1)
End Get
Set(ByVal value As Date)
     ic.DateByIndex(slotindex_prevvisit1) = value
End Set
End Property

Public Property prevvisit2 As Date
Get
     return ic.DateByIndex(slotindex_prevvisit2)
End Get
Set(ByVal value As Date)
     ic.DateByIndex(slotindex_prevvisit2) = value
End Set
End Property

Public Property prevvisit3 As Date
Get
     return ic.DateByIndex(slotindex_prevvisit3)
End Get
Set(ByVal value As Date)
     ic.DateByIndex(slotindex_prevvisit3) = value
End Set
End Property

Public Property nextvisit1 As Date
Get
     return ic.DateByIndex(slotindex_nextvisit1)
End Get
Set(ByVal value As Date)
     ic.DateByIndex(slotindex_nextvisit1) = value
End Set
End Property

''' <summary>
''' visitid1 to visitid4 are plain strings. The class keeps no link between an id and any visit
''' date, so keeping them in step is up to the code that writes them.
''' </summary>
Public Property visitid1 As String
Get
     return ic.StringByIndex(slotindex_visitid1)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_visitid1) = value
End Set
End Property

Public Property visitid2 As String
Get
     return ic.StringByIndex(slotindex_visitid2)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_visitid2) = value
End Set
End Property

Public Property visitid3 As String
Get
     return ic.StringByIndex(slotindex_visitid3)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_visitid3) = value
End Set
End Property

Public Property visitid4 As String
Get
     return ic.StringByIndex(slotindex_visitid4)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_visitid4) = value
End Set
End Property

''' <summary>
''' A String slot of its own. Writing kunnr leaves it unchanged, so code that needs both to agree
''' must set both.
''' </summary>
Public Property kunnr_string As String
Get
     return ic.StringByIndex(slotindex_kunnr_string)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_kunnr_string) = value
End Set
End Property

Public Property prevvisit1_string As String
Get
     return ic.StringByIndex(slotindex_prevvisit1_string)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_prevvisit1_string) = value
End Set
End Property

Public Property prevvisit2_string As String
Get
     return ic.StringByIndex(slotindex_prevvisit2_string)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_prevvisit2_string) = value
End Set
End Property

Public Property prevvisit3_string As String
Get
     return ic.StringByIndex(slotindex_prevvisit3_string)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_prevvisit3_string) = value
End Set
End Property

Public Property nextvisit1_string As String
Get
     return ic.StringByIndex(slotindex_nextvisit1_string)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_nextvisit1_string) = value
End Set
End Property

''' <summary>
''' Double, read and written through DoubleByIndex. Under Strict Off, an Integer or Decimal assigned
''' here widens implicitly.
''' </summary>
Public Property revenue_size As Double
Get
     return ic.DoubleByIndex(slotindex_revenue_size)
End Get
Set(ByVal value As Double)
     ic.DoubleByIndex(slotindex_revenue_size) = value
End Set
End Property

Public Property contacts_coefficient As Double
Get
     return ic.DoubleByIndex(slotindex_contacts_coefficient)
End Get
Set(ByVal value As Double)
     ic.DoubleByIndex(slotindex_contacts_coefficient) = value
End Set
End Property

''' <summary>
''' Integer field read through IntegerByIndex. Its sign and range are whatever ic stores, since the
''' class applies no bounds.
''' </summary>
Public Property revenue_trend As Integer
Get
     return ic.IntegerByIndex(slotindex_revenue_trend)
End Get
Set(ByVal value As Integer)
     ic.IntegerByIndex(slotindex_revenue_trend) = value
End Set
End Property

''' <summary>
''' contacts and contacts_count are two separate Integer slots with separate positions. Nothing here
''' keeps them equal.
''' </summary>
Public Property contacts As Integer
Get
     return ic.IntegerByIndex(slotindex_contacts)
End Get
Set(ByVal value As Integer)
     ic.IntegerByIndex(slotindex_contacts) = value
End Set
End Property

Public Property revenue_position As Integer
Get
     return ic.IntegerByIndex(slotindex_revenue_position)
End Get
Set(ByVal value As Integer)
     ic.IntegerByIndex(slotindex_revenue_position) = value
End Set
End Property

''' <summary>
''' revenue is Double, while revenue_12, revenue_24, revenue_36 and revenue_target are Decimal. In
''' VB, an expression such as revenue_12 - revenue yields a Double. Under Strict Off, assigning that
''' result back to a Decimal property converts it implicitly.
''' </summary>
Public Property revenue As Double
Get
     return ic.DoubleByIndex(slotindex_revenue)
End Get
Set(ByVal value As Double)
     ic.DoubleByIndex(slotindex_revenue) = value
End Set
End Property

''' <summary>
''' Decimal field read through DecimalByIndex. A Double assigned here is converted implicitly, and a
''' value outside the Decimal range throws OverflowException before the setter runs.
''' </summary>
Public Property revenue_12 As Decimal
Get
     return ic.DecimalByIndex(slotindex_revenue_12)
End Get
Set(ByVal value As Decimal)
     ic.DecimalByIndex(slotindex_revenue_12) = value
End Set
End Property

Public Property revenue_24 As Decimal
Get
     return ic.DecimalByIndex(slotindex_revenue_24)
End Get
Set(ByVal value As Decimal)
     ic.DecimalByIndex(slotindex_revenue_24) = value
End Set
End Property

Public Property revenue_36 As Decimal
Get
     return ic.DecimalByIndex(slotindex_revenue_36)
End Get
Set(ByVal value As Decimal)
     ic.DecimalByIndex(slotindex_revenue_36) = value
End Set
End Property

Public Property revenue_target As Decimal
Get
     return ic.DecimalByIndex(slotindex_revenue_target)
End Get
Set(ByVal value As Decimal)
     ic.DecimalByIndex(slotindex_revenue_target) = value
End Set
End Property

''' <summary>
''' Under Strict Off, a Double assigned here is converted with banker's rounding: 1.5 becomes 2, 2.5
''' becomes 2 and 3.5 becomes 4. A value beyond the Integer range throws OverflowException.
''' </summary>
Public Property revenue_performance_integer As Integer
Get
     return ic.IntegerByIndex(slotindex_revenue_performance_integer)
End Get
Set(ByVal value As Integer)
     ic.IntegerByIndex(slotindex_revenue_performance_integer) = value
End Set
End Property

''' <summary>
''' The Double counterpart, stored apart from revenue_performance_integer. Setting one leaves the
''' other as it was, so callers that show both must write both.
''' </summary>
Public Property revenue_performance As Double
Get
     return ic.DoubleByIndex(slotindex_revenue_performance)
End Get
Set(ByVal value As Double)
     ic.DoubleByIndex(slotindex_revenue_performance) = value
End Set
End Property

Public Property contacts_performance As Double
Get
     return ic.DoubleByIndex(slotindex_contacts_performance)
End Get
Set(ByVal value As Double)
     ic.DoubleByIndex(slotindex_contacts_performance) = value
End Set
End Property

Public Property complaints_performance As Double
Get
     return ic.DoubleByIndex(slotindex_complaints_performance)
End Get
Set(ByVal value As Double)
     ic.DoubleByIndex(slotindex_complaints_performance) = value
End Set
End Property

''' <summary>
''' Has no setter, so callers cannot replace the folder through this class. Each read returns
''' whatever FolderByIndex gives for the cached position.
''' </summary>
Public ReadOnly Property prodrev As NormeLor.Folder
Get
     return ic.FolderByIndex(slotindex_prodrev)
End Get
End Property

''' <summary>
''' The _html fields are ordinary strings. This class does not build or alter their content; it
''' stores exactly what the caller assigns.
''' </summary>
Public Property revenue_performance_html As String
Get
     return ic.StringByIndex(slotindex_revenue_performance_html)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_revenue_performance_html) = value
End Set
End Property

Public Property contacts_performance_html As String
Get
     return ic.StringByIndex(slotindex_contacts_performance_html)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_contacts_performance_html) = value
End Set
End Property

Public Property complaints_performance_html As String
Get
     return ic.StringByIndex(slotindex_complaints_performance_html)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_complaints_performance_html) = value
End Set
End Property

''' <summary>
''' Kept apart from klabc and klabcsort. Writing either of those leaves this text untouched.
''' </summary>
Public Property abc_class_html As String
Get
     return ic.StringByIndex(slotindex_abc_class_html)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_abc_class_html) = value
End Set
End Property

Public Property complaints_count As Integer
Get
     return ic.IntegerByIndex(slotindex_complaints_count)
End Get
Set(ByVal value As Integer)
     ic.IntegerByIndex(slotindex_complaints_count) = value
End Set
End Property

''' <summary>
''' Double, whereas revenue_position is Integer. Comparing the two widens the Integer to Double
''' first.
''' </summary>
Public Property performance_position As Double
Get
     return ic.DoubleByIndex(slotindex_performance_position)
End Get
Set(ByVal value As Double)
     ic.DoubleByIndex(slotindex_performance_position) = value
End Set
End Property

''' <summary>
''' Last field of mycustomer. Its position is the last one looked up in Initialize_slotindex.
''' </summary>
Public Property contacts_count As Integer
Get
     return ic.IntegerByIndex(slotindex_contacts_count)
End Get
Set(ByVal value As Integer)
     ic.IntegerByIndex(slotindex_contacts_count) = value
End Set
End Property

''' <summary>
''' Shadows hides the base member of the same name only for callers typed as S10_mycustomer. Through
''' a reference typed as NormeLor.Any, the base member is reached instead. Each call builds a new
''' S10_Slots_mycustomer from this object's ic.
''' </summary>
Public Shadows Function Slot() As S10_Slots_mycustomer
    Return New S10_Slots_mycustomer(ic)
End Function
End Class

 ''' <summary>
 ''' Exposes each mycustomer field as a NormeLor.Slot object instead of a value. It holds only the
 ''' ic passed in and borrows its positions from S10_mycustomer. The slots it returns are therefore
 ''' the intended ones only after S10_mycustomer.Initialize_slotindex has run.
 ''' </summary>
 Public Class S10_Slots_mycustomer
    ''' <summary>
    ''' Public and assignable, so pointing it at another object redirects every accessor of this
    ''' wrapper. The positions stay those cached by S10_mycustomer.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' Stores the reference as given, without checking for Nothing. If ic is Nothing, the first
    ''' accessor call throws NullReferenceException when it calls SlotByIndex.
    ''' </summary>
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Each accessor reads the Shared position at call time, not when the wrapper was built. A
    ''' later Initialize_slotindex call therefore changes what an existing wrapper returns.
    ''' </summary>
    Public ReadOnly Property kunnr As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_kunnr)
    End Get
    End Property

    Public ReadOnly Property land1 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_land1)
    End Get
    End Property

    Public ReadOnly Property name1 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_name1)
    End Get
    End Property

    Public ReadOnly Property name2 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_name2)
    End Get
    End Property

    Public ReadOnly Property name3 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_name3)
    End Get
    End Property

    Public ReadOnly Property pstlz As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_pstlz)
    End Get
    End Property

    Public ReadOnly Property ort01 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_ort01)
    End Get
    End Property

    Public ReadOnly Property stras As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_stras)
    End Get
    End Property

    Public ReadOnly Property regio As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_regio)
    End Get
    End Property

    Public ReadOnly Property klabc As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_klabc)
    End Get
    End Property

    Public ReadOnly Property klabcsort As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_klabcsort)
    End Get
    End Property

    Public ReadOnly Property kvgr1 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_kvgr1)
    End Get
    End Property

    Public ReadOnly Property kvgr2 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_kvgr2)
    End Get
    End Property

    Public ReadOnly Property kvgr3 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_kvgr3)
    End Get
    End Property

    Public ReadOnly Property kvgr4 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_kvgr4)
    End Get
    End Property

    Public ReadOnly Property kvgr5 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_kvgr5)
    End Get
    End Property

    Public ReadOnly Property land1text As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_land1text)
    End Get
    End Property

    Public ReadOnly Property regiotext As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_regiotext)
    End Get
    End Property

    Public ReadOnly Property prevvisit1 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_prevvisit1)
    End Get
    End Property

    Public ReadOnly Property prevvisit2 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_prevvisit2)
    End Get
    End Property

    Public ReadOnly Property prevvisit3 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_prevvisit3)
    End Get
    End Property

    Public ReadOnly Property nextvisit1 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_nextvisit1)
    End Get
    End Property

    Public ReadOnly Property visitid1 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_visitid1)
    End Get
    End Property

    Public ReadOnly Property visitid2 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_visitid2)
    End Get
    End Property

    Public ReadOnly Property visitid3 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_visitid3)
    End Get
    End Property

    Public ReadOnly Property visitid4 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_visitid4)
    End Get
    End Property

    Public ReadOnly Property kunnr_string As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_kunnr_string)
    End Get
    End Property

    Public ReadOnly Property prevvisit1_string As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_prevvisit1_string)
    End Get
    End Property

    Public ReadOnly Property prevvisit2_string As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_prevvisit2_string)
    End Get
    End Property

    Public ReadOnly Property prevvisit3_string As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_prevvisit3_string)
    End Get
    End Property

    Public ReadOnly Property nextvisit1_string As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_nextvisit1_string)
    End Get
    End Property

    Public ReadOnly Property revenue_size As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_size)
    End Get
    End Property

    Public ReadOnly Property contacts_coefficient As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_contacts_coefficient)
    End Get
    End Property

    Public ReadOnly Property revenue_trend As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_trend)
    End Get
    End Property

    Public ReadOnly Property contacts As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_contacts)
    End Get
    End Property

    Public ReadOnly Property revenue_position As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_position)
    End Get
    End Property

    Public ReadOnly Property revenue As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue)
    End Get
    End Property

    Public ReadOnly Property revenue_12 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_12)
    End Get
    End Property

    Public ReadOnly Property revenue_24 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_24)
    End Get
    End Property

    Public ReadOnly Property revenue_36 As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_36)
    End Get
    End Property

    Public ReadOnly Property revenue_target As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_target)
    End Get
    End Property

    Public ReadOnly Property revenue_performance_integer As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_performance_integer)
    End Get
    End Property

    Public ReadOnly Property revenue_performance As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_performance)
    End Get
    End Property

    Public ReadOnly Property contacts_performance As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_contacts_performance)
    End Get
    End Property

    Public ReadOnly Property complaints_performance As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_complaints_performance)
    End Get
    End Property

    ''' <summary>
    ''' prodrev is read-only as a value on S10_mycustomer, but its slot is still exposed here like
    ''' any other field.
    ''' </summary>
    Public ReadOnly Property prodrev As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_prodrev)
    End Get
    End Property

    Public ReadOnly Property revenue_performance_html As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_revenue_performance_html)
    End Get
    End Property

    Public ReadOnly Property contacts_performance_html As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_contacts_performance_html)
    End Get
    End Property

    Public ReadOnly Property complaints_performance_html As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_complaints_performance_html)
    End Get
    End Property

    Public ReadOnly Property abc_class_html As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_abc_class_html)
    End Get
    End Property

    Public ReadOnly Property complaints_count As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_complaints_count)
    End Get
    End Property

    Public ReadOnly Property performance_position As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_performance_position)
    End Get
    End Property

    ''' <summary>
    ''' Last slot accessor. Like the others, it uses the Shared position from S10_mycustomer and the
    ''' ic stored in this wrapper.
    ''' </summary>
    Public ReadOnly Property contacts_count As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_mycustomer.slotindex_contacts_count)
    End Get
    End Property

End Class

''' <summary>
''' Same pattern as S10_mycustomer, for objects of class m_premv, with four string fields. Its
''' Shared positions are separate from those of every other class here.
''' </summary>
Public Class S10_m_premv
Inherits NormeLor.Any

''' <summary>
''' Shared across all m_premv instances and set only by Initialize_slotindex below. Friend access
''' lets S10_Slots_m_premv read them.
''' </summary>
Friend Shared slotindex_pernrkunnr As Integer
Friend Shared slotindex_ename As Integer
Friend Shared slotindex_email As Integer
Friend Shared slotindex_ename_unique As Integer

''' <summary>
''' Sets the class name only. Positions are still resolved by Initialize_slotindex.
''' </summary>
Sub New()
  S10classname = "m_premv"
End Sub

''' <summary>
''' Must run on an instance with ic set before any property or S10_Slots_m_premv accessor is used.
''' Until then all four positions are 0, so every accessor passes the same position to ic.
''' </summary>
Public Sub Initialize_slotindex()
     slotindex_pernrkunnr = ic.IndexByName("pernrkunnr")
     slotindex_ename = ic.IndexByName("ename")
     slotindex_email = ic.IndexByName("email")
     slotindex_ename_unique = ic.IndexByName("ename_unique")
End Sub

Public Property pernrkunnr As String
Get
     return ic.StringByIndex(slotindex_pernrkunnr)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_pernrkunnr) = value
End Set
End Property

Public Property ename As String
Get
     return ic.StringByIndex(slotindex_ename)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_ename) = value
End Set
End Property

Public Property email As String
Get
     return ic.StringByIndex(slotindex_email)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_email) = value
End Set
End Property

''' <summary>
''' Stored apart from ename. This class neither derives nor checks it, so any uniqueness depends on
''' the code that writes it.
''' </summary>
Public Property ename_unique As String
Get
     return ic.StringByIndex(slotindex_ename_unique)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_ename_unique) = value
End Set
End Property

''' <summary>
''' Each call builds a new wrapper over the same ic. Wrappers are not cached, so two calls give two
''' distinct objects that address the same fields.
''' </summary>
Public Shadows Function Slot() As S10_Slots_m_premv
    Return New S10_Slots_m_premv(ic)
End Function
End Class

 ''' <summary>
 ''' Companion wrapper for m_premv. It reads its positions from S10_m_premv, so its results follow
 ''' that class's Initialize_slotindex.
 ''' </summary>
 Public Class S10_Slots_m_premv
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ' Keeps the reference as passed. The wrapper and the S10_m_premv it came from share the
        ' same ic.
        ic = myic
    End Sub
    Public ReadOnly Property pernrkunnr As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_m_premv.slotindex_pernrkunnr)
    End Get
    End Property

    Public ReadOnly Property ename As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_m_premv.slotindex_ename)
    End Get
    End Property

    Public ReadOnly Property email As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_m_premv.slotindex_email)
    End Get
    End Property

    Public ReadOnly Property ename_unique As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_m_premv.slotindex_ename_unique)
    End Get
    End Property

End Class

''' <summary>
''' Typed view for objects of class offerconditions, with a single folder field and no settable
''' properties.
''' </summary>
Public Class S10_offerconditions
Inherits NormeLor.Any

Friend Shared slotindex_conditions As Integer

Sub New()
  S10classname = "offerconditions"
End Sub

''' <summary>
''' A single lookup. Whatever IndexByName returns for conditions is stored as it is and used by both
''' the folder property and the slot accessor.
''' </summary>
Public Sub Initialize_slotindex()
     slotindex_conditions = ic.IndexByName("conditions")
End Sub

''' <summary>
''' No setter. Each read fetches the folder from ic through FolderByIndex at the cached position.
''' </summary>
Public ReadOnly Property conditions As NormeLor.Folder
Get
     return ic.FolderByIndex(slotindex_conditions)
End Get
End Property

''' <summary>
''' Returns a fresh S10_Slots_offerconditions bound to this object's ic. Building it does not
''' resolve any position.
''' </summary>
Public Shadows Function Slot() As S10_Slots_offerconditions
    Return New S10_Slots_offerconditions(ic)
End Function
End Class

 ''' <summary>
 ''' Companion wrapper for offerconditions. Its single accessor depends on
 ''' S10_offerconditions.Initialize_slotindex having run.
 ''' </summary>
 Public Class S10_Slots_offerconditions
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property conditions As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_offerconditions.slotindex_conditions)
    End Get
    End Property

End Class

''' <summary>
''' Typed view for objects of class offerpartner: one folder, one string and one integer, each on
''' its own cached position.
''' </summary>
Public Class S10_offerpartner
Inherits NormeLor.Any

Friend Shared slotindex_partner As Integer
Friend Shared slotindex_outputhtml As Integer
Friend Shared slotindex_changelevel As Integer

Sub New()
  S10classname = "offerpartner"
End Sub

''' <summary>
''' Resolves all three positions in one pass and must run before any property or slot accessor. A
''' second call overwrites them for every offerpartner instance.
''' </summary>
Public Sub Initialize_slotindex()
     slotindex_partner = ic.IndexByName("partner")
     slotindex_outputhtml = ic.IndexByName("outputhtml")
     slotindex_changelevel = ic.IndexByName("changelevel")
End Sub

''' <summary>
''' Read-only folder. It has no setter and returns whatever FolderByIndex yields for the cached
''' position.
''' </summary>
Public ReadOnly Property partner As NormeLor.Folder
Get
     return ic.FolderByIndex(slotindex_partner)
End Get
End Property

''' <summary>
''' Stored as given. Nothing here builds it from partner or changelevel, so changing the partner
''' folder leaves this text as it was.
''' </summary>
Public Property outputhtml As String
Get
     return ic.StringByIndex(slotindex_outputhtml)
End Get
Set(ByVal value As String)
     ic.StringByIndex(slotindex_outputhtml) = value
End Set
End Property

''' <summary>
''' Plain Integer that this class never increments or checks. Under Strict Off, a Double such as 2.5
''' assigned here becomes 2 and 3.5 becomes 4.
''' </summary>
Public Property changelevel As Integer
Get
     return ic.IntegerByIndex(slotindex_changelevel)
End Get
Set(ByVal value As Integer)
     ic.IntegerByIndex(slotindex_changelevel) = value
End Set
End Property

''' <summary>
''' Builds a new S10_Slots_offerpartner over the same ic on every call. No wrapper is kept between
''' calls.
''' </summary>
Public Shadows Function Slot() As S10_Slots_offerpartner
    Return New S10_Slots_offerpartner(ic)
End Function
End Class

 ''' <summary>
 ''' Companion wrapper for offerpartner. It holds only ic and reads its positions from the Shared
 ''' fields of S10_offerpartner.
 ''' </summary>
 Public Class S10_Slots_offerpartner
    Public ic As NormeLor.SmaragdObject
    Public Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    ''' <summary>
    ''' Returns the slot of the partner folder, even though S10_offerpartner offers no setter for
    ''' that field.
    ''' </summary>
    Public ReadOnly Property partner As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_offerpartner.slotindex_partner)
    End Get
    End Property

    Public ReadOnly Property outputhtml As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_offerpartner.slotindex_outputhtml)
    End Get
    End Property

    ''' <summary>
    ''' Last accessor of this file. Like every other accessor, it looks up its position at call
    ''' time, so it follows the most recent Initialize_slotindex.
    ''' </summary>
    Public ReadOnly Property changelevel As NormeLor.Slot
    Get
         return ic.SlotByIndex(S10_offerpartner.slotindex_changelevel)
    End Get
    End Property

End Class
