Imports NormeLor

''' <summary>
''' A business class as the generator writes them: class name in the constructor, slot indices
''' by name, typed slot properties; its methods are what the host calls by name.
''' </summary>
Public Class tally
    Inherits Any
    ''' <summary>
    ''' Slot indices are Shared, so Initialize_slotindex fills them once per class and every tally
    ''' instance reads the same numbers; until it runs they keep their default of 0.
    ''' </summary>
    Friend Shared slotindex_n As Integer
    Friend Shared slotindex_qty As Integer
    Friend Shared slotindex_due As Integer
    Friend Shared slotindex_lines As Integer
    Friend Shared slotindex_copies As Integer

    ''' <summary>
    ''' The class name is a plain string kept with each instance; HostTests reaches this class
    ''' through host.ClassRep("tally"), so the two must match.
    ''' </summary>
    Sub New()
        S10classname = "tally"
    End Sub

    ''' <summary>
    ''' This must run before any slot property is used, because every getter and setter indexes with
    ''' these shared fields.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_n = ic.IndexByName("n")
        slotindex_qty = ic.IndexByName("qty")
        slotindex_due = ic.IndexByName("due")
        slotindex_lines = ic.IndexByName("lines")
        slotindex_copies = ic.IndexByName("copies")
    End Sub

    ''' <summary>
    ''' The properties hold no value of their own: each get and set goes through the slot index, so
    ''' a read always reflects the latest write to the slot.
    ''' </summary>
    Public Property n As Integer
        Get
            Return ic.IntegerByIndex(slotindex_n)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_n) = value
        End Set
    End Property
    Public Property qty As Integer
        Get
            Return ic.IntegerByIndex(slotindex_qty)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_qty) = value
        End Set
    End Property
    Public Property due As Date
        Get
            Return ic.DateByIndex(slotindex_due)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_due) = value
        End Set
    End Property
    ''' <summary>
    ''' Only the folder is fetched here, never replaced; items are added to or filled into the
    ''' folder it returns.
    ''' </summary>
    Public ReadOnly Property lines As Folder
        Get
            Return ic.FolderByIndex(slotindex_lines)
        End Get
    End Property
    Public ReadOnly Property copies As Folder
        Get
            Return ic.FolderByIndex(slotindex_copies)
        End Get
    End Property

    ''' <summary>
    ''' Read and write both go through the slot, so repeated calls add up: one call through the host
    ''' gives 1, two more give 3.
    ''' </summary>
    Public Sub count()
        n += 1
    End Sub

    ''' <summary>
    ''' HostTests shows this throws an ErrorMessageException, so refuse never returns normally; with
    ''' n = 7 the text is "TOO_MANY(7)".
    ''' </summary>
    Public Sub refuse()
        ic.ErrorMessage("TOO_MANY", n)
    End Sub

    Public Sub crash()
        Throw New InvalidOperationException("broken")
    End Sub

    ''' <summary>
    ''' The item that AddNew returns is cast to line, so the lines folder must hold line records or
    ''' the cast fails.
    ''' </summary>
    Public Sub add_line(name As String, q As Integer)
        Dim l As line = CType(lines.AddNew(), line)
        l.name = name
        l.qty = q
    End Sub

    ''' <summary>
    ''' The index is zero-based as the tests use it: copy_of(0) is the first copied item and
    ''' copy_of(1) the second.
    ''' </summary>
    Public Function copy_of(i As Integer) As line
        Return CType(copies.Item(i), line)
    End Function
End Class

Public Class line
    Inherits Any
    Friend Shared slotindex_name As Integer
    Friend Shared slotindex_qty As Integer

    Sub New()
        S10classname = "line"
    End Sub

    Public Sub Initialize_slotindex()
        slotindex_name = ic.IndexByName("name")
        slotindex_qty = ic.IndexByName("qty")
    End Sub

    Public Property name As String
        Get
            Return ic.StringByIndex(slotindex_name)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_name) = value
        End Set
    End Property
    Public Property qty As Integer
        Get
            Return ic.IntegerByIndex(slotindex_qty)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_qty) = value
        End Set
    End Property
End Class
