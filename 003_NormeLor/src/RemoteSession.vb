' Queues remote calls, exports and imports as semicolon-terminated entries in a text buffer, then
' sends them to a server endpoint by HTTP POST under a session id that Login obtains and Logoff
' releases. Execute either hands the buffer to native functions that encode it and decode each
' answer, or, through VBExecute, posts it as plain text and writes returned values back into
' objects registered by Import. Objects are flattened to and rebuilt from comma-separated
' name=value lists by reflection. Login and each Execute start with an empty Messages array, so
' AnyMessage and AnyErrorMessage describe only the latest call.
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.Web

Public Class RemoteSession
    Private uri As Uri
    Private root As String
    ''' <summary>
    ''' An empty session id means no login: Execute and VBExecute then add a "Login missing" error,
    ''' and Logoff returns True without contacting the server.
    ''' </summary>
    Private sessionid As String = ""
    Private user As String = ""
    Private password As String = ""
    Private options As Object = ""
    ''' <summary>
    ''' Requests made through MyWebClient get its timeout, which falls back to 600000 milliseconds
    ''' when none has been set.
    ''' </summary>
    Private webclient As MyWebClient

    ''' <summary>
    ''' Pending request buffer; RemoteCall, Export and Import append to it, and Execute, VBExecute
    ''' and Reset empty it.
    ''' </summary>
    Private msg As StringBuilder

    ''' <summary>
    ''' Set to an empty array in the constructor and reset before each Login and Execute, so it is
    ''' never Nothing when AnyMessage reads its Length.
    ''' </summary>
    Public Messages() As RemoteSessionMessage
    ''' <summary>
    ''' An object's position in this list is the index written into its "imp:" entry; VBExecute uses
    ''' that index to find where returned values go.
    ''' </summary>
    Public Importlist As New List(Of Object)

    ''' <summary>
    ''' Chooses which path Execute takes; the constructor sets it from the current process name, so
    ''' the initial True is always overwritten.
    ''' </summary>
    Public S10active As Boolean = True

