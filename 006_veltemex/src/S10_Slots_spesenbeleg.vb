' Gives slot-level access to the same fields that S10_spesenbeleg exposes as typed values. Each
' read-only property asks the wrapped SmaragdObject for the Slot at an index held in a shared
' field of S10_spesenbeleg. No index is looked up here, so S10_spesenbeleg.Initialize_slotindex
' must run before any property is read. Until then every index field holds the Integer default 0,
' and every property would ask for slot 0.
Imports NormeLor
Public Class S10_Slots_spesenbeleg
  ''' <summary>
  ''' The object all slots are read from. It is set by the constructor but is public, so reassigning
  ''' it sends every later property call to a different object.
  ''' </summary>
  Public ic As NormeLor.SmaragdObject
  ''' <summary>
  ''' Stores the argument unchecked. A Nothing argument only fails later, when a property calls
  ''' SlotByIndex on it.
  ''' </summary>
  Public Sub New(ByVal myic As NormeLor.SmaragdObject)
    ic = myic
  End Sub
  Public ReadOnly Property reinr() As NormeLor.Slot
    Get
      ' Every getter makes a fresh SlotByIndex call on each read instead of caching, so it
      ' reflects whatever ic and the shared index hold at that moment.
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_reinr)
    End Get
  End Property
  Public ReadOnly Property abrec() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_abrec)
    End Get
  End Property
  Public ReadOnly Property abrectext() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_abrectext)
    End Get
  End Property
  Public ReadOnly Property antrg() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_antrg)
    End Get
  End Property
  Public ReadOnly Property antrgtext() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_antrgtext)
    End Get
  End Property
  Public ReadOnly Property datv1() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_datv1)
    End Get
  End Property
  Public ReadOnly Property datb1() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_datb1)
    End Get
  End Property
  Public ReadOnly Property aedat() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_aedat)
    End Get
  End Property
  Public ReadOnly Property spesen_kw() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_kw)
    End Get
  End Property
  ''' <summary>
  ''' The getters differ only in the shared index they pass. A new field needs an index field in
  ''' S10_spesenbeleg, a line in Initialize_slotindex and a getter here.
  ''' </summary>
  Public ReadOnly Property spesen_year() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_year)
    End Get
  End Property
  Public ReadOnly Property spesen_mo() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_mo)
    End Get
  End Property
  Public ReadOnly Property spesen_di() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_di)
    End Get
  End Property
  Public ReadOnly Property spesen_mi() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_mi)
    End Get
  End Property
  Public ReadOnly Property spesen_do() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_do)
    End Get
  End Property
  Public ReadOnly Property spesen_fr() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_fr)
    End Get
  End Property
  Public ReadOnly Property spesen_sa() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_sa)
    End Get
  End Property
  Public ReadOnly Property spesen_so() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_spesen_so)
    End Get
  End Property
  Public ReadOnly Property is_readonly() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_is_readonly)
    End Get
  End Property
  ''' <summary>
  ''' From here on the getters cover fields that S10_spesenbeleg exposes as Folder objects, but here
  ''' they return a plain Slot like the others.
  ''' </summary>
  Public ReadOnly Property allspesen() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_allspesen)
    End Get
  End Property
  Public ReadOnly Property allspesentemplate() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_allspesentemplate)
    End Get
  End Property
  Public ReadOnly Property rfc_input() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_rfc_input)
    End Get
  End Property
  Public ReadOnly Property rfc_output() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_rfc_output)
    End Get
  End Property
  Public ReadOnly Property rfcmessages() As NormeLor.Slot
    Get
      Return ic.SlotByIndex(S10_spesenbeleg.slotindex_rfcmessages)
    End Get
  End Property
End Class
