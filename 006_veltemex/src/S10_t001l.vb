Imports NormeLor
''' <summary>
''' Storage location (T001L): plant, storage location, its name and division.
''' </summary>
Public Class S10_t001l
    Inherits NormeLor.Any
    ''' <summary>
    ''' These Shared fields belong to S10_t001l alone; S10_t001w keeps its own slotindex_werks, so
    ''' each class must run its own Initialize_slotindex.
    ''' </summary>
    Friend Shared slotindex_werks As Integer 'Werk
    Friend Shared slotindex_lgort As Integer 'Lagerort
    Friend Shared slotindex_lgobe As Integer 'Bezeichnung des Lagerorts
    Friend Shared slotindex_spart As Integer 'Sparte
    ''' <summary>
    ''' Sets only the inherited S10classname to "t001l"; the indexes are assigned later by
    ''' Initialize_slotindex.
    ''' </summary>
    Sub New()
        S10classname = "t001l"
    End Sub
    ''' <summary>
    ''' Looks up the four slot names through ic.IndexByName; because the fields are shared, one call
    ''' sets them for all instances and a later call overwrites them.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_werks = ic.IndexByName("werks")
        slotindex_lgort = ic.IndexByName("lgort")
        slotindex_lgobe = ic.IndexByName("lgobe")
        slotindex_spart = ic.IndexByName("spart")
    End Sub
    ''' <summary>
    ''' Each property reads or writes its slot through ic.StringByIndex at the stored index, without
    ''' conversion.
    ''' </summary>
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
    Public Property lgobe() As String
        Get
            Return ic.StringByIndex(slotindex_lgobe)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_lgobe) = value
        End Set
    End Property
    Public Property spart() As String
        Get
            Return ic.StringByIndex(slotindex_spart)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_spart) = value
        End Set
    End Property
End Class
