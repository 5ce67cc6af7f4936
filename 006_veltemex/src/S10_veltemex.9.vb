Partial Public Class S10_veltemex
  Inherits NormeLor.Any

#Region "S10 properties"
  ''' <summary>
  ''' Neither accessor adds a check. Any assigned value, Nothing included, is handed to ic as is.
  ''' </summary>
  Public Property materialsinfoaddon2 As String
    Get
      ' The class keeps no backing field of its own. The property's state lives wholly in ic, so
      ' anything else holding the same ic, such as a wrapper from Slot, reaches the same entry.
      Return Me.ic.StringByIndex(slotindex_materialsinfoaddon2)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_materialsinfoaddon2) = value
    End Set
  End Property
  ''' <summary>
  ''' This and the string properties after it follow the pattern of materialsinfoaddon2: the getter
  ''' and setter use the same slotindex_ constant, so a value set through a property is read back
  ''' from that same entry of ic.
  ''' </summary>
  Public Property materialsinfobuttons1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_materialsinfobuttons1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_materialsinfobuttons1) = value
    End Set
  End Property
  Public Property materialsinfobuttons2 As String
    Get
      Return Me.ic.StringByIndex(slotindex_materialsinfobuttons2)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_materialsinfobuttons2) = value
    End Set
  End Property
  ''' <summary>
  ''' Each property is tied to its own slotindex_ constant. Renaming a property or changing its
  ''' constant moves it to a different entry of ic, and values stored under the old index are no
  ''' longer reached through it.
  ''' </summary>
  Public Property complaintbuttons1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_complaintbuttons1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_complaintbuttons1) = value
    End Set
  End Property
  Public Property complaintaddon1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_complaintaddon1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_complaintaddon1) = value
    End Set
  End Property
  Public Property notificationbuttons1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_notificationbuttons1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_notificationbuttons1) = value
    End Set
  End Property
  Public Property notificationaddon1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_notificationaddon1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_notificationaddon1) = value
    End Set
  End Property
  Public Property visitaddon1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_visitaddon1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_visitaddon1) = value
    End Set
  End Property
  Public Property visitaddon2 As String
    Get
      Return Me.ic.StringByIndex(slotindex_visitaddon2)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_visitaddon2) = value
    End Set
  End Property
  Public Property visitbuttons1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_visitbuttons1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_visitbuttons1) = value
    End Set
  End Property
  Public Property accountaddon1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_accountaddon1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_accountaddon1) = value
    End Set
  End Property
  Public Property accountaddon2 As String
    Get
      Return Me.ic.StringByIndex(slotindex_accountaddon2)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_accountaddon2) = value
    End Set
  End Property
  Public Property accountbuttons1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_accountbuttons1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_accountbuttons1) = value
    End Set
  End Property
  Public Property accountbuttons2 As String
    Get
      Return Me.ic.StringByIndex(slotindex_accountbuttons2)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_accountbuttons2) = value
    End Set
  End Property
  Public Property administrationbuttons1 As String
    Get
      Return Me.ic.StringByIndex(slotindex_administrationbuttons1)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_administrationbuttons1) = value
    End Set
  End Property
  ''' <summary>
  ''' Unlike the string properties, this one goes through ObjectByIndex, so the slot holds a debitor
  ''' object rather than text, and the getter has to cast it back.
  ''' </summary>
  Public Property searchdebitor As debitor
    Get
      ' CType returns a stored Nothing as Nothing. A stored object that is not a debitor throws
      ' InvalidCastException here instead.
      Return CType(Me.ic.ObjectByIndex(slotindex_searchdebitor), debitor)
    End Get

    Set(value As debitor)
      ' No cast is needed here because a debitor widens to Object. Any debitor, or Nothing, is
      ' passed to ic unchanged, so a later get returns it through the cast above.
      Me.ic.ObjectByIndex(slotindex_searchdebitor) = value
    End Set
  End Property
  Public Property myhtml As String
    Get
      ' The text is stored and returned as is. Nothing here escapes it, checks it as HTML, or
      ' limits its length.
      Return Me.ic.StringByIndex(slotindex_myhtml)
    End Get
    Set(value As String)
      Me.ic.StringByIndex(slotindex_myhtml) = value
    End Set
  End Property


#End Region

#Region "Slot Access"
  ''' <summary>
  ''' Each call wraps ic in a new S10_Slots_veltemex, so two calls never return the same reference,
  ''' though both hold the same ic.
  ''' </summary>
  Public Overloads Function Slot() As S10_Slots_veltemex
    ' Overloads lets this parameterless Slot sit beside any inherited members of that name while
    ' returning the S10-specific wrapper type. Callers must not compare wrappers by reference to
    ' test whether they point at the same object.
    Return New S10_Slots_veltemex(Me.ic)
  End Function
#End Region


End Class
