''' <summary>
''' Wraps a SmaragdObject and returns its classname, folder and folderclass slots as Slot objects,
''' using the shared indexes that S10_selfolder.Initialize_slotindex fills in, so that method must
''' run first.
''' </summary>
Public Class S10_Slots_selfolder
    Public ic As NormeLor.SmaragdObject
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub
    Public ReadOnly Property classname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selfolder.slotindex_classname)
        End Get
    End Property
    Public ReadOnly Property folder As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selfolder.slotindex_folder)
        End Get
    End Property
    Public ReadOnly Property folderclass As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_selfolder.slotindex_folderclass)
        End Get
    End Property
End Class
