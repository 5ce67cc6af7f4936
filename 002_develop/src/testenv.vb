' Gives typed access to the slots of a testenv object and, through S10_Slots_testenv, to the Slot
' objects behind them. Slot names are resolved to positions once by Initialize_slotindex into
' Shared fields, and every accessor in both classes then uses those positions on ic. The
' resolution must happen before any property is read or written. The properties are all String
' except the Boolean overwrite.
Imports NormeLor

Public Class S10_testenv : Inherits Any
    Sub New()
        S10classname = "testenv"
    End Sub
    ''' <summary>
    ''' Shared across all testenv instances and visible in the assembly so the wrapper class can use
    ''' them. Each stays 0 until Initialize_slotindex runs.
    ''' </summary>
    Friend Shared slotindex_systemname As integer
    Friend Shared slotindex_url As integer
    Friend Shared slotindex_scriptname As integer
    Friend Shared slotindex_scriptpath As integer
    Friend Shared slotindex_scripttext As integer
    Friend Shared slotindex_overwrite As integer
    Friend Shared slotindex_dropdown_scriptname As integer
    ''' <summary>
    ''' Resolves the seven slot names in one pass. If ic reports "scripttext" at position 4,
    ''' scripttext then calls ic.StringByIndex(4). A call from any instance replaces the values for
    ''' all instances.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_systemname = ic.IndexByName("systemname")
        slotindex_url = ic.IndexByName("url")
        slotindex_scriptname = ic.IndexByName("scriptname")
        slotindex_scriptpath = ic.IndexByName("scriptpath")
        slotindex_scripttext = ic.IndexByName("scripttext")
        slotindex_overwrite = ic.IndexByName("overwrite")
        slotindex_dropdown_scriptname = ic.IndexByName("dropdown_scriptname")
    End Sub
    Public Property systemname As String
        Get
            Return ic.StringByIndex(slotindex_systemname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_systemname) = value
        End Set
    End Property
    Public Property url As String
        Get
            Return ic.StringByIndex(slotindex_url)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_url) = value
        End Set
    End Property
    Public Property scriptname As String
        Get
            Return ic.StringByIndex(slotindex_scriptname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_scriptname) = value
        End Set
    End Property
    Public Property scriptpath As String
        Get
            Return ic.StringByIndex(slotindex_scriptpath)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_scriptpath) = value
        End Set
    End Property
    Public Property scripttext As String
        Get
            Return ic.StringByIndex(slotindex_scripttext)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_scripttext) = value
        End Set
    End Property
    ''' <summary>
    ''' The one Boolean slot in this class, accessed through ic.BooleanByIndex. The class only
    ''' stores the flag and acts on it nowhere.
    ''' </summary>
    Public Property overwrite As Boolean
        Get
            Return ic.BooleanByIndex(slotindex_overwrite)
        End Get
        Set(ByVal value As Boolean)
            ic.BooleanByIndex(slotindex_overwrite) = value
        End Set
    End Property
    ''' <summary>
    ''' dropdown_scriptname has its own slot, separate from scriptname. Writing one leaves the other
    ''' unchanged, and nothing here copies between them.
    ''' </summary>
    Public Property dropdown_scriptname As String
        Get
            Return ic.StringByIndex(slotindex_dropdown_scriptname)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_dropdown_scriptname) = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a fresh S10_Slots_testenv on each call, built on this object's ic. It relies on the
    ''' same Shared positions as the typed properties.
    ''' </summary>
    Public Overloads Function Slot() As S10_Slots_testenv
        Return New S10_Slots_testenv(ic)
    End Function
End Class
''' <summary>
''' Wrapper whose properties return Slot objects from ic at the positions resolved by S10_testenv.
''' It keeps no state of its own besides ic.
''' </summary>
Public Class S10_Slots_testenv
    Public ic As SmaragdObject
    Sub New(myic As SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property systemname As Slot
        Get
            Return ic.SlotByIndex(S10_testenv.slotindex_systemname)
        End Get
    End Property
    Public ReadOnly Property url As Slot
        Get
            Return ic.SlotByIndex(S10_testenv.slotindex_url)
        End Get
    End Property
    Public ReadOnly Property scriptname As Slot
        Get
            Return ic.SlotByIndex(S10_testenv.slotindex_scriptname)
        End Get
    End Property
    Public ReadOnly Property scriptpath As Slot
        Get
            Return ic.SlotByIndex(S10_testenv.slotindex_scriptpath)
        End Get
    End Property
    Public ReadOnly Property scripttext As Slot
        Get
            Return ic.SlotByIndex(S10_testenv.slotindex_scripttext)
        End Get
    End Property
    Public ReadOnly Property overwrite As Slot
        Get
            Return ic.SlotByIndex(S10_testenv.slotindex_overwrite)
        End Get
    End Property
    Public ReadOnly Property dropdown_scriptname As Slot
        Get
            Return ic.SlotByIndex(S10_testenv.slotindex_dropdown_scriptname)
        End Get
    End Property
End Class
