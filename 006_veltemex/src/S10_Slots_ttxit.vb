Imports NormeLor

''' <summary>
''' Slot view for ttxit over the object handed in by S10_ttxit.Slot or any other caller; no check is
''' made on it.
''' </summary>
Public Class S10_Slots_ttxit
    Public ic As SmaragdObject
    Sub New(ByVal myic As SmaragdObject)
        ic = myic
    End Sub
    ''' <summary> Language Code (Language of Text) </summary>
    Public ReadOnly Property tdspras() As Slot
        Get
            Return ic.SlotByIndex(S10_ttxit.slotindex_tdspras) ' Language Code (Language of Text)
        End Get
    End Property
    ''' <summary> Texts: Application Object </summary>
    Public ReadOnly Property tdobject() As Slot
        Get
            Return ic.SlotByIndex(S10_ttxit.slotindex_tdobject) ' Texts: Application Object
        End Get
    End Property
    ''' <summary> Text ID </summary>
    Public ReadOnly Property tdid() As Slot
        Get
            Return ic.SlotByIndex(S10_ttxit.slotindex_tdid) ' Text ID
        End Get
    End Property
    ''' <summary> Text Lines </summary>
    Public ReadOnly Property tdtext() As Slot
        Get
            ' tdtext is a single slot; nothing here splits it into lines.
            Return ic.SlotByIndex(S10_ttxit.slotindex_tdtext) ' Text Lines
        End Get
    End Property
End Class
