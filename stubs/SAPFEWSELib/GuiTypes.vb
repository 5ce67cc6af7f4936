' Stand-in for the SAP GUI scripting type library (SAPFEWSELib), the object model of the SAP GUI
' desktop program, which is not on this machine. Here it is only the interfaces with the members
' that 006 uses; nothing implements them, as without SAP GUI there is no screen to describe.

Imports System.Collections

''' <summary>An element of a SAP GUI screen (field, label, button, menu, container …).</summary>
Public Interface GuiComponent
    ReadOnly Property Id As String
    ReadOnly Property Name As String
    ''' <summary>The kind of element, e.g. "GuiTextField", "GuiButton", "GuiMenu".</summary>
    ReadOnly Property Type As String
    ''' <summary>Whether the element holds other elements (Children).</summary>
    ReadOnly Property ContainerType As Boolean
    ReadOnly Property Children As GuiComponentCollection
    ReadOnly Property Text As String
    ReadOnly Property Tooltip As String
    ReadOnly Property Changeable As Boolean
    ReadOnly Property ScreenLeft As Integer
    ReadOnly Property ScreenTop As Integer
    ReadOnly Property Width As Integer
End Interface

''' <summary>A list of screen elements.</summary>
Public Interface GuiComponentCollection
    Inherits IEnumerable
    ReadOnly Property Count As Integer
End Interface

''' <summary>The main window of a session; FindById finds an element by its id path.</summary>
Public Interface GuiFrameWindow
    Inherits GuiComponent
    Function FindById(id As String) As GuiComponent
End Interface

Public Interface GuiMenu
    Inherits GuiComponent
End Interface

Public Interface GuiToolbar
    Inherits GuiComponent
End Interface

Public Interface GuiBox
    Inherits GuiComponent
End Interface

Public Interface GuiLabel
    Inherits GuiComponent
    ReadOnly Property IsLeftLabel As Boolean
End Interface

Public Interface GuiTextField
    Inherits GuiComponent
    ReadOnly Property IsLeftLabel As Boolean
End Interface

''' <summary>A text field with a value help.</summary>
Public Interface GuiCTextField
    Inherits GuiTextField
End Interface

Public Interface GuiCheckBox
    Inherits GuiComponent
    ReadOnly Property Selected As Boolean
End Interface

Public Interface GuiRadioButton
    Inherits GuiComponent
    ReadOnly Property Selected As Boolean
    ''' <summary>The radio buttons of the same group.</summary>
    ReadOnly Property GroupMembers As GuiComponentCollection
End Interface

Public Interface GuiComboBox
    Inherits GuiComponent
End Interface

Public Interface GuiButton
    Inherits GuiComponent
    ReadOnly Property IconName As String
End Interface

Public Interface GuiTab
    Inherits GuiComponent
End Interface

Public Interface GuiTabStrip
    Inherits GuiComponent
    ReadOnly Property SelectedTab As GuiTab
End Interface

Public Interface GuiTableControl
    Inherits GuiComponent
    ReadOnly Property Columns As GuiComponentCollection
End Interface

''' <summary>A column of a table control: its title and its cells.</summary>
Public Interface GuiTableColumn
    Inherits GuiComponent
    ReadOnly Property Title As String
    ReadOnly Property Count As Integer
    Function Item(index As Integer) As GuiComponent
End Interface

''' <summary>An ALV grid on the screen.</summary>
Public Interface GuiGridView
    Inherits GuiComponent
    ''' <summary>The selected rows, as a list such as "0" or "1,3-5".</summary>
    Property SelectedRows As String
    Sub ClickCurrentCell()
End Interface

''' <summary>A SAP GUI session (one window and what runs in it).</summary>
Public Interface GuiSession
    Inherits ISapSessionTarget
End Interface

Public Interface ISapSessionTarget
    ReadOnly Property Info As GuiSessionInfo
End Interface

''' <summary>Facts of a session, e.g. the transaction that runs in it.</summary>
Public Interface GuiSessionInfo
    Inherits ISapSessionInfoTarget
End Interface

Public Interface ISapSessionInfoTarget
    ReadOnly Property Transaction As String
End Interface
