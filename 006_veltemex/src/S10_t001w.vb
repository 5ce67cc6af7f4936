Imports NormeLor
''' <summary>
''' Plant (T001W): plant key and name.
''' </summary>
Public Class S10_t001w
    Inherits NormeLor.Any
    ''' <summary>
    ''' These fields are Shared and distinct from the slotindex_werks of S10_t001l; both stay 0
    ''' until Initialize_slotindex runs, so before that werks and name1 would share slot 0.
    ''' </summary>
    Friend Shared slotindex_werks As Integer 'Werk
    Friend Shared slotindex_name1 As Integer 'Name
    Sub New()
        S10classname = "t001w"
    End Sub
    Public Sub Initialize_slotindex()
        slotindex_werks = ic.IndexByName("werks")
        slotindex_name1 = ic.IndexByName("name1")
    End Sub
    ''' <summary>
    ''' Getter and setter pass through ic.StringByIndex at the shared index, with no conversion.
    ''' </summary>
    Public Property werks() As String
        Get
            Return ic.StringByIndex(slotindex_werks)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_werks) = value
        End Set
    End Property
    Public Property name1() As String
        Get
            Return ic.StringByIndex(slotindex_name1)
        End Get
        Set(ByVal value As String)
            ic.StringByIndex(slotindex_name1) = value
        End Set
    End Property
End Class