#Region " Execute functions "

    '/*-------------------------------------------------------------------------
    '|
    '|  Allocates remote input buffer
    '|
    '+------------------------------------------------------------------------*/
    Private Declare Function S10outremote Lib "smaragdwork.exe" (ByVal url As IntPtr, ByVal pmsg As IntPtr) As IntPtr
    '/*-------------------------------------------------------------------------
    '|
    '|  Executes remote request
    '|
    '+------------------------------------------------------------------------*/
    Private Declare Function S10inremote Lib "smaragdwork.exe" (ByVal url As IntPtr, ByVal input As IntPtr) As Integer
    '/*-------------------------------------------------------------------------
    '|
    '|  Reads error messages
    '|
    '+------------------------------------------------------------------------*/
    Private Declare Function S10messagesremote Lib "smaragdwork.exe" (ByVal index As Integer, ByVal part As Integer) As IntPtr

    ''' <summary>
    ''' Counts both server messages and errors added locally, such as failed posts or a missing
    ''' login.
    ''' </summary>
    Public Function AnyErrorMessage() As Boolean
        For Each message As RemoteSessionMessage In Messages
            If message.Type = "E" Then Return True
        Next
        Return False
    End Function

    Public Function AnyMessage() As Boolean
        Return Messages.Length > 0
    End Function

    ''' <summary>
    ''' Grows the array by one: with two messages, len is 2 and ReDim Preserve Messages(2) gives
    ''' indexes 0 to 2, so the new message goes into slot 2. Each call copies the whole array.
    ''' </summary>
    Private Sub AddMessage(ByVal type As String, ByVal message As String, ByVal explanation As String, ByVal callnumber As Integer)
        Dim len As Integer = Messages.Length
        ReDim Preserve Messages(len)
        Dim RSM As New RemoteSessionMessage
        Messages(len) = RSM
        RSM.Type = type
        RSM.Message = message
        RSM.Explanation = explanation
        RSM.CallNumber = callnumber
    End Sub

    ''' <summary>
    ''' Reads message index 1, 2, 3 and so on, each in four parts: type, text, explanation and call
    ''' number. A null pointer for a missing text or explanation becomes "", and for the call number
    ''' it becomes "0".
    ''' </summary>
    Private Sub ReadRemoteMessages()
        ReDim Messages(-1)
        Dim index As Integer = 1
        Dim ptr As IntPtr
        Dim type, msg, expl, cn As String
        ' The loop ends only when no type is returned for an index, since index only grows.
        While index > 0
            ptr = S10messagesremote(index, 1)
            If ptr = 0 Then Exit While
            type = Marshal.PtrToStringBSTR(ptr)
            ptr = S10messagesremote(index, 2)
            If ptr = 0 Then
                msg = ""
            Else
                msg = Marshal.PtrToStringBSTR(ptr)
            End If
            ptr = S10messagesremote(index, 3)
            If ptr = 0 Then
                expl = ""
            Else
                expl = Marshal.PtrToStringBSTR(ptr)
            End If
            ptr = S10messagesremote(index, 4)
            If ptr = 0 Then
                cn = "0"
            Else
                cn = Marshal.PtrToStringBSTR(ptr)
            End If
            AddMessage(type, msg, expl, cn)
            index += 1
        End While
        S10messagesremote(0, 1)
    End Sub

#End Region

    ''' <summary>
    ''' Gets the content string of the LWP response
    ''' It's a UTF8-string with the byte order mark!
    ''' See: https://msdn.microsoft.com/en-us/library/ms143702 for converting the UTF8-string
    ''' </summary>
    Private Function get_response_string(ByVal r As Byte()) As String
        ' Decodes the reply as UTF-8 and drops a leading CR LF so the caller can test for prefixes
        ' such as "ok:" or "Error:".
        Dim enc As UTF8Encoding = New UTF8Encoding
        Dim s As String = enc.GetString(r)
        'remove leading cr-lf
        If r.Length >= 2 AndAlso _
            r(0) = 13 AndAlso _
            r(1) = 10 Then

            ' CR and LF are single-byte characters, so two bytes checked at the start of the array
            ' match two characters in s.
            Return s.Substring(2)
        Else
            Return s
        End If
    End Function

    ''' <summary>
    ''' For example, a uri of "c:\x\y" gives a root of "c:/x/y/". The root is what the native
    ''' functions receive, while the POST endpoint is built from the unchanged uri argument.
    ''' </summary>
    Public Sub New(ByVal uri As String, Optional ByVal local_redirection As String = "")
        root = uri.Replace("\", "/")
        'speziell für Programmkopie im Entwicklungslauf
        If local_redirection <> "" Then root = local_redirection.Replace("\", "/")
        If Not root.EndsWith("/") Then root += "/"
        ' The redirection changes only root and not the address that requests are posted to.
        Me.uri = New Uri(uri + "/programs/smaragd.dll")
        webclient = New MyWebClient
        msg = New StringBuilder(64000)
        ReDim Me.Messages(-1)
        Me.Importlist.Clear()
        S10active = Process.GetCurrentProcess.ProcessName = "smaragdwork"
    End Sub

    ''' <summary>
    ''' Builds the options string from a fixed ",language=" prefix, a two-letter code or XX, a
    ''' separator of "," or "." or X, and then the date format as given. For example, "en", "." and
    ''' "dd.MM.yyyy" give ",language=en.dd.MM.yyyy".
    ''' </summary>
    Public Function Login(ByVal user As String, ByVal password As String, Optional ByVal language As String = "", Optional ByVal decimalseparator As String = "", Optional ByVal dateformat As String = "") As Boolean
        Me.user = user
        Me.password = password
        Dim response As Byte()

        Dim parameters As New System.Collections.Specialized.NameValueCollection()

        parameters.Add("MfcISAPICommand", "rlogon")
        options = ""
        If language.Length = 2 Then
            options = options & ",language=" & language
        Else
            options = options & ",language=XX"
        End If
        If decimalseparator = "," Or decimalseparator = "." Then
            options = options & decimalseparator
        Else
            options = options & "X"
        End If

        If dateformat <> "" Then
            options = options & dateformat
        End If

        parameters.Add("user", Me.user)
        parameters.Add("password", Me.password)
        parameters.Add("options", options)

        ' Clearing both lists first means a failed login leaves only its own error, and no stale
        ' imports remain.
        ReDim Me.Messages(-1)
        Me.Importlist.Clear()

        Try
            response = webclient.UploadValues(uri, "POST", parameters)
        Catch ex As Exception
            Dim stackTrace As StackTrace = New StackTrace(True)

            AddMessage("E", "Remote login failed", ex.Message + vbCrLf + stackTrace.ToString(), 0)
            Return False
        End Try

        Dim mycontentstring As String = get_response_string(response)

        ' Any reply that is not empty and does not start with "Error:" is stored whole as the
        ' session id.
        If mycontentstring = "" OrElse mycontentstring.StartsWith("Error:") Then
            AddMessage("E", "Remote login failed", mycontentstring, 0)
            Return False
        Else
            sessionid = mycontentstring
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True without any request when nothing is queued. Otherwise it sends the
    ''' native-encoded buffer and feeds each "ok:" reply back to the native side until the status
    ''' stops being 1. Messages are then read from the native side, and the result is True only for
    ''' a final status of 0.
    ''' </summary>
    Public Function Execute() As Boolean
        If Not S10active Then
            Return VBExecute()
        End If

        Dim response As Byte()
        Dim ptrOut As IntPtr
        Dim status As Integer
        Dim params As String

        ReDim Me.Messages(-1)

        If sessionid = "" Then
            AddMessage("E", "Login missing", "", 0)
            Return False
        End If

        If msg.Length = 0 Then
            Execute = True
            ' Jumps past everything else; Execute has already been set to True, and Messages is
            ' left empty.
            GoTo exit_                          'no actions
        End If

        params = ""
        Dim bstr1 As IntPtr = Marshal.StringToBSTR(root)
        Dim bstr2 As IntPtr = Marshal.StringToBSTR(msg.ToString)
        ptrOut = S10outremote(bstr1, bstr2)
        ' The BSTR inputs are freed only after the native call has returned.
        Marshal.FreeBSTR(bstr2)
        Marshal.FreeBSTR(bstr1)
        params = Marshal.PtrToStringBSTR(ptrOut)
        ' The buffer is cleared as soon as it has been encoded, so queued entries are not sent
        ' again after a failed post.
        msg.Length = 0

        status = 1  'initial
        ' A status of 1 asks for another round trip. Only the first round carries the encoded
        ' params; later rounds post an empty params value.
        While (status = 1)

            Dim parameters As New System.Collections.Specialized.NameValueCollection()
            parameters.Add("MfcISAPICommand", "execute")
            parameters.Add("sessionid", sessionid)
            parameters.Add("params", params)

            Try
                response = webclient.UploadValues(uri, "POST", parameters)
            Catch ex As Exception
                Dim k As StackTrace = New StackTrace(True)
                AddMessage("E", "Remote execute failed", ex.Message + vbCrLf + k.ToString, 0)
                Return False
            End Try

            params = ""

            Dim mycontentstring As String = get_response_string(response)

            If mycontentstring.StartsWith("ok:") Then
                Dim ptrIn2 As IntPtr = Marshal.StringToBSTR(mycontentstring.Substring(3))
                bstr1 = Marshal.StringToBSTR(root)
                ' The payload after "ok:" goes to the native side, and its returned status decides
                ' whether the loop continues.
                status = S10inremote(bstr1, ptrIn2)
                Marshal.FreeBSTR(ptrIn2)
                Marshal.FreeBSTR(bstr1)
            Else
                AddMessage("E", "Remote execute failed", mycontentstring, 0)
                Return False
            End If
        End While

        ReadRemoteMessages()

        Execute = status = 0

exit_:
    End Function

    ''' <summary>
    ''' Uses a plain-text protocol. It sends "url:vbremote;" followed by the buffer, and reads an
    ''' "ok:" reply made of ";"-separated "imp:" and "msg:" entries. Importlist is cleared on every
    ''' path except the early return for an empty buffer.
    ''' </summary>
    Private Function VBExecute() As Boolean
        Dim response As Byte()

        ReDim Me.Messages(-1)

        If sessionid = "" Then
            AddMessage("E", "Login missing", "", 0)
            Return False
        End If

        If msg.Length = 0 Then
            VBExecute = True
            GoTo exit_                          'no actions
        End If

        Dim params As String = "url:vbremote;"
        params += msg.ToString
        msg.Length = 0

        Dim parameters As New System.Collections.Specialized.NameValueCollection()
        parameters.Add("MfcISAPICommand", "execute")
        parameters.Add("sessionid", sessionid)
        parameters.Add("params", params)
        Try
            response = webclient.UploadValues(uri, "POST", parameters)
        Catch ex As Exception
            Dim k As StackTrace = New StackTrace(True)
            AddMessage("E", "Remote execute failed", ex.Message + vbCrLf + k.ToString, 0)
            Me.Importlist.Clear()
            Return False
        End Try

        'UTF8-Codierung mit BOM beachten
        Dim mycontentstring As String = get_response_string(response).Trim

        If mycontentstring.StartsWith("ok:") Then
            ' Splitting on ";" works because myencode escapes semicolons in values as %3B, and
            ' message texts carry them as &[semicolon].
            For Each part In mycontentstring.Substring(3).Split(New Char() {";"c})
                part = part.Trim
                If part.StartsWith("imp:") Then
                    ' For example, with "imp:1.order=name=abc,", the first "=" is at 11, so the
                    ' key is "1.order", the list index is 1, and "name=abc," is applied to
                    ' Importlist(1).
                    Dim q As Integer = part.IndexOf("=")
                    Dim key As String = part.Substring(4, q - 4)
                    Dim keyparts As String() = key.Split(New Char() {"."c})
                    Dim listindex As Integer = keyparts(0)
                    Dim propertyname As String = keyparts(1)
                    Dim newValues As String = part.Substring(q + 1)
                    SetObjectProperties(Importlist.Item(listindex), newValues)
                End If
                If part.StartsWith("msg:") Then
                    ' A message must split into exactly four comma fields. Commas and semicolons
                    ' inside the text arrive as &[comma] and &[semicolon], are restored here, and
                    ' the text is then URL-decoded. A malformed entry becomes an error with call
                    ' number 1.
                    Dim msgparts = part.Substring(4).Split(New Char() {","c})
                    If msgparts.Length = 4 Then
                        Dim type As String = msgparts(0)
                        Dim message As String = msgparts(1).Replace("&[comma]", ",").Replace("&[semicolon]", ";")
                        Dim explanation As String = msgparts(2).Replace("&[comma]", ",").Replace("&[semicolon]", ";")
                        Dim callnumber As Integer = msgparts(3)
                        AddMessage(type, HttpUtility.UrlDecode(message), HttpUtility.UrlDecode(explanation), callnumber)
                    Else
                        AddMessage("E", "Internal format error: msgpart=" + part, "", 1)
                    End If
                End If
            Next
        Else
            AddMessage("E", "Remote execute failed", mycontentstring, 0)
            Me.Importlist.Clear()
            Return False
        End If

        Me.Importlist.Clear()
        Return True

exit_:
    End Function

    '/*-------------------------------------------------------------------------
    '|
    '|  Adds a remote call
    '|
    '+------------------------------------------------------------------------*/
    Public Sub RemoteCall(ByVal method As String)
        ' Queues an entry such as "rcl:compute;" for the next Execute.
        msg.Append("rcl:")
        msg.Append(method)
        msg.Append(";")
    End Sub

    '/*-------------------------------------------------------------------------
    '|
    '|  Resets internal environment
    '|
    '+------------------------------------------------------------------------*/
    Public Sub Reset()
        ' Drops queued entries, messages and registered import targets without contacting the
        ' server.
        msg.Length = 0
        ReDim Me.Messages(-1)
        Me.Importlist.Clear()
    End Sub

    '/*-------------------------------------------------------------------------
    '|
    '|  Adds an export request
    '|
    '+------------------------------------------------------------------------*/
    Public Sub Export(ByVal s As Slot, Optional ByVal name As String = Nothing)
        ' Queues "exp:<name>=<handle>.<index>;" with the slot's handle and index; the name
        ' defaults to the slot's own Name.
        Dim s_name As String
        If name IsNot Nothing Then
            s_name = name
        Else
            s_name = s.Name
        End If
        msg.Append("exp:")
        msg.Append(s_name)
        msg.Append("=")
        msg.Append(s.slot_ic.Handle.ToString)
        msg.Append(".")
        msg.Append(s.slot_index.ToString)
        msg.Append(";")
    End Sub

    '/*-------------------------------------------------------------------------
    '|
    '|  Adds an import request
    '|
    '+------------------------------------------------------------------------*/
    Public Sub Import(ByVal s As Slot, Optional ByVal name As String = Nothing)
        ' Same layout as the slot Export, but with the "imp:" prefix.
        Dim s_name As String
        If name IsNot Nothing Then
            s_name = name
        Else
            s_name = s.Name
        End If
        msg.Append("imp:")
        msg.Append(s_name)
        msg.Append("=")
        msg.Append(s.slot_ic.Handle.ToString)
        msg.Append(".")
        msg.Append(s.slot_index.ToString)
        msg.Append(";")
    End Sub

    Public Sub Import(ByVal obj As Object, Optional ByVal remotepropertyname As String = "", Optional ByVal fieldlist As String = "")
        ' The index is taken before Add, so it is the object's zero-based position in Importlist.
        Dim objectindex As Integer = Me.Importlist.Count.ToString
        Me.Importlist.Add(obj)

        ' The field list is either fieldlist as given or the lowercased property names of the
        ' object's type. For a generic type, the names come from its first type argument, and each
        ' name is followed by a comma. For example, a List(Of T) whose item has Id and Name, at
        ' index 0 and with no remote name, gives "imp:list`1=0.List`1:id,name,;".
        Dim o As Type = obj.GetType
        Dim propertynames As Object

        propertynames = o.Name
        If remotepropertyname = "" Then remotepropertyname = propertynames

        If fieldlist <> "" Then
            propertynames += ":" & fieldlist
        Else
            If o.IsGenericType Then
                propertynames += ":"
                For Each pi In o.GetGenericArguments()(0).GetProperties
                    propertynames += pi.Name.ToLower & ","
                Next
            Else
                propertynames += ":"
                For Each pi In o.GetProperties
                    propertynames += pi.Name.ToLower & ","
                Next
            End If
        End If

        msg.Append("imp:")
        msg.Append(remotepropertyname.ToLower)
        msg.Append("=")

        'remote-Zeilen vom Typ List(Of CN) an importname anhängen -> exportname
        msg.Append(objectindex)
        msg.Append(".")
        msg.Append(propertynames)
        msg.Append(";")
    End Sub

    ''' <summary>
    ''' For a generic collection, it writes "foldersize=&lt;count&gt;," and then each property of
    ''' the item type across all items. The first item's value is written as "name=value", and each
    ''' later item gets "~" when its value equals the previous item's value. For example, items
    ''' (5,"a") and (5,"b") give "foldersize=2,id=5,~,name=a,b,;". Other objects become
    ''' "name=value," per property.
    ''' </summary>
    Public Sub Export(ByVal obj As Object, Optional ByVal remotepropertyname As String = "")
        Dim o As Type = obj.GetType
        Dim functionname As Object

        functionname = o.Name
        If remotepropertyname = "" Then remotepropertyname = functionname

        msg.Append("exp:")
        msg.Append(remotepropertyname.ToLower)
        msg.Append("=")

        'remote-Zeilen vom Typ List(Of CN) an importname anhängen -> exportname 
        '<programname>(<methodenname>)
        If o.IsGenericType Then
            'Folderanzahl/Foldergröße speichern
            msg.Append("foldersize=" + obj.count.ToString + ",")
            Dim value As String = ""
            For Each p In o.GetGenericArguments()(0).GetProperties
                ' The "~" comparison starts fresh for each property, so it only ever compares
                ' items within the same property.
                Dim firstElement As Boolean = True
                For Each cbo In obj
                    'Properties von Objekten speichern
                    If firstElement Then
                        'value speichern -> um "~" zu kodieren
                        value = GetObjectValue(cbo, p)
                        'Eigenschaft im Klartext exportieren (vorerst)
                        msg.Append(p.Name.ToLower + "=")
                        msg.Append(myencode(value))
                        firstElement = False
                    Else
                        Dim s As Object = GetObjectValue(cbo, p)
                        If s = value Then
                            msg.Append("~")
                        Else
                            msg.Append(myencode(s))
                            'value speichern -> um "~" zu kodieren
                            value = s
                        End If
                    End If
                    msg.Append(",")
                Next
            Next
        Else
            'Keine Foldergröße exportieren
            For Each p In o.GetProperties
                'Properties von Objekten speichern
                'Eigenschaft im Klartext exportieren (vorerst)
                msg.Append(p.Name.ToLower + "=")
                msg.Append(myencode(GetObjectValue(obj, p)))
                msg.Append(",")
            Next
        End If
        msg.Append(";")
    End Sub

    '/*-------------------------------------------------------------------------
    '|
    '|  Removes the sessions at the server
    '|
    '+------------------------------------------------------------------------*/
    Public Function Logoff() As Boolean
        ' The logoff request is sent asynchronously and its reply is not awaited; clearing the
        ' session id afterwards makes later Execute calls report "Login missing".
        If sessionid = "" Then Return True

        Dim params As New System.Collections.Specialized.NameValueCollection()
        params.Add("MfcISAPICommand", "logoff")
        params.Add("sessionid", sessionid)

        Try
            webclient.UploadValuesAsync(uri, "POST", params)
        Catch ex As Exception
            AddMessage("E", "Logoff failed", ex.Message, 0)
            Return False
        End Try

        sessionid = ""
        Return True

    End Function

    ''' <summary>
    ''' Sets the target object with values from the remote parameterstring
    ''' </summary>
    ''' <param name="o"></param>
    ''' <param name="newValues"></param>
    Private Sub SetObjectProperties(ByVal o As Object, ByVal newValues As String)

        ' Rebuilds objects from the layout Export writes. For a collection, after "foldersize=N,",
        ' entry row*N+col holds property row of item col. Item 0 gets the named values, and each
        ' later item starts as a Clone of the previous one, with only the entries that are not "~"
        ' overwriting it. For example, "foldersize=2,id=5,~,name=a,b," splits into five entries,
        ' 5\2 gives two property rows, and item 1 keeps id 5 but gets name b.
        Dim datatype As Type = o.GetType

        If datatype.IsGenericType Then

            Dim itemtype As Type = datatype.GetGenericArguments()(0)

            ' The list is emptied before the format check, so a malformed reply leaves it empty
            ' rather than holding old items.
            o.CLear()

            If Not newValues.StartsWith("foldersize=") Then
                AddMessage("E", "Invalid internal format, foldersize= missing", "", 1)
                Exit Sub
            End If

            Dim p1 As Integer = newValues.IndexOf(",")
            Dim p2 As Integer = "foldersize=".Length
            Dim foldersize As Integer = newValues.Substring(p2, p1 - p2)
            ' A size of 0 leaves the collection empty.
            If foldersize = 0 Then
                Exit Sub
            End If

            ' The item type needs a parameterless constructor for Activator.CreateInstance.
            Dim obj As Object = Activator.CreateInstance(itemtype)
            o.Add(obj)

            Dim tempstring() As String = newValues.Substring(p1 + 1).Split(New Char() {","c})
            'Eigenschaft-Speicherplatz berechnen

            Dim folderindex As Integer = tempstring.Length \ foldersize
            Dim value As String = ""
            Dim row As Integer = 0
            Dim col As Integer = 0
            Dim colprops As New List(Of PropertyInfo)
            Dim s As String = ""
            'Eigenschaft-Spalten anlegen
            For col = 0 To foldersize - 1
                If col = 0 Then
                    For row = 0 To folderindex - 1
                        Dim part0 As String = tempstring(row * foldersize)
                        Dim q As Object = part0.IndexOf("=")
                        If q > 0 Then
                            s = part0.Substring(0, q)
                            colprops.Add(itemtype.GetProperty(s, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase))
                            value = HttpUtility.UrlDecode(part0.Substring(q + 1))
                            SetObjectValue(o(0), colprops.Item(row), value)
                        Else
                            ' A placeholder keeps colprops aligned with the row numbers that the
                            ' later items index by.
                            colprops.Add(Nothing)
                        End If
                    Next
                Else
                    'weitere Spalte
                    o.add(o(col - 1).Clone)
                    For row = 0 To folderindex - 1
                        Dim part As String = tempstring(row * foldersize + col)
                        If part <> "~" Then
                            SetObjectValue(o(col), colprops.Item(row), HttpUtility.UrlDecode(part))
                        End If
                    Next
                End If
            Next

        Else
            ' Pieces without "=" after the first character are skipped. An unknown name gives a
            ' Nothing property, which SetObjectValue ignores.
            Dim array() As String = newValues.Split(New Char() {","c})
            Dim datatype2 As Type = o.GetType

            For Each part In array
                Dim q As Object = part.IndexOf("=")
                If q > 0 Then
                    Dim s1 As String = part.Substring(0, q)
                    Dim p1 As Object = datatype2.GetProperty(s1, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                    Dim s2 As String = HttpUtility.UrlDecode(part.Substring(q + 1))
                    SetObjectValue(o, p1, s2)
                End If
            Next
        End If

    End Sub

    '/*----------------------------------------------------------------------------
    '|
    '|  setzt Objektwert eines Objektes
    '|
    '+--------------------------------------------------------------------------*/
    Private Sub SetObjectValue(ByVal o As Object, ByVal propinfo As PropertyInfo, ByVal newValue As String)

        ' Only String, DateTime, Integer, Decimal, Boolean and Double properties are written; any
        ' other type is silently skipped. An empty Integer becomes 0, and a Boolean is True only
        ' for "1", which mirrors GetObjectValue.
        If propinfo Is Nothing Then Exit Sub

        Dim propertytype As Type = propinfo.PropertyType

        Select Case propertytype
            Case GetType(String)
                propinfo.SetValue(o, newValue, System.Reflection.BindingFlags.SetProperty, Nothing, Nothing, Nothing)
            Case GetType(DateTime)
                propinfo.SetValue(o, parseDate(newValue), System.Reflection.BindingFlags.SetProperty, Nothing, Nothing, Nothing)
            Case GetType(Integer)
                Dim i As Integer
                If newValue = "" Then
                    i = 0
                Else
                    i = newValue
                End If
                propinfo.SetValue(o, i, System.Reflection.BindingFlags.SetProperty, Nothing, Nothing, Nothing)
            Case GetType(Decimal)
                propinfo.SetValue(o, parseDecimal(newValue), System.Reflection.BindingFlags.SetProperty, Nothing, Nothing, Nothing)
            Case GetType(Boolean)
                propinfo.SetValue(o, newValue = "1", System.Reflection.BindingFlags.SetProperty, Nothing, Nothing, Nothing)
            Case GetType(Double)
                propinfo.SetValue(o, CDbl(newValue), System.Reflection.BindingFlags.SetProperty, Nothing, Nothing, Nothing)
        End Select
    End Sub

    '/*----------------------------------------------------------------------------
    '|
    '|  ermittelt Objektwert eines Objektes 'obj'
    '|
    '+--------------------------------------------------------------------------*/
    Private Function GetObjectValue(ByVal o As Object, ByVal propinfo As PropertyInfo) As String

        ' Produces the text form that Export sends: dates as yyyy-MM-dd, Booleans as 1 or 0, and
        ' numbers with "G". Unsupported property types give "".
        Dim propertytype As Type = propinfo.PropertyType

        Select Case propertytype
            Case GetType(String)
                Return CStr(propinfo.GetValue(o, Nothing))
            Case GetType(DateTime)
                Dim d As Date = CDate(propinfo.GetValue(o, Nothing))
                Return d.ToString("yyyy-MM-dd")
            Case GetType(Integer)
                Dim i As Integer = CInt(propinfo.GetValue(o, Nothing))
                Return i.ToString
            Case GetType(Decimal)
                Dim d As Decimal = CDec(propinfo.GetValue(o, Nothing))
                Return d.ToString("G")
            Case GetType(Boolean)
                Dim b As Boolean = CBool(propinfo.GetValue(o, Nothing))
                If b Then
                    Return "1"
                Else
                    Return "0"
                End If
            Case GetType(Double)
                Dim d As Double = CDbl(propinfo.GetValue(o, Nothing))
                Return d.ToString("G")
        End Select

        Return ""
    End Function

    '/*----------------------------------------------------------------------------
    '|
    '|  parses date
    '|  
    '+--------------------------------------------------------------------------*/
    Private Function parseDate(ByVal d As String) As DateTime
        ' A blank value or "00000000" gives the default DateTime, as does text that matches none
        ' of the listed formats under the invariant culture.
        Dim dateformats() As String
        Dim date_ As DateTime

        d = d.Trim

        If d = "00000000" Or d = "" Then
            Return Nothing
        End If

        dateformats = New String() _
            {"yyyyMMdd", "yyyy-MM-dd", "yyyy-MM-d", "yyyy-M-dd", "yyyy-M-d", _
             "dd.MM.yyyy", "d.MM.yyyy", "dd.M.yyyy", "d.M.yyyy", _
             "MM/dd/yyyy", "M/d/yyyy", "MM/d/yyyy", "M/dd/yyyy"}
        Try
            date_ = Date.ParseExact(d, dateformats, _
                System.Globalization.DateTimeFormatInfo.InvariantInfo, _
                System.Globalization.DateTimeStyles.AllowWhiteSpaces)
        Catch ex As Exception
            Return Nothing
        End Try
        If date_ = Nothing Then
            Return Nothing
        Else
            Return date_
        End If
    End Function

    ''' <summary>
    ''' A blank value gives 0. Otherwise, en-US rules with NumberStyles.Any treat "." as the decimal
    ''' point and "," as a group separator, so "1,234.5" parses to 1234.5.
    ''' </summary>
    Private Function parseDecimal(ByVal s As String) As Decimal
        s = s.Trim

        If s = "" Then
            Return 0
        Else
            Return Decimal.Parse(s, System.Globalization.NumberStyles.Any, New System.Globalization.CultureInfo("en-US"))
        End If

    End Function

    ''' <summary>
    ''' Encodes a string for storing it as a part of LWP-Header
    ''' </summary>
    Private Function myencode(ByVal s As String) As String
        ' Nothing becomes "". After path encoding, ",", ";" and "=" are percent-encoded so a value
        ' cannot break the field, entry or name separators; for example, "a,b" becomes "a%2Cb",
        ' which SetObjectProperties restores with UrlDecode.
        If s Is Nothing Then s = ""
        Dim o As Object = HttpUtility.UrlPathEncode(s).Replace(",", "%2C").Replace(";", "%3B").Replace("=", "%3D")
        Return CStr(o)
    End Function

End Class
