Imports System.IO

Imports NormeLor
Imports s10s
Imports System.Web.HttpUtility
Imports System.Xml.XPath
Imports System.Text
Imports guinet
Imports NetChartDir
Imports Newtonsoft.Json


Imports Microsoft.Exchange.WebServices
Imports Microsoft.Exchange.WebServices.Data

Imports Microsoft.Identity.Client

Imports HiQPdf

Imports s10cisaddon



Partial Public Class veltemex
    Inherits S10_veltemex





#Region "Addon"

    ''' <summary>
    ''' Connects the host class to an optional addon library that is loaded by reflection.
    ''' AddonMethodInfo resolves each addon method by name and caches the result, and all wrappers
    ''' share one addon instance. Each wrapper packs its arguments into an object array, usually
    ''' with the shared key dictionary first, then invokes the method. It copies ByRef results back
    ''' out of that array and shows an addon ErrorMessageException as an info message instead of
    ''' throwing. This first method chooses what to render from the addoncontrol mode: "0" returns
    ''' nothing, "T" returns one toolbar button, and any other mode asks the addon's Build method
    ''' for HTML and a button list.
    ''' </summary>
    Public Shared Function RequestAddonButtons(methodname As String) As String

        ' "0" disables the addon entirely, "T" renders a fixed toolbar button, and every other
        ' value, "M" included, asks the addon to build buttons.
        Dim addoncontrol As String = mys10cis.addoncontrol

        Select Case addoncontrol

            Case "0"
                Return ""

            Case "T" ' add into a TOOLBAR_BUTTON
                Dim x As String = ""
                x += "<button type='button'"
                x += " style='background-color:#ffff99; color:#000000; height:28px;"
                x += " font-size:12px;  cursor:pointer;' "
                ' The click handler passes the method name to the client-side display_addon_keys,
                ' which sends it back to the server.
                x += " onclick='display_addon_keys(this,""" + methodname + """);'>"
                x += methodname
                x += "</button>"
                Return x


            Case Else

                ' The key dictionary is filled from the current action parameter before the addon
                ' runs, so the Build method sees this request's keys.
                dictionary.keydictionary(UserSession.ic.ActionParameter())

                Dim buttons As String = ""

                ' The addon method name is "Build" plus methodname, so "Customer" calls
                ' BuildCustomer. The buttons variable is filled through ByRef.
                Dim result As String = ExecuteAddonRequest("Build" + methodname, buttons)


                ' Both stay empty when the addon method does not exist, because
                ' ExecuteAddonRequest then returns "" and leaves buttons untouched.
                If result = "" AndAlso buttons = "" Then
                    Return ""

                Else
                    ' The addon's own HTML is placed before the generated button blocks.
                    Return result + BuildHTMLButtons(buttons, addoncontrol)

                End If

        End Select


    End Function

    ''' <summary>
    ''' The buttons text is a comma-separated list of "key|label|processing text" entries. For
    ''' example, "K1|Open|Loading" sends K1 to select_addon_object, shows Open as the label and puts
    ''' Loading in the processing message. An entry that does not split into exactly three parts is
    ''' skipped without output.
    ''' </summary>
    Public Shared Function BuildHTMLButtons(buttons As String, addoncontrol As String) As String

        If buttons = "" Then Return ""

        Dim x As New StringBuilder

        For Each button As String In buttons.Split(",")

            Dim y() As String = button.Split("|")

            If y.Length = 3 Then

                x.Append("<div class='container' style='width:100%; padding-bottom:0px; padding-top:8px; clear:both;'>")

                x.Append("<div class='arrowplus' ")
                ' Touch and click both call the same selection handler and return false, which
                ' suppresses the browser's default action.
                x.Append("ontouchstart='get_sessionobject().select_addon_object(this,""")
                x.Append(HtmlEncode(y(0)))
                x.Append("""); return false;' ")
                x.Append("onclick='get_sessionobject().select_addon_object(this,""")
                x.Append(HtmlEncode(y(0)))
                x.Append("""); return false;' ")
                x.Append("style='width:20px; margin-right:4px; background-color:transparent;'> &nbsp;")
                x.Append("</div>")
                ' Each render writes the current tick count here, so the generated markup differs
                ' on every call.
                x.Append("<!-- Timestamp: " & Date.Now.Ticks.ToString & " -->")
                x.Append("<div class='processingmessage'>")
                x.Append(HtmlEncode(y(2)))
                x.Append("</div>")


                ' Only mode "M" highlights the label in yellow; all other modes that reach this
                ' point use grey text.
                If addoncontrol = "M" Then
                    x.Append("<div  class='g-float-left' style='color:#000000; background-color: #ffff99; font-size:13px;  font-weight:bold;  margin-top:2px;'>")

                Else
                    x.Append("<div class='g-float-left' style='color:#606060; font-size:13px;  font-weight:bold;  margin-top:2px;'>")

                End If

                x.Append(HtmlEncode(y(1)))
                x.Append("</div>")

                x.Append("<div class='addinfocontainer'></div>")
                x.Append("</div>")

            End If

        Next


        ' The trailing spacing is written whenever buttons is non-empty, even if no entry had
        ' three parts.
        x.Append("<br><div></div><br>")


        Return x.ToString


    End Function

    ''' <summary>
    ''' Reflection writes ByRef parameter results back into the argument array. That is why buttons
    ''' is read from values(1) after the call rather than from the local variable.
    ''' </summary>
    Public Shared Function ExecuteAddonRequest(fullmethodname As String, ByRef buttons As String) As String

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo(fullmethodname)

        ' A missing addon or method counts as "no output", so callers need no separate existence
        ' check.
        If m Is Nothing Then Return ""

        Dim values() As Object =
        {dictionary.dict, buttons}

        Try

            ' The addon's return value is converted to String through late binding.
            Dim result As String = m.Invoke(addoncis, values)
            buttons = values(1)
            Return result

        Catch ex As Exception

            ' Invoke wraps any exception thrown by the addon method. The addon's own exception is
            ' therefore found in InnerException, and only ErrorMessageException is turned into a
            ' user message.
            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return ""
            Else
                ' Any other failure propagates to the caller.
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' Lists every key currently in the dictionary, sorted, inside a scrollable monospace box.
    ''' Password and secret values are masked, and the ADDON entry is used as the heading instead of
    ''' a list line.
    ''' </summary>
    Public Sub display_addon_keys()


        dictionary.keydictionary(ic.ActionParameter())

        Dim text As New StringBuilder


        Dim addontext As String = ""


        Dim keys As List(Of String) = dictionary.dict.Keys.ToList
        ' Sorting gives a stable alphabetical listing regardless of the dictionary's insertion
        ' order.
        keys.Sort()

        For Each key As String In keys
            Dim value = dictionary.GetItem(key)
            ' These four keys are shown with a fixed mask, so their stored values never reach the
            ' page.
            If key = "SAPLOGON_PASSWORD" Then value = "********"
            If key = "CONFIG_SMTP_PASSWORD" Then value = "********"
            If key = "CONFIG_EXCHANGE_PASSWORD" Then value = "********"
            If key = "CONFIG_EXCHANGE_CLIENT_SECRET" Then value = "********"
            ' The ADDON value names the heading; it is kept out of the key list.
            If key <> "ADDON" Then
                text.Append("<br>" + HtmlEncode(key) + ": " + HtmlEncode(value))
            Else
                addontext = HtmlEncode(value)
            End If
        Next


        Dim header As String = "<div style='width:800px; height: 600px; white-space:nowrap; overflow:scroll; border: 1px solid #404040; padding:5px;"
        header += "font-family: Courier New; font-size:13px; color:black; background-color:#f8f8f8;'"
        ' Each pointer handler calls noaction and returns false, so interaction inside the box
        ' does not trigger the page's default handling.
        header += " onclick='noaction(); return false;'  onmousedown='noaction(); return false;' ontouchstart='noaction(); return false;'  onpointerdown='noaction(); return false;'>"

        ic.InfoMessageInt(header + "<b>" + addontext + ": Keys available</b>" + "<br>" + text.ToString + "</div>", "")


    End Sub

    ''' <summary>
    ''' Passes a single string to the addon method, without the key dictionary, and returns the
    ''' addon's string. It returns "" when the method is missing or raised an ErrorMessageException.
    ''' </summary>
    Public Shared Function AddonStringRequest(fullmethodname As String, s As String) As String

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo(fullmethodname)

        If m Is Nothing Then Return ""

        Dim values() As Object = {s}

        Try

            Dim result As String = m.Invoke(addoncis, values)
            Return result

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return ""
            Else
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' Asks the addon's DefineReport for report number k. The id and text are copied back only when
    ''' the addon returns True; otherwise the caller's values stay unchanged. The id returned here
    ''' selects the CreateReport method in AddonCreateReport.
    ''' </summary>
    Public Shared Function AddonGetReportDefinition(k As Integer, ByRef id As String, ByRef text As String) As Boolean

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("DefineReport")

        If m Is Nothing Then Return False

        Dim values() As Object = {dictionary.dict, k, id, text}

        Try

            ' The Object returned by Invoke is treated as a Boolean through late binding.
            If m.Invoke(addoncis, values) Then
                id = values(2)
                text = values(3)
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return False
            Else
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' Results are cached per method name, including Nothing, so a method the addon lacks is looked
    ''' up only once. The assembly, type and instance are shared fields set on first success and
    ''' reused for every later name.
    ''' </summary>
    Public Shared Function AddonMethodInfo(fullmethodname As String) As System.Reflection.MethodInfo

        ' retrieve MethodInfo Object from s10cisaddon DLL file in programs directory
        ' through reflection

        Dim result As System.Reflection.MethodInfo = Nothing

        ' if addondict contains fullmethodname then we already know whether the method exists in the DLL

        If addondict.ContainsKey(fullmethodname) Then Return addondict(fullmethodname)


        ' get Assembly
        ' Assembly can be nothing

        Try
            ' Once the assembly has loaded, it is never loaded again for later method names.
            If addonassembly Is Nothing Then addonassembly = System.Reflection.Assembly.LoadFrom(UserSession.RootPath + "\programs\s10cisaddon.dll")

        Catch ex As Exception
            ' I am not 100% sure if this really throw an exception when the file doesn't exist
            ' so I catch it to be sure
            addondict.Add(fullmethodname, Nothing)

            ' Only this name is cached as missing. The assembly field stays Nothing, so the next
            ' new name tries to load the file again.
            Return Nothing

        End Try

        If addonassembly Is Nothing Then
            addondict.Add(fullmethodname, Nothing)

            Return Nothing
        End If


        ' get Type
        ' Type can be nothing

        If addontype Is Nothing Then
            ' The first exported type whose simple name is "addon", ignoring case, is used; its
            ' namespace is not checked.
            For Each t In addonassembly.GetExportedTypes

                If t.Name.ToLower = "addon" Then
                    addontype = t
                    Exit For
                End If
            Next
        End If

        If addontype Is Nothing Then
            addondict.Add(fullmethodname, Nothing)
            Return Nothing
        End If


        ' get CisObject
        ' CisObject can be nothing

        If addoncis Is Nothing Then
            ' The one instance created here receives every addon call, so any state the addon
            ' keeps lives across requests.
            addoncis = System.Activator.CreateInstance(addontype)
        End If

        If addoncis Is Nothing Then
            addondict.Add(fullmethodname, Nothing)
            Return Nothing
        End If


        ' get MethodInfo
        result = addontype.GetMethod(fullmethodname, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
        ' The lookup ignores case, so "checkticket" finds CheckTicket. A Nothing result is cached
        ' as well, marking the method as absent.
        addondict.Add(fullmethodname, result)

        Return result


    End Function

    ''' <summary>
    ''' The action parameter may hold several JSON objects joined by CISDICTIONARYDIVIDER. Each
    ''' object must carry methodName, and the objects are processed in order.
    ''' </summary>
    Public Sub AddonCallMethod()

        Dim separators() As String = {"CISDICTIONARYDIVIDER"}

        ' The whole parameter is URL-decoded first, and then split into one JSON text per call.
        For Each dict As String In System.Web.HttpUtility.UrlDecode(ic.ActionParameter()).Split(separators, StringSplitOptions.None)

            ' Instantiate the JavaScriptSerializer class
            Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer()

            ' Deserialize JSON string to a dictionary
            Dim todict As Generic.Dictionary(Of String, Object) = jss.DeserializeObject(dict.Trim)

            ' Only methodName is read here; the complete deserialized object is handed to the
            ' addon below.
            Dim fullmethodname As String = todict("methodName")

            Dim m As System.Reflection.MethodInfo = AddonMethodInfo(fullmethodname)

            ' A missing method ends the whole loop, so any later JSON objects in the same
            ' parameter are not run.
            If m Is Nothing Then
                Return
            End If


            Try
                ' The addon receives the shared key dictionary and this call's JSON object as its
                ' two arguments.
                Dim values() As Object = {dictionary.dict, todict}
                m.Invoke(addoncis, values)

            Catch ex As Exception

                Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

                If Not e Is Nothing Then
                    UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                    ' An addon error message also stops the remaining calls in the batch.
                    Return
                Else
                    Throw ex
                End If

            End Try


            ' The addon reports a newly created customer by setting RETURN_NEWCUSTOMERNUMBER. The
            ' host adds the client and then clears the key, so the next call does not add the same
            ' client again.
            Dim newcustomernumber As String = dictionary.GetItem("RETURN_NEWCUSTOMERNUMBER")
            If newcustomernumber <> "" Then
                add_new_client(newcustomernumber)
                dictionary.Insert("RETURN_NEWCUSTOMERNUMBER", "")
            End If


        Next


    End Sub

    ''' <summary>
    ''' Runs one addon method from server code, with the same argument layout and new-customer
    ''' follow-up as one pass of AddonCallMethod.
    ''' </summary>
    Public Sub AddonCallMethodFromVB(methodName As String, values As Generic.Dictionary(Of String, Object))

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo(methodName)

        If m Is Nothing Then
            Return
        End If


        Try
            Dim x() As Object = {dictionary.dict, values}
            m.Invoke(addoncis, x)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return
            Else
                Throw ex
            End If

        End Try


        ' The same RETURN_NEWCUSTOMERNUMBER handshake as in AddonCallMethod, cleared after use.
        Dim newcustomernumber As String = dictionary.GetItem("RETURN_NEWCUSTOMERNUMBER")
        If newcustomernumber <> "" Then
            add_new_client(newcustomernumber)
            dictionary.Insert("RETURN_NEWCUSTOMERNUMBER", "")
        End If


    End Sub


    ''' <summary>
    ''' The addon may replace the users array. The new array is copied back from the argument array
    ''' after the call.
    ''' </summary>
    Public Shared Function MyUsers(ByRef users() As String) As Boolean

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("MyUsers")

        If m Is Nothing Then Return False

        Dim values() As Object = {dictionary.dict, users}


        Try
            Dim result As Boolean = m.Invoke(addoncis, values)
            ' The ByRef array comes back through values(1), not through the local parameter.
            users = values(1)
            Return result

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return False
            Else
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' Always returns False without consulting the addon.
    ''' </summary>
    Public Shared Function AddonStats001() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Works like MyUsers: the addon may replace customernumbers, which is read back from
    ''' values(1).
    ''' </summary>
    Public Shared Function MyClients(ByRef customernumbers() As String) As Boolean

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("MyClients")

        If m Is Nothing Then Return False

        Dim values() As Object = {dictionary.dict, customernumbers}

        Try
            Dim result As Boolean = m.Invoke(addoncis, values)
            customernumbers = values(1)
            Return result

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return False
            Else
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' For each entry with a non-empty vtext, the addon's FilterConditions is asked, using the
    ''' trimmed kschl and vtext, whether the condition is allowed. A rejected entry has its ic
    ''' cleared. Afterwards, entries left with empty kschl and vtext are removed from the folder.
    ''' </summary>
    Public Shared Sub AddonFilterConditions(tab As NormeLor.Folder)

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("FilterConditions")

        If m Is Nothing Then Return

        Dim cleartab As Boolean = False

        For Each entry As komv In tab

            If entry.vtext <> "" Then

                Dim values() As Object = {dictionary.dict, entry.kschl.Trim, entry.vtext.Trim}

                Try
                    If Not m.Invoke(addoncis, values) Then
                        entry.ic.Clear()
                        cleartab = True
                    End If

                Catch ex As Exception
                    ' Any exception empties the whole folder before the error is shown or
                    ' rethrown, so no partly filtered conditions remain.
                    tab.Clear()

                    Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

                    If Not e Is Nothing Then
                        UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                        Return
                    Else
                        Throw ex
                    End If
                End Try

            End If

        Next

        If cleartab Then

            ' Removing from the end keeps unvisited indexes valid. With three entries where 0 and
            ' 2 are blank, index 2 is removed first, then index 0, and the old entry 1 survives.
            For n As Integer = tab.Count - 1 To 0 Step -1

                Dim e As komv = tab(n)
                ' This also removes entries that were already blank before filtering, not only the
                ' ones the addon rejected.
                If e.kschl = "" And e.vtext = "" Then
                    tab.RemoveAt(n)

                End If

            Next

        End If


    End Sub

    ''' <summary>
    ''' Passes only the user name and returns the addon's Boolean answer. It returns False when the
    ''' method is missing or reports an error message.
    ''' </summary>
    Public Shared Function AddonUserParameters(username As String) As Boolean

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("UserParameters")

        If m Is Nothing Then Return False

        Dim values() As Object = {username}

        Try
            Return m.Invoke(addoncis, values)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return False
            Else
                Throw ex
            End If

        End Try

    End Function

    ''' <summary>
    ''' Calls the addon with no arguments; a missing method yields False.
    ''' </summary>
    Public Shared Function AddonCheckVisitCreation() As Boolean

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("CheckVisitCreation")

        If m Is Nothing Then Return False

        Dim values() As Object = {}


        Try
            Return m.Invoke(addoncis, values)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return False
            Else
                Throw ex
            End If

        End Try

    End Function

    ''' <summary>
    ''' The method name is "CreateReport" plus id, so id "7" calls CreateReport7. The id also comes
    ''' from AddonGetReportDefinition.
    ''' </summary>
    Public Shared Function AddonCreateReport(id As String, customernumbers() As String, customernames() As String) As String

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("CreateReport" + id)

        If m Is Nothing Then Return False

        Dim values() As Object = {dictionary.dict, id, customernumbers, customernames}


        Try
            Return m.Invoke(addoncis, values)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return False
            Else
                Throw ex
            End If

        End Try

    End Function

    ''' <summary>
    ''' Passes ticket, user and IP address as three separate arguments to the addon's checkticket
    ''' and returns its result.
    ''' </summary>
    Public Shared Function AddonCheckTicket(ticket As String, user As String, ipaddress As String) As String

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("checkticket")

        If m Is Nothing Then Return ""

        Dim values() As Object = {ticket, user, ipaddress}

        Try
            Return m.Invoke(addoncis, values)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return False
            Else
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' Wrapping p in a one-element array makes the addon receive p as a single Object() parameter,
    ''' rather than Invoke spreading p's elements across separate parameters.
    ''' </summary>
    Public Shared Function AddonGenerateTicket(p() As Object) As String

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("generateticket")

        If m Is Nothing Then Return ""


        Try

            Dim values() As Object = {p}
            Return m.Invoke(addoncis, values)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return ""
            Else
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' Same single-array argument wrapping as AddonGenerateTicket, calling requestticket.
    ''' </summary>
    Public Shared Function AddonRequestTicket(p() As Object) As String

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("requestticket")

        If m Is Nothing Then Return ""


        Try

            Dim values() As Object = {p}
            Return m.Invoke(addoncis, values)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return ""
            Else
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' Same single-array argument wrapping, calling generateticketkey.
    ''' </summary>
    Public Shared Function AddonGenerateTicketKey(p() As Object) As String

        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("generateticketkey")

        If m Is Nothing Then Return ""


        Try

            Dim values() As Object = {p}
            Return m.Invoke(addoncis, values)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return ""
            Else
                Throw ex
            End If

        End Try


    End Function

    ''' <summary>
    ''' Unlike most wrappers here, this one checks addoncontrol first and does nothing in mode "0",
    ''' even if the addon library exists.
    ''' </summary>
    Public Shared Sub AddonPrintOfferStart(p_offer As addonprintoffer)

        Select Case mys10cis.addoncontrol
            Case "0"
                Return
        End Select


        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("PrintOfferStart")

        If m Is Nothing Then Return

        Dim x() As Object = {p_offer}

        Try

            m.Invoke(addoncis, x)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return
            Else
                Throw ex
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Applies the same "0" check as AddonPrintOfferStart. It passes both the offer and the current
    ''' position, so the addon sees each position together with its offer.
    ''' </summary>
    Public Shared Sub AddonPrintOfferPosition(p_offer As addonprintoffer, p_offerposition As addonprintofferposition)

        Select Case mys10cis.addoncontrol
            Case "0"
                Return
        End Select


        Dim m As System.Reflection.MethodInfo = AddonMethodInfo("PrintOfferPosition")

        If m Is Nothing Then Return

        Dim x() As Object = {p_offer, p_offerposition}

        Try

            m.Invoke(addoncis, x)

        Catch ex As Exception

            Dim e As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)

            If Not e Is Nothing Then
                UserSession.ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" + HtmlEncode(e.msgtext) + "</div><br>", "")
                Return
            Else
                Throw ex
            End If

        End Try


    End Sub

#End Region


End Class
