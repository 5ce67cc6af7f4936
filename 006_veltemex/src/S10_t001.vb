Imports NormeLor
''' <summary>
''' Company code (T001): the company code and its currency.
''' </summary>
Public Class S10_t001
    Inherits NormeLor.Any
    ''' <summary>
    ''' These Shared indexes are filled by Initialize_slotindex; until it runs both stay 0, so bukrs
    ''' and waers would read and write the same slot.
    ''' </summary>
    Friend Shared slotindex_bukrs As Integer 'Buchungskreis
    Friend Shared slotindex_waers As Integer 'Währungsschlüssel
    Sub New()
        S10classname = "t001"
    End Sub
    ''' <summary>
    ''' A call on any instance sets the indexes for every instance of the class.
    ''' </summary>
    Public Sub Initialize_slotindex()
        slotindex_bukrs = ic.IndexByName("bukrs")
        slotindex_waers = ic.IndexByName("waers")
    End Sub
    ''' <summary>
    ''' Both properties pass straight through ic.StringByIndex at the shared index, with no
    ''' conversion.
    ''' </summary>
    Public Property bukrs() As String
        Get
            Return ic.StringByIndex(slotindex_bukrs)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_bukrs) = value
        End Set
    End Property
    Public Property waers() As String
        Get
            Return ic.StringByIndex(slotindex_waers)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_waers) = value
        End Set
    End Property
End Class
