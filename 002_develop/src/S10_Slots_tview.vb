''' <summary>
''' Gives named access to the slot objects behind one tview record. Each read-only property calls
''' ic.SlotByIndex with the matching index held on S10_tview, so it returns the slot itself rather
''' than its value. Callers use that slot for display attributes such as Color or BackgroundColor.
''' Nothing is cached: every property read repeats the lookup, and it finds the right slot only if
''' the S10_tview index it names is right.
''' </summary>
Public Class S10_Slots_tview
    ''' <summary>
    ''' This is the wrapped record, and every property reads through it, so the wrapper shows
    ''' whatever state ic holds at the moment of each read.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    Sub New(ByVal myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property mark As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_mark)
        End Get
    End Property
    Public ReadOnly Property projectpath As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_projectpath)
        End Get
    End Property
    Public ReadOnly Property classname As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_classname)
        End Get
    End Property
    Public ReadOnly Property foldername As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_foldername)
        End Get
    End Property
    Public ReadOnly Property folderclass As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_folderclass)
        End Get
    End Property
    Public ReadOnly Property viewname As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_viewname)
        End Get
    End Property
    Public ReadOnly Property newviewname As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_newviewname)
        End Get
    End Property
    Public ReadOnly Property preview As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_preview)
        End Get
    End Property
    Public ReadOnly Property headcolor As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_headcolor)
        End Get
    End Property
    Public ReadOnly Property height As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_height)
        End Get
    End Property
    Public ReadOnly Property cssclass As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_cssclass)
        End Get
    End Property
    Public ReadOnly Property shorttext As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_shorttext)
        End Get
    End Property

    ''' <summary>
    ''' selat and arrat go through the same index lookup as the scalar slots above; this class does
    ''' not decide what they hold.
    ''' </summary>
    Public ReadOnly Property selat As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_selat)
        End Get
    End Property
    Public ReadOnly Property arrat As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_arrat)
        End Get
    End Property
    Public ReadOnly Property classattributes As NormeLor.slot
        Get
            Return ic.SlotByIndex(S10_tview.slotindex_classattributes)
        End Get
    End Property
End Class
