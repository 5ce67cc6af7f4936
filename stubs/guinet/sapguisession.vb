' Stand-in for guinet, the wrapper that drives the SAP GUI desktop program by SAP GUI scripting:
' a session logs on, enters commands and reads and writes the fields of the screens. SAP GUI is
' not on this machine, so this session behaves as one where no SAP GUI can be reached: Logon
' fails with a message, and every step that needs a screen fails the same way (MessageType "E",
' MessageText saying why, False where a result is returned). The fields and table cells the code
' sets are kept and read back. Only the members that 001 and 006 call are here.

Imports System.Collections.Generic
Imports System.IO

Public Class sapguisession

    Private ReadOnly connection As String
    Private ReadOnly client As String
    Private ReadOnly user As String
    Private ReadOnly password As String
    Private ReadOnly language As String

    ' Values set by SetField and SetTableCell; cells are keyed by table, row and column.
    Private ReadOnly fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly cells As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Private msgType As String = ""
    Private msgText As String = ""

    ''' <summary>Folder that trace files go to while TraceActive is set.</summary>
    Public Property TraceFolder As String = ""
    ''' <summary>Whether each step is written to a trace file in TraceFolder.</summary>
    Public Property TraceActive As Boolean = False

    Public Sub New(connection As String, client As String, user As String, password As String, language As String)
        Me.connection = connection
        Me.client = client
        Me.user = user
        Me.password = password
        Me.language = language
    End Sub

    ''' <summary>
    ''' Opens the connection and logs on. Without SAP GUI it cannot: it returns False, with the
    ''' reason in message and in MessageText. The other two arguments (given as False and "")
    ''' change nothing here.
    ''' </summary>
    Public Function Logon(Optional ByRef message As String = "", Optional option1 As Boolean = False, Optional option2 As String = "") As Boolean
        msgType = "E"
        msgText = "SAP GUI is not available on this machine: no connection to " & connection & " (client " & client & ", user " & user & ") can be opened."
        message = msgText
        Trace("Logon " & connection & " " & client & " " & user & " " & language & ": " & msgText)
        Return False
    End Function

    ''' <summary>Logs off; without a connection there is nothing to end.</summary>
    Public Sub Logoff()
        Trace("Logoff")
    End Sub

    ''' <summary>Ends the session. True: nothing is left open.</summary>
    Public Function Quit() As Boolean
        Trace("Quit")
        Return True
    End Function

    ''' <summary>
    ''' Enters a command or function code (e.g. "/nVA01", "=KBES", "/11") on the current screen.
    ''' Without a connection no screen takes it: False, with the reason in message and
    ''' MessageText. The three flags change nothing here.
    ''' </summary>
    Public Function Enter(Optional command As String = "", Optional flag1 As Boolean = False, Optional flag2 As Boolean = False, Optional flag3 As Boolean = False, Optional ByRef message As String = "") As Boolean
        Trace("Enter " & command)
        message = NoScreen()
        Return False
    End Function

    Public Sub SetField(name As String, value As String)
        fields(name) = If(value, "")
        Trace("SetField " & name & " = " & value)
    End Sub

    ''' <summary>The value last set for the field, or "" if it was never set.</summary>
    Public Function GetField(name As String, Optional flag As Boolean = True) As String
        Dim value As String = ""
        fields.TryGetValue(name, value)
        Return If(value, "")
    End Function

    ''' <summary>A cell of the screen's table control, row counted from 0.</summary>
    Public Sub SetTableCell(row As Integer, column As String, value As String)
        SetTableCell("", row, column, value, False)
    End Sub

    ''' <summary>A cell of the named table control.</summary>
    Public Sub SetTableCell(table As String, row As Integer, column As String, value As String, flag As Boolean)
        cells(CellKey(table, row, column)) = If(value, "")
        Trace("SetTableCell " & table & " " & row & " " & column & " = " & value)
    End Sub

    ''' <summary>The value last set for the cell, or "" if it was never set.</summary>
    Public Function GetTableCell(row As Integer, column As String) As String
        Return GetTableCell("", row, column)
    End Function

    Public Function GetTableCell(table As String, row As Integer, column As String) As String
        Dim value As String = ""
        cells.TryGetValue(CellKey(table, row, column), value)
        Return If(value, "")
    End Function

    ''' <summary>Whether the screen shows that cell; cell gets the cell's screen element. Without a screen: False.</summary>
    Public Function TableCellExists(row As Integer, column As String, ByRef cell As Object) As Boolean
        cell = Nothing
        Return False
    End Function

    ''' <summary>The screen element of that name, Nothing when the screen has none (always, without a screen).</summary>
    Public Function FindField(name As String) As Object
        Return Nothing
    End Function

    Public Sub Click(id As String)
        Trace("Click " & id)
        NoScreen()
    End Sub

    Public Sub SelectTableRow(row As Integer)
        Trace("SelectTableRow " & row)
        NoScreen()
    End Sub

    Public Sub DoubleClickTableCell(row As Integer, column As String)
        Trace("DoubleClickTableCell " & row & " " & column)
        NoScreen()
    End Sub

    Public Sub DoubleClickTreeNode(nodeKey As String, Optional index As Integer = 0)
        Trace("DoubleClickTreeNode " & nodeKey)
        NoScreen()
    End Sub

    Public Sub ClickGridCell(row As Integer, column As String)
        Trace("ClickGridCell " & row & " " & column)
        NoScreen()
    End Sub

    ''' <summary>A cell of the screen's grid; "" without a screen.</summary>
    Public Function GetGridCell(row As Integer, column As String) As String
        Return ""
    End Function

    ''' <summary>
    ''' The rows of the screen's table control as records of folder (a NormeLor Folder). Without
    ''' a screen there are no rows: the folder stays as it is.
    ''' </summary>
    Public Sub TableToFolder(folder As Object, Optional table As String = "")
        Trace("TableToFolder " & table)
        NoScreen()
    End Sub

    ''' <summary>The rows of the screen's grid as records of folder; without a screen it stays as it is.</summary>
    Public Sub GridToFolder(folder As Object, Optional index As Integer = 0)
        Trace("GridToFolder")
        NoScreen()
    End Sub

    ''' <summary>The entries of the named combo box as records of folder; False without a screen.</summary>
    Public Function ComboBoxToFolder(folder As Object, name As String) As Boolean
        Trace("ComboBoxToFolder " & name)
        NoScreen()
        Return False
    End Function

    ''' <summary>Program and number of the current screen, e.g. "SAPMV45A.0101"; "" without a screen.</summary>
    Public ReadOnly Property ScreenId As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property ScreenTitle As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>The last message: "E" error, "W" warning, "I" information, "S" success, "" none.</summary>
    Public ReadOnly Property MessageType As String
        Get
            Return msgType
        End Get
    End Property

    Public ReadOnly Property MessageText As String
        Get
            Return msgText
        End Get
    End Property

    ' Message class, number and parameters come with messages of the SAP system; the messages
    ' of this session have none.
    Public ReadOnly Property MessageId As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property MessageNumber As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property MessageParameter1 As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property MessageParameter2 As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>The SAP GUI scripting objects of the session; Nothing, as no SAP GUI runs.</summary>
    Public ReadOnly Property GuiSession As SAPFEWSELib.GuiSession
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property GuiActiveWindow As SAPFEWSELib.GuiFrameWindow
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property GuiGridView As SAPFEWSELib.GuiGridView
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>Sets the message of a step that needs a screen, and returns its text.</summary>
    Private Function NoScreen() As String
        msgType = "E"
        msgText = "SAP GUI is not available on this machine: not logged on to " & connection & "."
        Return msgText
    End Function

    Private Shared Function CellKey(table As String, row As Integer, column As String) As String
        Return table & vbTab & row & vbTab & column
    End Function

    ''' <summary>Appends a line to sapgui_trace.txt in TraceFolder while TraceActive is set.</summary>
    Private Sub Trace(line As String)
        If Not TraceActive OrElse TraceFolder = "" Then Return
        Directory.CreateDirectory(TraceFolder)
        File.AppendAllText(Path.Combine(TraceFolder, "sapgui_trace.txt"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & line & vbCrLf)
    End Sub

End Class
