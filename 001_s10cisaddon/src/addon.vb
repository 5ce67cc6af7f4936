Imports NormeLor
Imports NormeLor.Any
Imports System.Web.HttpUtility
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography
Imports System.Web.Script.Serialization

''' <summary>
''' Add-on class whose public methods return HTML fragments, button lists and report markup built
''' from remote function results. It also drives one shared GUI session to create and change
''' customers, save visit contacts and read production orders. All remote calls use the member
''' buffers rfc_input, rfc_output and rfcmessages, and each helper clears them before use, so calls
''' on one instance must run one after another. GUI work goes through the Shared sapgui session,
''' always under sapguiLock.
''' </summary>
Public Class addon
	Inherits S10_addon
	''' <summary>
	''' Connection settings for the shared GUI session. ReadSapSettings overwrites all five on every
	''' GUI-driven call, but they are used only while sapgui is still Nothing, so a session that is
	''' already logged on keeps the settings it was created with.
	''' </summary>
	Public Shared sapconnect, sapconnectclient, sapconnectuser, sapconnectpassword, sapconnectlanguage As String
	''' <summary>
	''' Per-instance cache of characteristic value lists, keyed by characteristic name.
	''' characteristics_read skips any name already present, so on a reused instance later calls see
	''' the list loaded first. BuildCustomerClassification also writes an "objectKey" entry here.
	''' </summary>
	Public characteristicsDictionary As Dictionary(Of String, Object) = New Dictionary(Of String, Object)()

	' Variable, um die Gui zwischenzuspeichern
	Public Shared sapgui As guinet.sapguisession = Nothing ' global sapgui-Session
	''' <summary>
	''' Every method that touches sapgui takes this lock before its Nothing check, so the session is
	''' created and logged on at most once even when requests overlap. An Exit Sub inside a SyncLock
	''' block still releases the lock.
	''' </summary>
	Private Shared ReadOnly sapguiLock As New Object ' eine Anfrage nach der anderen steuert die globale sapgui-Session
	Public Function UserParameters(ByVal username As String) As Boolean
		Dim pa As Boolean = False
		Return pa
	End Function

	''' <summary>
	''' Scale factor for the sales chart in CreateReportSales2. Every pixel and font size there is
	''' multiplied by it, while the img tag keeps the unscaled 650×450, so with 2 the PNG is
	''' 1300×900 and the browser shrinks it by half. Because the field is Shared, changing it
	''' affects all instances.
	''' </summary>
	Public Shared CHARTFAC As Integer = 2
	''' <summary>
	''' Returns true if the ticket is valid
	''' </summary>
	Public Function CheckTicket(ByVal ticket As String, ByVal user As String, ByVal ipaddress As String) As Boolean
		If ticket = "cismobiletrialversion2013" Then
			Return True
		Else
			Return False
		End If
	End Function

	Public Function buildAdministrationAddonButtons(ByVal keys As System.Collections.Generic.Dictionary(Of String, String), ByRef buttons As String) As String
		Return ""

	End Function

	Public Function RequestTicket(params() As Object) As String
		Dim ipaddress As String, rootpath As String, user As String
		rootpath = UserSession.RootPath
		user = UserSession.User
		ipaddress = UserSession.ClientIPAddress

		Return ""
	End Function

	''' <summary>
	''' Builds a random key of readable characters whose length, capitals and digits are controlled
	''' by the four entries of params. All random numbers come from SecureRandomNext.
	''' </summary>
	Public Function GenerateTicketKey(params() As Object) As String
		Dim consonants As String, numbers As String, numLetters As Integer
		Dim vowels As String, i As Integer, maxLetters As Integer
		Dim minLetters As Integer, password As String, n As Integer
		Dim Pool As ArrayList, caps As Boolean, numerical As Boolean
		Dim digits As String

		' params is read by position: minimum length, maximum length, caps flag, digits flag. The
		' values are converted implicitly from Object, so an entry that cannot become Integer or
		' Boolean throws at these assignments.
		minLetters = params(0)
		maxLetters = params(1)
		caps = params(2)
		numerical = params(3)

		password = ""

		' The variable named consonants also contains vowels, and the one named numbers holds
		' capital letters. The names stand as they are; only the contents decide which characters
		' can appear.
		consonants = "abcdfghijklmnopqrstuvwxyz"
		vowels = "aeiou"
		numbers = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
		digits = "0123456789"
		' SecureRandomNext excludes its upper bound, so adding one makes maxLetters reachable:
		' with 6 and 8 the key has 6, 7 or 8 positions. If maxLetters is below minLetters,
		' SecureRandomNext returns minLetters.
		numLetters = SecureRandomNext(minLetters, maxLetters + 1)
		' The pool always holds the lower-case set and the vowel set, plus capitals and digits
		' when those are requested. A middle position first picks one set uniformly and then a
		' character from it, so the five vowels are drawn as often as the larger sets.
		Pool = New ArrayList
		Pool.Add(consonants)
		Pool.Add(vowels)
		If (caps = True) Then Pool.Add(numbers)
		If (numerical = True) Then Pool.Add(digits)

		' The first position is a capital when caps is set and lower case otherwise. Positions
		' strictly between first and last come from the pool. The last position is a digit when
		' numerical is set and lower case otherwise. When numLetters is 1, both the first and the
		' last rule fire and the result has two characters. At 0 or less the loop is skipped and
		' "" is returned.
		For i = 1 To numLetters
			If (caps = True And i = 1) Then
				password = password & numbers.Substring(SecureRandomNext(0, numbers.Length - 1), 1)
			ElseIf i = 1 Then
				password = password & consonants.Substring(SecureRandomNext(0, consonants.Length - 1), 1)
			End If


			If (i > 1) And (i < numLetters) Then
				n = SecureRandomNext(0, Pool.Count)
				password = password & Pool(n).Substring(SecureRandomNext(0, Pool(n).Length - 1), 1)
			End If

			' Example with length 4 and both flags set: capital, pool character, pool character,
			' digit, in that order.
			If (numerical = True) And (i = numLetters) Then
				password = password & digits.Substring(SecureRandomNext(0, digits.Length - 1), 1)
			ElseIf i = numLetters Then
				password = password & consonants.Substring(SecureRandomNext(0, consonants.Length - 1), 1)
			End If

		Next


		Return password
	End Function

	' Zufallszahl im Bereich [minValue, maxValue) aus einem kryptographischen Generator
	Private Shared Function SecureRandomNext(ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
		' An empty or inverted range returns minValue without drawing any bytes, so a call whose
		' maxValue equals minValue always yields minValue.
		If maxValue <= minValue Then Return minValue
		Dim bytes(3) As Byte
		Using rng As New RNGCryptoServiceProvider()
			rng.GetBytes(bytes)
		End Using
		' The span is computed in Long so that a range wider than Int32, such as Integer.MinValue
		' to Integer.MaxValue, does not overflow. minValue plus a remainder below the span is
		' always below maxValue, so the result fits back into Integer.
		Dim range As Long = CLng(maxValue) - CLng(minValue)
		' Four random bytes become an unsigned 32-bit value that is reduced modulo the span. For
		' bounds 0 and 26, a draw of 100 gives 100 mod 26 = 22.
		Return CInt(minValue + (BitConverter.ToUInt32(bytes, 0) Mod range))
	End Function

	Public Function MyClients(keys As Dictionary(Of String, String), ByRef customernumbers() As String) As Boolean
		MyClients = False
		If Not MyClients Then Return False
		' rfc_input, rfc_output and rfcmessages are shared by every method here. Each method
		' clears the buffers first, so rows from an earlier request must be read before the next
		' helper runs.
		rfc_input.Clear()
		rfc_output.Clear()
		Dim ranschrift As addonsimplestring
		ranschrift = rfc_input.AddNew
		ranschrift.content = GetItem(keys, "USERNAME")
		ranschrift = rfc_input.AddNew
		ranschrift.content = GetItem(keys, "VKORG")
		ranschrift = rfc_input.AddNew
		ranschrift.content = GetItem(keys, "VTWEG")
		ranschrift = rfc_input.AddNew
		ranschrift.content = GetItem(keys, "SPART")

		' The four input rows carry no names, only content, so their order (USERNAME, VKORG,
		' VTWEG, SPART) is what distinguishes them. rfc_output is read only after
		' RfcExecuteDeferredCalls, the same pairing used throughout this class.
		ic.RfcRequest("CISADDON.MYCLIENTS", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)
		' The out array is sized to the number of returned rows and filled in row order. With no
		' rows the upper bound is -1, which yields an empty array rather than Nothing.
		ReDim customernumbers(rfc_output.Count - 1)
		Dim n As Integer = 0
		Dim sadmc As addonsimplestring
		For Each sadmc In rfc_output
			customernumbers(n) = sadmc.content
			n = n + 1
		Next
		Return True
	End Function


	Public Function MyAdmlist(keys As Dictionary(Of String, String), ByRef pnumbers() As String) As Boolean
		MyAdmlist = False
		If Not MyAdmlist Then Return False
		' The input is the VKORG, VTWEG and SPART values in that order, without the user name row
		' that MyClients sends first.
		rfc_input.Clear()
		rfc_output.Clear()
		Dim ranschrift As addonsimplestring
		ranschrift = rfc_input.AddNew
		ranschrift.content = GetItem(keys, "VKORG")
		ranschrift = rfc_input.AddNew
		ranschrift.content = GetItem(keys, "VTWEG")
		ranschrift = rfc_input.AddNew
		ranschrift.content = GetItem(keys, "SPART")

		ic.RfcRequest("CISADDON.MYADMLIST", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)
		' As in MyClients, one array slot per returned row, and an empty array when nothing comes
		' back.
		ReDim pnumbers(rfc_output.Count - 1)
		Dim n As Integer = 0
		Dim sadmc As addonsimplestring
		For Each sadmc In rfc_output
			pnumbers(n) = sadmc.content
			n = n + 1
		Next
		Return True
	End Function

	Public Function MyEquipments(keys As Dictionary(Of String, String)) As Boolean
		Return True
	End Function


	Public Function BuildEquipmentAddon1(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Return ""
	End Function

	Public Function BuildCustomerAddon1(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim f As New StringBuilder

		f.Append("<div class='container' style='width:100%; padding-bottom:0px; padding-top:8px; clear:both;'>")
		f.Append("<span style='display:none' title='key:testkey'>Details zu Kunde " & GetItem(keys, "KUNNR").TrimStart("0") & "</span>")
		f.Append("<div class='arrowplus' ")
		f.Append("ontouchstart='get_sessionobject().select_addon_object(this,""" & HtmlEncode("CustomerAddon1Details") & """); return false;' ")
		f.Append("onclick='get_sessionobject().select_addon_object(this,""" & HtmlEncode("CustomerAddon1Details") & """); return false;' ")
		f.Append("style='width:20px; margin-right:4px; background-color:transparent;'> &nbsp;")
		f.Append("</div>")
		f.Append("<!-- Timestamp: " & DateTime.Now.Ticks.ToString & " -->")
		f.Append("<div class='processingmessage'>")
		f.Append("wird geladen")
		f.Append("</div>")
		f.Append("<div class='g-float-left' style='color:#606060; font-size:13px;  font-weight:bold;  margin-top:2px;'>")
		f.Append("Mehr Details")
		f.Append("</div>")
		f.Append("</div>")

		Return ""
	End Function

	Public Function BuildCustomerAddon1Details(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		' GetItem upper-cases the key, so this reads the entry stored as TESTKEY and returns ""
		' when it is absent.
		Dim returnString As String = GetItem(keys, "testkey")
		Return returnString
	End Function

	Public Function BuildCustomerAddon4(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Return ""
	End Function

	Public Function BuildMyCustomersButtons2(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim f As New StringBuilder

		f.Append("<div class='container' style='width:100%; padding-bottom:0px; padding-top:10px; clear:both;'>")
		f.Append("<div class='arrowplus' ")
		' Touch and click both pass the id "NewCustomer" to select_addon_object; that id is the
		' suffix of BuildNewCustomer in this class.
		f.Append("ontouchstart='get_sessionobject().select_addon_object(this,""" & HtmlEncode("NewCustomer") & """); return false;' ")
		f.Append("onclick='get_sessionobject().select_addon_object(this,""" & HtmlEncode("NewCustomer") & """); return false;' ")
		f.Append("style='width:20px; margin-right:4px; background-color:transparent;'> &nbsp;")
		f.Append("</div>")
		f.Append("<span style='color: rgb(32, 32, 32); padding-left: 2px; font-size: 12pt; font-weight: 600;'>")
		f.Append(ic.MessageText("TEXT_CUSTOMER_CREATE"))
		f.Append(" </span>")
		' DateTime.Now.Ticks in an HTML comment makes each rendering of this fragment different
		' from the previous one.
		f.Append("<!-- Timestamp: " & DateTime.Now.Ticks.ToString & " -->")
		f.Append("<div class='processingmessage'>")
		f.Append(ic.MessageText("TEXT_LOADING_CUSTOMER_CREATE"))
		f.Append("</div>")
		f.Append("</div>")
		Return f.ToString
	End Function

	Public Function BuildNewCustomer(ByVal keys As System.Collections.Generic.Dictionary(Of String, String), ByRef buttons As String) As String
		Dim form As String
		' The result is only a zero-sized iframe. The page it loads is chosen by the session
		' language inside the path, so each language needs its own views.<language> folder
		' containing KundenAnlegen.html.
		form = "<iframe style='width:0px; height:0px;border:0px;' src='../../../config/myaddons/views." & ic.Session.Language & "/KundenAnlegen.html'></iframe>"
		Return form
	End Function

	Public Sub SaveNewCustomer(ByVal keys As System.Collections.Generic.Dictionary(Of String, String), ByVal addonKeys As System.Collections.Generic.Dictionary(Of String, Object))
		Dim newCunomer As Boolean = True
		' Each mandatory field is checked on its own and reports its own message, so the user sees
		' every missing field at once. All four keys must exist in addonKeys, because the
		' dictionary indexer throws KeyNotFoundException for an absent key.
		If addonKeys("NAME1").trim = "" Then
			ic.InfoMessage("SAVE_CUSTOMERDATA_MISSING_NAME1")
			newCunomer = False
		End If
		If addonKeys("COUNTRY").trim = "" Then
			ic.InfoMessage("SAVE_CUSTOMERDATA_MISSING_COUNTRY")
			newCunomer = False
		End If
		If addonKeys("SORT1").trim = "" Then
			ic.InfoMessage("SAVE_CUSTOMERDATA_MISSING_SORT1")
			newCunomer = False
		End If
		If addonKeys("CITY").trim = "" Then
			ic.InfoMessage("SAVE_CUSTOMERDATA_MISSING_CITY")
			newCunomer = False
		End If
		If Not newCunomer Then
			Exit Sub
		End If

		' The settings are read before the lock is taken; they matter only if the session has to
		' be created below.
		ReadSapSettings(keys)

		SyncLock sapguiLock
		' Lazy creation of the single shared session: the first caller in any method logs on, and
		' every later caller reuses that logged-on session.
		If sapgui Is Nothing Then
			sapgui = New guinet.sapguisession(sapconnect, sapconnectclient, sapconnectuser, sapconnectpassword, sapconnectlanguage)
			sapgui.Logon()
		End If

		' Starttransaktion
		sapgui.Enter("/nXD01", True, False, False, "")
		' The create transaction has just been started with /n, so it begins fresh from whatever
		' screen was open. The account group comes from the form, and the VKORG, VTWEG and SPART
		' values come from keys.
		sapgui.SetField("RF02D-KTOKD", addonKeys("KTOKD"))
		sapgui.SetField("RF02D-VKORG", GetItem(keys, "VKORG"))
		sapgui.SetField("RF02D-VTWEG", GetItem(keys, "VTWEG"))
		sapgui.SetField("RF02D-SPART", GetItem(keys, "SPART"))
		Dim sErr As String
		sErr = ""
		' sErr is passed to this Enter and read right after it, so a message from the initial
		' screen arrives there. A non-blank value ends the method before any address field is
		' touched.
		sapgui.Enter("", False, True, False, sErr)

		If Not sErr.Trim = "" Then
			ic.InfoMessage("", sErr)
			Exit Sub
		End If

		' Mandatory address fields are set first, then the optional ones. The optional keys must
		' still exist in addonKeys, because every field except URL uses plain indexing.
		sapgui.SetField("ADDR1_DATA-NAME1", addonKeys("NAME1"))
		sapgui.SetField("ADDR1_DATA-COUNTRY", addonKeys("COUNTRY"))
		sapgui.SetField("ADDR1_DATA-SORT1", addonKeys("SORT1"))
		sapgui.SetField("ADDR1_DATA-CITY1", addonKeys("CITY"))

		sapgui.SetField("ADDR1_DATA-NAME2", addonKeys("NAME2"))
		sapgui.SetField("ADDR1_DATA-STREET", addonKeys("STREET"))
		sapgui.SetField("ADDR1_DATA-HOUSE_NUM1", addonKeys("STREETNO"))
		sapgui.SetField("ADDR1_DATA-POST_CODE1", addonKeys("PLZ"))
		sapgui.SetField("ADDR1_DATA-LANGU", addonKeys("LANGUAGE"))

		sapgui.SetField("SZA1_D0100-TEL_NUMBER", addonKeys("PHONE"))
		sapgui.SetField("SZA1_D0100-FAX_NUMBER", addonKeys("FAX"))

		Dim uri As String
		uri = ""
		' URL is the only key read with TryGetValue. When it is absent or blank, the communication
		' grid is never opened.
		If addonKeys.TryGetValue("URL", uri) Then
			If Not uri.Trim = "" Then
				' =$MCO opens the communication-type grid. The loop below searches it for the row
				' whose COMM_TYPE reads URI.
				sapgui.Enter("=$MCO", False, True, False, sErr)
				If Not sErr.Trim = "" Then
					ic.InfoMessage("", sErr)
					sapgui.Enter("/n", True, False, False, "")
					Exit Sub
				End If

				Dim co As Boolean = False
				Dim i As Integer = 1
				Dim s As String
				' At most 20 rows are inspected, starting at row 1. If the URI row is not among
				' them, the configuration message below is shown and the method ends.
				Do While i <= 20
					s = sapgui.GetGridCell(i, "COMM_TYPE")
					If s.Trim = "URI" Then
						sapgui.ClickGridCell(i, "COMM_TYPE")
						co = True
						Exit Do
					End If
					i = i + 1
				Loop
				If co = False Then
					ic.InfoMessage("", "Fehler in Konfiguration: Homepage konnte nicht eingetragen werden (Customizing?)")
					Exit Sub
				End If

				If co Then
					' These steps confirm the chosen row, put the address into ADURI-URI_SCREEN
					' and confirm again. Any reported message leads to /n, which leaves the
					' transaction without the save step.
					sapgui.Enter("", True, False, False, "")
					If Not sErr.Trim = "" Then
						ic.InfoMessage("", sErr)
						sapgui.Enter("/n", True, False, False, "")
						Exit Sub
					End If
					sapgui.SetField("ADURI-URI_SCREEN", uri)
					sapgui.Enter("", True, False, False, "")
					If Not sErr.Trim = "" Then
						ic.InfoMessage("", sErr)
						sapgui.Enter("/n", True, False, False, "")
						Exit Sub
					End If
				End If
			End If
		End If
		sErr = ""
		' =TAB04 switches to the tab that holds KNA1-BRSCH. BRANCH must therefore be present in
		' addonKeys as well.
		sapgui.Enter("=TAB04", False, True, False, sErr)
		sapgui.SetField("KNA1-BRSCH", addonKeys("BRANCH"))

		' Partnertabelle
		sErr = ""
		' /27 opens the partner table. Row 1 receives role VE with the PERNR value from keys as
		' the partner number.
		sapgui.Enter("/27", False, True, False, sErr)
		sapgui.SetTableCell(1, "KNVP-PARVW", "VE")
		sapgui.SetTableCell(1, "RF02D-KTONR", GetItem(keys, "PERNR"))

		' Kunde sichern
		sErr = ""
		' /11 saves. Only a returned message stops the flow, so a save that produces no message is
		' treated as success.
		sapgui.Enter("/11", False, True, False, sErr)
		If Not sErr.Trim = "" Then
			ic.InfoMessage("", sErr)
			Exit Sub
		End If

		' After saving, XD03 is entered and the customer number is read from its RF02D-KUNNR field
		' rather than from the save message.
		sapgui.Enter("/nXD03", True, False, False, "")

		Dim KUNNR As String
		KUNNR = sapgui.GetField("RF02D-KUNNR")
		Dim KUNNR_unpadded As String
		KUNNR_unpadded = KUNNR
		' The unpadded form is used for the message to the user; the padded form has ten digits,
		' so 4711 becomes 0000004711.
		KUNNR = KUNNR.PadLeft(10, "0"c)

		' InsertItem upper-cases the key and replaces any earlier value, so the caller finds the
		' new number under RETURN_NEWCUSTOMERNUMBER in keys.
		InsertItem(keys, "RETURN_NEWCUSTOMERNUMBER", KUNNR)
		ic.InfoMessage("SAVE_NEW_CUSTOMER_SUCCESS", KUNNR_unpadded)

		End SyncLock
	End Sub


	Public Function BuildCustomerInfoButtons3(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim css As String
		Dim title As String = ic.MessageText("CLASSIFICATION_BUTTONTEXT")

		Dim processingMessage As String = ic.MessageText("CLASSIFICATION_PROCESSINGMSG")

		' The returned markup is exactly what BuildCustomerClassification produces for the same
		' keys.
		css = BuildCustomerClassification(keys, buttons)

		Return css
	End Function


	Public Function BuildCustomerClassification(ByVal keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim pruefnr As String
		Dim html As String = ""
		Dim form As String

		' Daten holen und auf der ADDON-Seite anzeigen
		Dim pa As Dictionary(Of String, Object)
		Dim kunnr As String = GetItem(keys, "KUNNR")
		Dim vkorg As String = GetItem(keys, "VKORG")
		Dim vtweg As String = GetItem(keys, "VTWEG")
		Dim spart As String = GetItem(keys, "SPART")

		' Class type 011 on table KNA1 is used both to find the customer's classes and to read
		' their values, so the two calls must stay in step.
		Dim classtype As String = "011"
		Dim classesObject As String = "KNA1"
		' Get_Class_Of_Object, characteristics_read and classification_object_read all clear and
		' refill the shared buffers. Each of them finishes reading its rows before the next one
		' starts, which is why they run strictly in sequence here.
		Dim classes As String = Get_Class_Of_Object(kunnr, classesObject, classtype)

		pa = New Dictionary(Of String, Object)()
		Dim addonKeys As New Dictionary(Of String, Object)

		' Each characteristics_read adds one value list to the instance dictionary, or adds
		' nothing when that name is already cached from an earlier call on this instance.
		characteristics_read("ZUFRIEDEN", characteristicsDictionary)

		characteristics_read("AKZEPTANZ", characteristicsDictionary)

		characteristics_read("SONDEROEFFUNG", characteristicsDictionary)

		characteristics_read("BONUSPROGRAMM", characteristicsDictionary)

		characteristics_read("WP_TEILNEHMER_01", characteristicsDictionary)

		characteristics_read("BENZINMARKE", characteristicsDictionary)

		html = "<div class=""colhead01 g-text-left"" style=""width: 950px;""><div class=""colhead"" style=""width: 35px;""></div><div class=""colhead"" style=""width: 450px;"">" + ic.MessageText("TEXT_CUSTOMERDATA") + "</div></div>"

		' Classes arrive joined by ";". An empty result still yields one empty entry, so
		' classification_object_read then runs once with a blank class name. All classes write
		' into the same pa, so a characteristic shared by two classes keeps the later value and
		' the joined captions.
		For Each pruefnr In classes.Split(";")
			classification_object_read(pruefnr, classtype, ic.Session.Language, kunnr, classesObject, pa)
			' objectKey in the characteristics dictionary keeps the number as received, while
			' addonKeys below gets it without leading zeros; SaveCustomerData later reads the
			' latter.
			characteristicsDictionary("objectKey") = kunnr
		Next

		addonKeys("objectKey") = kunnr.TrimStart("0")

		' The CUSTOMER_DATA input is positional: customer number, VKORG, VTWEG, SPART.
		rfc_input.Clear()
		rfc_output.Clear()
		Dim ranschrift As addonsimplestring
		ranschrift = rfc_input.AddNew
		ranschrift.content = kunnr
		ranschrift = rfc_input.AddNew
		ranschrift.content = vkorg
		ranschrift = rfc_input.AddNew
		ranschrift.content = vtweg
		ranschrift = rfc_input.AddNew
		ranschrift.content = spart
		ic.RfcRequest("CISADDON.CUSTOMER_DATA", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)
		Dim oneTuple As addonsimplestring
		For Each oneTuple In rfc_output

			' Each row is tab-separated. Field 0 is ignored, and fields 1 to 4 must exist,
			' otherwise the indexing throws. If several rows come back, the last row's values
			' remain.
			Dim singleTuple() As String = oneTuple.content.Split(Chr(9))

			addonKeys("TELNR_LONG") = singleTuple(1)
			addonKeys("FAXNR_LONG") = singleTuple(2)
			addonKeys("URL") = singleTuple(3)
			addonKeys("EMAIL") = singleTuple(4)

		Next


		' The three dictionaries become JSON and are placed in single-quoted data attributes of a
		' zero-sized iframe that loads Kundendaten.html for the session language.
		Dim serializer As New JavaScriptSerializer()
		Dim jsonObject As String = serializer.Serialize(pa)
		Dim jsonCharacteristics As String = serializer.Serialize(characteristicsDictionary)
		Dim jsonAddonKeys As String = serializer.Serialize(addonKeys)

		form = "<iframe style='width:0px; height:0px;border:0px;' data-dictionaryvalues='" + jsonObject + "' data-dictionaryoptions='" + jsonCharacteristics + "' data-dictionarycustomerdata='" + jsonAddonKeys + "' src='../../../config/myaddons/views." + ic.Session.Language + "/Kundendaten.html'></iframe>"
		html = html + form
		Return html
	End Function

	Public Sub SaveCustomerData(ByVal keys As System.Collections.Generic.Dictionary(Of String, String), ByVal addonKeys As System.Collections.Generic.Dictionary(Of String, Object))

		Dim InputChangedStatus As String = ""
		' An inputChanged value of "0" skips the whole update, including the logon. When the key
		' is absent, the update runs.
		If addonKeys.TryGetValue("inputChanged", InputChangedStatus) Then
			If InputChangedStatus = "0" Then
				Exit Sub
			End If
		End If

		ReadSapSettings(keys)

		Dim kunnr As String = ""

		SyncLock sapguiLock
		If sapgui Is Nothing Then
			sapgui = New guinet.sapguisession(sapconnect, sapconnectclient, sapconnectuser, sapconnectpassword, sapconnectlanguage)
			sapgui.Logon()
		End If

		Dim msg As String
		msg = ""
		' /nVD02 opens the change transaction. msg is passed so that a message raised at once
		' stops the method before any field is set.
		sapgui.Enter("/nVD02", False, True, False, msg)
		If Not msg.Trim = "" Then
			ic.InfoMessage("", msg)
			Exit Sub
		End If

		Dim kunnrpadded As String = ""
		' objectKey holds the customer number without leading zeros, as
		' BuildCustomerClassification put it into the form data. When it is absent, the number
		' field keeps whatever the screen shows.
		If addonKeys.TryGetValue("objectKey", kunnrpadded) Then
			sapgui.SetField("RF02D-KUNNR", kunnrpadded)
		End If
		sapgui.SetField("RF02D-VKORG", GetItem(keys, "VKORG"))
		sapgui.SetField("RF02D-VTWEG", GetItem(keys, "VTWEG"))
		sapgui.SetField("RF02D-SPART", GetItem(keys, "SPART"))

		sapgui.Enter("", True, True, False, "")

		Dim i As Integer
		' Polling loop: each pass waits one second and presses Enter again while screen
		' SAPMF02D.7101 is still shown. The counter starts at 10 and reaches 0 after ten passes;
		' the eleventh pass finds 0 and reports Timeout, after eleven one-second waits in total.
		i = 10
LoopOverNewCustomer:
		System.Threading.Thread.Sleep(1000)
		sapgui.Enter("", True, True, False, "")
		If i <= 0 Then
			ic.InfoMessage("", "Timeout")
			Exit Sub
		Else
			i = i - 1
		End If
		If sapgui.ScreenId = "SAPMF02D.7101" Then
			GoTo LoopOverNewCustomer
		End If


		If Not msg.Trim = "" Then
			ic.InfoMessage("", msg)
			sapgui.Enter("/n", True, False, False, "")
		Else
			' Website setzen
			Dim uri As String
			uri = ""
			If addonKeys.TryGetValue("URL", uri) Then
				If Not uri.Trim = "" Then
					sapgui.Enter("=$MCO", False, True, False, msg)
					If Not msg.Trim = "" Then
						ic.InfoMessage("", msg)
						sapgui.Enter("/n", True, False, False, "")
						Exit Sub
					End If

					Dim row As Integer = 1
					' The search stops at the first row whose COMM_TYPE is URI. AndAlso prevents
					' GetGridCell from being called for row 21, so a row value above 20 means no
					' match among rows 1 to 20.
					Do While row <= 20 AndAlso sapgui.GetGridCell(row, "COMM_TYPE").Trim <> "URI"
						row = row + 1
					Loop
					If row > 20 Then
						ic.InfoMessage("", "Fehler in Konfiguration: Homepage konnte nicht eingetragen werden (Customizing?)")
						sapgui.Enter("/n", True, False, False, "")
						Exit Sub
					End If
					sapgui.ClickGridCell(row, "COMM_TYPE")

					sapgui.Enter("", True, False, False, "")
					If Not msg.Trim = "" Then
						ic.InfoMessage("", msg)
						sapgui.Enter("/n", True, False, False, "")
						Exit Sub
					End If

					sapgui.SetField("ADURI-URI_SCREEN", uri)

					sapgui.Enter("", True, False, False, "")
					If Not msg.Trim = "" Then
						ic.InfoMessage("", msg)
						sapgui.Enter("/n", True, False, False, "")
						Exit Sub
					End If
				End If
			End If
			msg = ""
			' msg is reset before the save, so only a message from the /11 step is reported. In
			' both outcomes, /n then leaves the transaction.
			sapgui.Enter("/11", False, True, False, msg)
			If msg.Trim = "" Then
			Else
				' Fehler
				ic.InfoMessage("", msg)
			End If
			sapgui.Enter("/n", True, False, False, "")

		End If
		End SyncLock
	End Sub

	Public Function BuildVisitDetailAddon1(keys As Dictionary(Of String, String), ByRef buttons As String) As String

		Return ""
	End Function
	Public Function BuildTouchVisit1(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim visitid As String = keys("VISITID")
		Return ""
	End Function

	Public Function BuildTouchVisit2(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim visitid As String = keys("VISITID")
		Return ""
	End Function


	Public Sub customervisit_save_addon(keys As System.Collections.Generic.Dictionary(Of String, String), addonKeys As System.Collections.Generic.Dictionary(Of String, Object))
		' An empty VISITID in the form data creates a new contact. Otherwise the contact with that
		' id is searched for and changed.
		Dim visitid As String = GetItem(addonKeys, "VISITID")
		ReadSapSettings(keys)

		SyncLock sapguiLock
		If sapgui Is Nothing Then
			sapgui = New guinet.sapguisession(sapconnect, sapconnectclient, sapconnectuser, sapconnectpassword, sapconnectlanguage)
			sapgui.Logon()
		End If
		Dim msg, comment As String
		Dim ctexts, part1, part2 As ArrayList
		msg = ""
		' /nVC01N starts the contact transaction fresh from whatever screen the shared session was
		' on.
		sapgui.Enter("/nVC01N", True, False, False, "")
		' The expected first screen is SAPLV43D.0103. On any other screen an error message is
		' raised that carries the session's current message text.
		If Not sapgui.ScreenId = "SAPLV43D.0103" Then
			ic.ErrorMessage("", "Transaction VC01N not callable. Authorization problem? " & sapgui.MessageText)
		End If
		'---------------------
		If visitid = "" Then
			' For a new contact, the KTAAR combobox is set from the form. The helper's return text
			' is ignored here, so a key the box does not offer leaves the box unchanged.
			Dim kschl As String = GetItem(addonKeys, "VBKAKOM-KTAAR")
			set_combobox_value(sapgui, "VBKAKOM-KTAAR", kschl)
		Else
			' =V43D_GET opens the search, TAB002 selects its tab, the id goes into LOW.1 and the
			' literal AG into LOW.6, and two Enter presses follow.
			sapgui.Enter("=V43D_GET")
			sapgui.Click("TAB002")
			sapgui.SetField("G_SELFLD_TAB-LOW.1", visitid)
			sapgui.SetField("G_SELFLD_TAB-LOW.6", "AG") 'Selbstdefinierte ID
			sapgui.Enter()
			sapgui.Enter()
			If sapgui.MessageNumber = "025" Then
				' für diese ID gibt es keinen Eintrag
				ic.ErrorMessage("", sapgui.MessageText)
			End If
		End If
		' Any pending message text is passed on as an info message before the form values are
		' written.
		If Not sapgui.MessageText = "" Then
			ic.InfoMessage(sapgui.MessageText)
		End If
		'-----veränderte Daten eintragen

		sapgui.SetField("VBKAKOM-KTABG", GetItem(addonKeys, "VBKAKOM-KTABG")) 'Begindatum
		' GetItem returns "" for an absent key, so a field missing from the form writes an empty
		' string into its screen field.
		sapgui.SetField("VBKAKOM-KTABT", GetItem(addonKeys, "VBKAKOM-KTABT"))
		sapgui.SetField("VBKAKOM-KTAEN", GetItem(addonKeys, "VBKAKOM-KTAEN"))
		sapgui.SetField("VBKAKOM-KTAET", GetItem(addonKeys, "VBKAKOM-KTAET"))
		sapgui.SetField("VBKAKOM-KTEXT", GetItem(addonKeys, "VBKAKOM-KTEXT"))

		' For these three comboboxes a key not found leaves the box unchanged, because
		' set_combobox_value only sets a field on a key match or on an empty value.
		set_combobox_value(sapgui, "VBKAKOM-KTAGR", GetItem(addonKeys, "VBKAKOM-KTAGR"))
		set_combobox_value(sapgui, "VBKAKOM-KTAST", GetItem(addonKeys, "VBKAKOM-KTAST")) 'Status  
		set_combobox_value(sapgui, "VBKAKOM-KTAER", GetItem(addonKeys, "VBKAKOM-KTAER")) 'Erledigt?

		sapgui.SetField("VBKAKOM-VKORG", GetItem(keys, "VKORG"))
		sapgui.SetField("VBKAKOM-VTWEG", GetItem(keys, "VTWEG"))
		sapgui.SetField("VBKAKOM-SPART", GetItem(keys, "SPART"))

		sapgui.SetField("VBKAKOM-KTA01", GetItem(addonKeys, "VBKAKOM-KTA01"))
		sapgui.SetField("VBKAKOM-KTA02", GetItem(addonKeys, "VBKAKOM-KTA02"))
		sapgui.SetField("VBKAKOM-KTA03", GetItem(addonKeys, "VBKAKOM-KTA03"))
		sapgui.SetField("VBKAKOM-KTA04", GetItem(addonKeys, "VBKAKOM-KTA04"))
		sapgui.SetField("VBKAKOM-KTA05", GetItem(addonKeys, "VBKAKOM-KTA05"))
		sapgui.SetField("VBKAKOM-KTA06", GetItem(addonKeys, "VBKAKOM-KTA06"))
		sapgui.SetField("VBKAKOM-KTA07", GetItem(addonKeys, "VBKAKOM-KTA07"))
		sapgui.SetField("VBKAKOM-KTA08", GetItem(addonKeys, "VBKAKOM-KTA08"))
		sapgui.SetField("VBKAKOM-KTA09", GetItem(addonKeys, "VBKAKOM-KTA09"))
		sapgui.SetField("VBKAKOM-KTA10", GetItem(addonKeys, "VBKAKOM-KTA10"))

		' Partner 1 always comes from KUNNR in keys; partners 2 and 3 come from the form.
		sapgui.SetField("GV_DYNP_PARTNER_1", GetItem(keys, "KUNNR"))
		sapgui.SetField("GV_DYNP_PARTNER_2", GetItem(addonKeys, "GV_DYNP_PARTNER_2"))
		sapgui.SetField("GV_DYNP_PARTNER_3", GetItem(addonKeys, "GV_DYNP_PARTNER_3"))

		' One Enter takes over the header data. If screen SAPMSSY0.0120 appears, a second Enter is
		' sent on it.
		sapgui.Enter()
		If sapgui.ScreenId = "SAPMSSY0.0120" Then
			sapgui.Enter()
		End If


		' CVTEXTS must be an ArrayList of string arrays: index 0 is the text id, 1 its language
		' and 3 the text. DirectCast throws if the entry has another type.
		ctexts = DirectCast(addonKeys.Item("CVTEXTS"), ArrayList)
		For Each ctext As String() In ctexts
			'Kommentare in Originalsprache nur
			If ctext(1) = NormeLor.Any.UserSession.SAPLanguageInt Then
				' set_combobox_value returns "" only when the id is among the offered text types,
				' so a text is written only for ids the screen lists.
				If set_combobox_value(sapgui, "LV70T-TDID", ctext(0)) = "" Then
					set_combobox_value(sapgui, "LV70T-SPRAS", NormeLor.Any.UserSession.Language.ToUpper)
					comment = ctext(3)
					' The client marks line breaks as &<br>&. They become carriage returns, and
					' leading or trailing ones are trimmed, so "a&<br>&b&<br>&" becomes a, CR, b.
					comment = comment.Replace("&<br>&", Chr(13))
					comment = comment.Trim(Chr(13))
					Dim g = sapgui.GetField("LONGTEXT")
					' The field is touched only when the trimmed texts differ, so an unchanged
					' comment causes no edit.
					If sapgui.GetField("LONGTEXT").Trim <> comment.Trim Then
						' An empty comment is written as a single tab character rather than as an
						' empty string.
						If comment = "" Then
							comment = Chr(9)
						End If
						sapgui.SetField("LONGTEXT", comment)
						' A read-back that differs from what was written triggers one TP_DELETE
						' and a second write; that second write is not read back.
						If sapgui.GetField("LONGTEXT") <> comment Then
							' nochmals probieren (sapgui floppt manchmal)
							sapgui.Enter("TP_DELETE", True, False, False, "")
							sapgui.SetField("LONGTEXT", comment)
						End If
					End If
				End If
			End If
		Next

		' PERS1_SEL and PERS2_SEL are ArrayLists of string arrays, with the partner number at
		' index 0 and "X" at index 2 for a partner still to be placed. The loops below clear that
		' flag as each partner is placed, so the arrays inside addonKeys change in place.
		part1 = DirectCast(addonKeys.Item("PERS1_SEL"), ArrayList) 'Partner1 (=x)
		part2 = DirectCast(addonKeys.Item("PERS2_SEL"), ArrayList) 'Partner2 (=x)

		' The partner tab is edited only when either list has more than one entry or the contact
		' is new. An existing contact with at most one entry per list keeps its saved partners.
		If (part1.Count > 1 Or part2.Count > 1) Or visitid = "" Then
			sapgui.Enter("=T/V43D_02")
			Dim i As Integer
			i = 0
			' Table rows are read from index 0 until a row with an empty PARVW, so i ends at the
			' first free row, where leftover partners are appended further down.
			Do Until sapgui.GetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARVW") = ""

				Dim PARVW As String = sapgui.GetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARVW")
				Dim PARTNER = sapgui.GetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARTNER")
				' An AP row is kept if its partner, compared without leading zeros, is still
				' flagged. Otherwise it is overwritten with the next flagged partner, or with 0
				' when none is left. Example: rows AP 100 and AP 200 with part1 entries 100 X and
				' 300 X keep 100, replace 200 with 300, and append nothing afterwards.
				If PARVW = "AP" Then
					Dim done As Boolean = False
					For Each zeile As String() In part1
						If zeile(0).TrimStart("0") = PARTNER.TrimStart("0") And zeile(2) = "X" Then
							zeile(2) = ""
							done = True
							Exit For
						End If
					Next
					If Not done Then
						For Each zeile As String() In part1
							If zeile(2) = "X" Then
								zeile(2) = ""
								sapgui.SetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARTNER", zeile(0), True)
								done = True
								Exit For
							End If
						Next
					End If
					If Not done Then
						sapgui.SetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARTNER", "0", True)
					End If
				End If

				' The second role code comes from PARVW_ZM in keys. Its rows are handled exactly
				' like AP rows, but against part2.
				If PARVW = GetItem(keys, "PARVW_ZM") Then
					Dim done As Boolean = False
					For Each zeile As String() In part2
						If zeile(0).TrimStart("0") = PARTNER.TrimStart("0") And zeile(2) = "X" Then
							zeile(2) = ""
							done = True
							Exit For
						End If
					Next
					If Not done Then
						For Each zeile As String() In part2
							If zeile(2) = "X" Then
								zeile(2) = ""
								sapgui.SetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARTNER", zeile(0), True)
								done = True
								Exit For
							End If
						Next
					End If
					If Not done Then
						sapgui.SetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARTNER", "0", True)
					End If
				End If


				i = i + 1
			Loop

			' Flagged partners that were not placed are appended from row i onward: the part1 ones
			' with role AP first, then the part2 ones with the PARVW_ZM role.
			For Each zeile As String() In part1
				If zeile(2) = "X" Then
					sapgui.SetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARVW", "AP", True)
					sapgui.SetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARTNER", zeile(0), True)
					i = i + 1
				End If
			Next
			For Each zeile As String() In part2
				If zeile(2) = "X" Then
					sapgui.SetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARVW", GetItem(keys, "PARVW_ZM"), True)
					sapgui.SetTableCell("SAPLV09CGV_TC_PARTNER_OVERVIEW", i, "PARTNER", zeile(0), True)
					i = i + 1
				End If
			Next



		End If

		' /11 saves. If popup SAPLSPO2.0300 appears, its first option is clicked.
		sapgui.Enter("/11")
		If sapgui.ScreenId = "SAPLSPO2.0300" Then
			sapgui.Click("SPOP-VAROPTION1")
		End If

		' The outcome code is the message id in lower case followed by the number, so V3 and 010
		' give v3010. The codes v3010 and v3078 count as created, and v3021 counts as updated.
		Dim code As String = "" & sapgui.MessageId.ToLower.Trim & sapgui.MessageNumber.Trim
		Dim OKCREATE As Boolean = (code = "v3010" Or code = "v3078")
		Dim OKUPDATE As Boolean = (code = "v3021")
		Dim msgtext As String = sapgui.MessageText
		If visitid = "" And OKCREATE Then
			' A new contact takes its id from the message's first parameter; an existing contact
			' keeps the id it was given.
			visitid = sapgui.MessageParameter1 'P_GUID
		End If

		' Results go back to the caller through addonKeys: the id, the two flags and the message
		' text. All four are set on every run that reaches this point.
		addonKeys("VISITID") = visitid
		addonKeys("CREATION_DONE") = OKCREATE
		addonKeys("UPDATE_DONE") = OKUPDATE
		addonKeys("MSGTEXT") = msgtext


		' /N leaves VC01N before the lock is released, so the next caller of the shared session
		' does not start inside this transaction.
		sapgui.Enter("/N")

		End SyncLock
	End Sub

	Public Function MyUsers(keys As Dictionary(Of String, String), ByRef users() As String) As Boolean
		Dim success As Boolean = False

		If Not success Then
			Return False
		End If

		Return True
	End Function

	Public Function FilterConditions(keys As Dictionary(Of String, String), kschl As String, vtext As String) As Boolean
		Return True
	End Function

	Public Function ProductImagePath(matnr As String) As String
		' Produkt-Material-ID beginnend mit üblicherweise 0.. löschen
		matnr = matnr.TrimStart("0")
		Dim imgpath As String
		' Example: 000000000000012345 gives <RootPath>\productimages\12345.png. A number made only
		' of zeros trims to "" and gives .png.
		imgpath = ic.Session.RootPath & "\productimages\" & matnr & ".png"
		' Only existence is checked. When the file is missing, the fixed default image path is
		' returned instead.
		If Not File.Exists(imgpath) Then
			' Default-Bild
			imgpath = ic.Session.RootPath & "\productimages\no_image_available.png"
		End If
		Return imgpath
	End Function

	Public Function BuildMaterialAddon3(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim bm As New StringBuilder
		Dim am As New addonknmt

		' The record is keyed by VKORG, VTWKU (stored as vtweg), KUNNR and MATNR. When
		' RfcDatabaseRead fails, the method returns an empty string instead of a table.
		am.vkorg = GetItem(keys, "VKORG")
		am.vtweg = GetItem(keys, "VTWKU")
		am.kunnr = GetItem(keys, "KUNNR")
		am.matnr = GetItem(keys, "MATNR")

		If am.ic.RfcDatabaseRead() Then
			Dim kdmat As String = HtmlEncode(am.kdmat)
			Dim postx As String = HtmlEncode(am.postx)
			bm.Append("<table>")

			bm.Append("<tr>")
			bm.Append("<td style='font-size:12px; width:120px; vertical-align:top;'>")
			AppendString(bm, ic.MessageText("MAT_KDMAT"))
			bm.Append("</td>")
			bm.Append("<td style='font-size:13px;  vertical-align:top;' >")
			AppendString(bm, kdmat)
			bm.Append("</td>")
			bm.Append("</tr>")

			bm.Append("<tr>")
			bm.Append("<td style='font-size:12px; width:120px;  vertical-align:top;'>")
			AppendString(bm, ic.MessageText("MAT_POSTX"))
			bm.Append("</td>")
			bm.Append("<td style='font-size:13px;  vertical-align:top;' >")
			AppendString(bm, postx)
			bm.Append("</td>")
			bm.Append("</tr>")


			bm.Append("</table>")
		End If

		Return bm.ToString
	End Function

	Public Function BuildMaterialButtons2(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim lcoc_title As String = ic.MessageText("STOCK_BUTTONTEXT")
		Dim lcoc_message As String = ic.MessageText("STOCK_PROCESSINGMSG")
		Dim cpl_title As String = ic.MessageText("COMPLAINT_BUTTONTEXT")
		Dim cpl_message As String = ic.MessageText("COMPLAINT_PROCESSINGMSG")
		Dim obj_classif_title As String = ic.MessageText("CLASSIFICATION_BUTTONTEXT")
		Dim obj_classif_message As String = ic.MessageText("CLASSIFICATION_PROCESSINGMSG")

		' Button list format: entries separated by commas, each written as id|title|message. The
		' ids match BuildMaterialStock, BuildMaterialComplaints and BuildMaterialClassification in
		' this class, and a title or message containing | or , would break the format.
		buttons = "MaterialStock|" & lcoc_title & "|" & lcoc_message & "," & _
		"MaterialComplaints|" & cpl_title & "|" & cpl_message & "," & _
		"MaterialClassification|" & obj_classif_title & "|" & obj_classif_message
		Return ""
	End Function

	Public Function BuildMaterialStock(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		' The only input row is MATNR.
		rfc_input.Clear()
		rfc_output.Clear()
		Dim addon_lcoc As addonsimplestring
		addon_lcoc = rfc_input.AddNew
		addon_lcoc.content = GetItem(keys, "MATNR")
		' Aufruf RFC
		ic.RfcRequest("CISADDON.MATERIALSTOCK", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)
		'
		Dim lcoc As New StringBuilder

		lcoc.Append("<div class='colhead01' style='width:860px; font-size:13px; margin-bottom:4px;'>")
		lcoc.Append("<div class='colhead' style='float:left; text-align:left; width:60px;'>")
		AppendString(lcoc, ic.MessageText("STOCK_WERKS"))
		lcoc.Append("</div>")

		lcoc.Append("<div class='colhead' style='float:left; text-align:left; width:60px;'>")
		AppendString(lcoc, ic.MessageText("STOCK_LGORT"))
		lcoc.Append("</div>")

		lcoc.Append("<div class='colhead' style='float:left; text-align:left; width:290px;'>")
		AppendString(lcoc, ic.MessageText("STOCK_LGORTNAME"))
		lcoc.Append("</div>")

		lcoc.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
		AppendString(lcoc, ic.MessageText("STOCK_LABST"))
		lcoc.Append("</div>")

		lcoc.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
		AppendString(lcoc, ic.MessageText("STOCK_UMLME"))
		lcoc.Append("</div>")

		lcoc.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
		AppendString(lcoc, ic.MessageText("STOCK_INSME"))
		lcoc.Append("</div>")

		lcoc.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
		AppendString(lcoc, ic.MessageText("STOCK_RETME"))
		lcoc.Append("</div>")

		lcoc.Append("<div class='colhead' style='padding-left:8px;float:left; text-align:left; width:42px;'>")
		AppendString(lcoc, ic.MessageText("STOCK_MEINS"))
		lcoc.Append("</div>")

		lcoc.Append("</div>")
		'
		Dim a() As String
		For Each si As addonsimplestring In rfc_output
			' Each stock row is tab-separated and needs at least nine fields, in this order:
			' WERKS, LGOBE, LGORT, KALAB, LABST, UMLME, INSME, RETME, MEINS. Fewer fields throw
			' IndexOutOfRangeException.
			a = si.content.Split(Chr(9))

			Dim WERKS = a(0)
			Dim LGOBE = a(1)
			Dim LGORT = a(2)
			Dim KALAB = a(3)
			Dim LABST = a(4)
			Dim UMLME = a(5)
			Dim INSME = a(6)
			Dim RETME = a(7)
			Dim MEINS = a(8)
			'

			lcoc.Append("<div style='width:860px; font-size:13px; margin-left:7px; clear:both;'>")

			lcoc.Append("<div  style='float:left; text-align:left; width:60px;'>")
			AppendString(lcoc, WERKS)
			lcoc.Append("</div>")

			lcoc.Append("<div class='colhead' style='float:left; text-align:left; width:60px;'>")
			AppendString(lcoc, LGORT)
			lcoc.Append("</div>")

			lcoc.Append("<div class='colhead' style='float:left; text-align:left; width:290px;'>")
			' The wide column shows LGOBE and KALAB joined by a space, while LGORT appears in the
			' second column even though it is the third field of the row.
			AppendString(lcoc, LGOBE & " " & KALAB)
			lcoc.Append("</div>")

			lcoc.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
			AppendString(lcoc, LABST)
			lcoc.Append("</div>")

			lcoc.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
			AppendString(lcoc, UMLME)
			lcoc.Append("</div>")

			lcoc.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
			AppendString(lcoc, INSME)
			lcoc.Append("</div>")

			lcoc.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
			AppendString(lcoc, RETME)
			lcoc.Append("</div>")

			lcoc.Append("<div class='colhead' style='padding-left:10px;float:left; text-align:left; width:40px;'>")
			AppendString(lcoc, MEINS)
			lcoc.Append("</div>")

			lcoc.Append("</div>")
		Next

		' When there are no rows, the NO_STOCK note is shown; any messages from the call are still
		' listed after it.
		If rfc_output.Count = 0 Then
			lcoc.Append("<br><i>")
			AppendString(lcoc, ic.MessageText("NO_STOCK"))
			lcoc.Append("</i>")
		End If

		If rfcmessages.Count > 0 Then
			Dim r As addonrfcmsg
			For Each r In rfcmessages
				lcoc.Append("<br><i>")
				AppendString(lcoc, r.msg)
				lcoc.Append("</i>")
			Next
		End If

		lcoc.Append("<div style='clear:both;'></div>")
		' The buffers are cleared after use as well, so this method leaves no rows behind for the
		' next caller.
		rfc_input.Clear()
		rfc_output.Clear()

		Return lcoc.ToString
	End Function

	Public Function BuildMaterialComplaints(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim selection As String = ""
		' The selection is a text condition. SqlLiteral doubles every apostrophe, so AB'C becomes
		' 'AB''C' and the value stays inside its quotes.
		selection = selection & "VKORG = '" & SqlLiteral(GetItem(keys, "VKORG")) & "'"
		selection = selection & " AND VTWEG = '" & SqlLiteral(GetItem(keys, "VTWEG")) & "'"
		selection = selection & " AND SPART = '" & SqlLiteral(GetItem(keys, "SPART")) & "'"
		selection = selection & " AND MATNR = '" & SqlLiteral(GetItem(keys, "MATNR")) & "'"
		all_qmel.RfcDatabaseSelect(selection)
		all_qmel.Sort("ERDAT-")
		'
		Dim cpl As New StringBuilder

		cpl.Append("<div class='colhead01' style='width:800px; font-size:13px; margin-bottom:4px;'>")
		cpl.Append("<div class='colhead' style='float:left; text-align:left; width:100px;'>")
		AppendString(cpl, ic.MessageText("COMPLAINT_DATE"))
		cpl.Append("</div>")
		cpl.Append("<div class='colhead' style='float:left; text-align:left; width:100px;'>")
		AppendString(cpl, ic.MessageText("COMPLAINT_COMPLAINTNR"))
		cpl.Append("</div>")
		cpl.Append("<div class='colhead' style='float:left; text-align:left; width:140px;'>")
		AppendString(cpl, ic.MessageText("COMPLAINT_CUSTOMERNR"))
		cpl.Append("</div>")
		cpl.Append("<div class='colhead' style='float:left; text-align:left; width:400px;'>")
		AppendString(cpl, ic.MessageText("COMPLAINT_TEXT"))
		cpl.Append("</div>")
		cpl.Append("</div>")

		Dim v As addonqmel
		For Each v In all_qmel
			cpl.Append("<div style='width:800px; font-size:13px; margin-left:10px; clear:both;'>")
			cpl.Append("<div  style='float:left; text-align:left; width:100px;'>")
			' DateOutput renders empty dates and dates before 1900 as blank.
			AppendString(cpl, DateOutput(v.erdat))
			cpl.Append("</div>")
			cpl.Append("<div class='colhead' style='float:left; text-align:left; width:100px;'>")
			AppendString(cpl, v.qmnum.TrimStart("0"))
			cpl.Append("</div>")
			cpl.Append("<div class='colhead' style='float:left; text-align:left; width:140px;'>")
			AppendString(cpl, v.kunum.TrimStart("0"))
			cpl.Append("</div>")
			cpl.Append("<div class='colhead' style='float:left; text-align:left; width:400px;'>")
			AppendString(cpl, v.qmtxt)
			cpl.Append("</div>")
			cpl.Append("</div>")

		Next

		' No complaints selected shows the NO_COMPLAINTS note, indented with five non-breaking
		' spaces.
		If all_qmel.Count = 0 Then
			cpl.Append("<br><i>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" & ic.MessageText("NO_COMPLAINTS") & "</i>")
		End If

		cpl.Append("<div style='clear:both;'></div>")
		Return cpl.ToString
	End Function

	Public Function BuildMaterialClassification(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim pruefnr As String
		Dim html As String = ""

		Dim matnr As String = GetItem(keys, "MATNR")
		Dim classes As String = Get_Class_Of_Object(matnr, "MARA", "001")
		' The CLASS_NONE text is the default result and is replaced only when class 100 is among
		' the material's classes.
		html = "<div style='margin:4px 0px 0px 45px; font-style:italic; font-size:10pt;'>" & ic.MessageText("CLASS_NONE") & "</div>"

		For Each pruefnr In classes.Split(";")
			' Only class 100 has a view; other classes are ignored. If 100 is listed more than
			' once, the last iframe built is returned.
			If pruefnr.Trim = "100" Then
				Dim form As String
				' Daten holen und auf der ADDON-Seite anzeigen
				Dim pa As Dictionary(Of String, Object) = New Dictionary(Of String, Object)()
				' This local dictionary hides the instance field of the same name, so material
				' characteristics are read fresh on each call and never mix with the customer
				' cache.
				Dim characteristicsDictionary As Dictionary(Of String, Object) = New Dictionary(Of String, Object)()
				' Class 100, type 001 and table MARA must match the values passed to
				' Get_Class_Of_Object above.
				classification_object_read("100", "001", ic.Session.Language, matnr, "MARA", pa)
				characteristics_read("DURCHFLUSS", characteristicsDictionary)
				characteristics_read("C002", characteristicsDictionary)
				characteristics_read("C003", characteristicsDictionary)
				characteristics_read("C004", characteristicsDictionary)
				characteristics_read("C005", characteristicsDictionary)
				characteristics_read("C006", characteristicsDictionary)
				characteristics_read("MATERIAL", characteristicsDictionary)
				characteristicsDictionary("objectKey") = matnr

				Dim serializer As New JavaScriptSerializer()
				Dim jsonObject As String = serializer.Serialize(pa)
				Dim jsonCharacteristics As String = serializer.Serialize(characteristicsDictionary)
				form = "<iframe style='width:650px; height:130px;border:0;' name='classification_100_iframe' data-dictionaryvalues='" + jsonObject + "' data-dictionaryoptions='" + jsonCharacteristics + "' src='../../../config/myaddons/views." + ic.Session.Language + "/classification_100.html'></iframe>"
				html = form
			End If

		Next
		Return html
	End Function

	Public Sub PrintOfferStart(offer As addonprintoffer)
	End Sub

	Public Sub PrintOfferPosition(offer As addonprintoffer, offerposition As addonprintofferposition)
	End Sub

	Public Sub PrintOfferEnd(offer As addonprintoffer)
	End Sub


	Public Function DefineReport(keys As Dictionary(Of String, String), index As Integer, ByRef id As String, ByRef text As String) As Boolean
		' Maps indices 0 to 7 to a report id and its title. Any other index, negative ones
		' included, returns False and leaves id and text untouched. Each id has a CreateReport
		' method in this class named after it, such as SALES1 and CreateReportSales1.
		Select Case index
			Case 0
				id = "SALES1"
				text = ic.MessageText("REPORT_SALES")
				Return True
			Case 1
				id = "SALES2"
				text = ic.MessageText("REPORT_SALES2")
				Return True
			Case 2
				id = "PRICING"
				text = ic.MessageText("REPORT_PRICING")
				Return True
			Case 3
				id = "CREDIT"
				text = ic.MessageText("REPORT_CREDIT")
				Return True
			Case 4
				id = "CHANGES"
				text = ic.MessageText("REPORT_CHANGES")
				Return True
			Case 5
				id = "TIME"
				text = ic.MessageText("REPORT_TIME")
				Return True
			Case 6
				id = "COMPLAINTS"
				text = ic.MessageText("REPORT_COMPLAINTS")
				Return True
			Case 7
				id = "BILLING"
				text = ic.MessageText("REPORT_BILLING")
				Return True
			Case Else
				Return False
		End Select
	End Function

	Public Function CreateReportSales1(keys As Dictionary(Of String, String), id As String, customernumbers As String(), customernames As String()) As String
		rfc_input.Clear()
		rfc_output.Clear()
		Dim s As addonsimplestring

		s = rfc_input.AddNew
		s.content = GetItem(keys, "VKORG")

		s = rfc_input.AddNew
		s.content = GetItem(keys, "VTWEG")

		s = rfc_input.AddNew
		s.content = GetItem(keys, "SPART")

		' The input rows are the VKORG, VTWEG and SPART values, then one row per customer number,
		' all identified only by position.
		For Each m As String In customernumbers
			s = rfc_input.AddNew
			s.content = m
		Next
		ic.RfcRequest("CISADDON.VIS01", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)

		Dim sb As New Text.StringBuilder
		Dim a() As String
		' Years are counted from today: with current year Y, the columns run Y-4, Y-3, Y-2, Y-1, Y
		' from left to right, while each returned row delivers Y first.
		Dim d As Date = Date.Today
		Dim yr As Integer = d.Year
		Dim yr1 As Integer = yr - 1
		Dim yr2 As Integer = yr - 2
		Dim yr3 As Integer = yr - 3
		Dim yr4 As Integer = yr - 4
		Dim t0 As Decimal = 0
		Dim t1 As Decimal = 0
		Dim t2 As Decimal = 0
		Dim t3 As Decimal = 0
		Dim t4 As Decimal = 0

		sb.Append("<div style='width:700px; font-size:12pt;font-weight:bold; margin: 10px 0px 10px 5px; color:#606060;'>")
		AppendString(sb, ic.MessageText("REPORT_SALES_TITLE1") & yr4.ToString & " - " & yr.ToString & ic.MessageText("REPORT_SALES_TITLE2"))
		sb.Append("</div>")

		sb.Append("<div class='colhead01' style='width:740px; font-size:12px; margin-bottom:4px;'>")

		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px;'>")
		AppendString(sb, ic.MessageText("REPORT_SALES_COL1"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:190px; margin-right:4px;'>")
		AppendString(sb, ic.MessageText("REPORT_SALES_COL2"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:80px;'>")
		sb.Append(yr4.ToString)
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:80px;'>")
		sb.Append(yr3.ToString)
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:80px;'>")
		sb.Append(yr2.ToString)
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:80px;'>")
		sb.Append(yr1.ToString)
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:80px;'>")
		sb.Append(yr.ToString)
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left;  margin-left:20px; width:40px;'>")
		AppendString(sb, ic.MessageText("CURRENCY"))
		sb.Append("</div>")


		sb.Append("</div>")

		Dim txtKUNNR As String = ""
		Dim txtyr As String = ""
		Dim txtyr1 As String = ""
		Dim txtyr2 As String = ""
		Dim txtyr3 As String = ""
		Dim txtyr4 As String = ""
		Dim txtWaerk As String = ""

		Dim v As addonsimplestring
		For Each v In rfc_output
			' Each row holds the customer number, the amounts for Y down to Y-4, and the currency.
			' All seven fields must be present.
			a = v.content.Split(Chr(9))

			txtKUNNR = a(0)

			txtyr = a(1)
			txtyr1 = a(2)
			txtyr2 = a(3)
			txtyr3 = a(4)
			txtyr4 = a(5)
			txtWaerk = a(6)

			' Amounts are parsed with decparse, so they must use the session's decimal separator.
			' An empty amount counts as 0.
			t0 = t0 + decparse(txtyr)
			t1 = t1 + decparse(txtyr1)
			t2 = t2 + decparse(txtyr2)
			t3 = t3 + decparse(txtyr3)
			t4 = t4 + decparse(txtyr4)

			sb.Append("<div style='width:740px; font-size:13px; margin-left:8px; clear:both;'>")

			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;'>")
			sb.Append(HtmlEncode(txtKUNNR.TrimStart("0")))
			sb.Append("</div>")

			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:190px; margin-right:4px; text-overflow: ellipsis;'>")
			' customername pads numeric numbers to ten digits before the lookup, so 4711 and
			' 0000004711 find the same name. Without a match, the padded number is shown.
			AppendString(sb, customername(txtKUNNR, customernumbers, customernames))
			sb.Append("</div>")

			sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:80px;'>")
			AppendString(sb, txtyr4)
			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:right; width:80px;'>")
			AppendString(sb, txtyr3)
			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:right; width:80px;'>")
			AppendString(sb, txtyr2)
			sb.Append("</div>")
			sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:80px;'>")
			AppendString(sb, txtyr1)
			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:right; width:80px;'>")
			AppendString(sb, txtyr)
			sb.Append("</div>")

			sb.Append("<div class='outputcelldiv'  style='text-align:left; margin-left:20px; width:40px;'>")
			AppendString(sb, txtWaerk)
			sb.Append("</div>")

			sb.Append("</div>")
		Next

		sb.Append("<div style='width:740px; font-size:13px;  margin-left:8px ;padding:12px 0px 4px 0px;  background-color:#f0f0f0; color:#000080; border-width: 1px 0px; border-color:#505050; border-style:solid; clear:both;'>")

		sb.Append("<div  class='outputcelldiv'  style='text-align:left; width:80px;'>")
		sb.Append("&nbsp;*")
		sb.Append("</div>")

		sb.Append("<div  class='outputcelldiv'  style='text-align:left; width:190px; margin-right:4px;'>")
		sb.Append("")
		sb.Append("</div>")

		sb.Append("<div class='outputcelldiv'  style='text-align:right; width:80px;'>")
		' N0 drops the decimals: 1234.56 shows as 1,235 under en-US and as 1.235 under de-DE.
		AppendString(sb, decformat(t4, "N0"))
		sb.Append("</div>")
		sb.Append("<div class='outputcelldiv'  style='text-align:right; width:80px;'>")
		AppendString(sb, decformat(t3, "N0"))
		sb.Append("</div>")
		sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:80px;'>")
		AppendString(sb, decformat(t2, "N0"))
		sb.Append("</div>")
		sb.Append("<div class='outputcelldiv'  style='text-align:right; width:80px;'>")
		AppendString(sb, decformat(t1, "N0"))
		sb.Append("</div>")
		sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:80px;'>")
		AppendString(sb, decformat(t0, "N0"))
		sb.Append("</div>")
		sb.Append("<div class='outputcelldiv'  style='text-align:left; margin-left:20px; width:40px;'>")
		' The total row shows the currency of the last data row, and it is empty when there were
		' no rows.
		AppendString(sb, txtWaerk)
		sb.Append("</div>")

		sb.Append("<div style='clear:both;'></div>")
		sb.Append("</div>")

		rfc_input.Clear()
		rfc_output.Clear()

		Return sb.ToString
	End Function


	Public Function CreateReportSales2(keys As Dictionary(Of String, String), id As String, customernumbers As String(), customernames As String()) As String

		rfc_input.Clear()
		rfc_output.Clear()
		Me.addonreportsales2.Clear()

		Dim nthcustomers As Integer = 0
		Dim REGIO As String
		REGIO = GetItem(keys, "SALES2.OPTION.0")
		' SALES2.OPTION.0 is the number of customers drawn as separate series. Anything CInt
		' cannot convert, including an empty string, becomes 10, and "10" is written back into
		' keys.
		Try
			nthcustomers = CInt(REGIO)
		Catch ex As Exception
			nthcustomers = 10
			InsertItem(keys, "SALES2.OPTION.0", "10")
		End Try
		Dim selectedregions0 As Boolean = False
		' Any non-empty SALES2.OPTION.1 adds a *** series that sums up every customer beyond the
		' first nthcustomers.
		selectedregions0 = GetItem(keys, "SALES2.OPTION.1") <> ""

		REGIO = GetItem(keys, "selectedRegions")

		Dim a As addonsimplestring

		a = rfc_input.AddNew
		a.content = GetItem(keys, "VKORG")

		a = rfc_input.AddNew
		a.content = GetItem(keys, "VTWEG")

		a = rfc_input.AddNew
		a.content = GetItem(keys, "SPART")

		For Each m As String In customernumbers
			a = rfc_input.AddNew
			a.content = m
		Next

		ic.RfcRequest("CISADDON.VIS01", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)

		Dim d As Date = Date.Today
		Dim yr As Integer = d.Year
		Dim yr1 As Integer = yr - 1
		Dim yr2 As Integer = yr - 2
		Dim yr3 As Integer = yr - 3
		Dim yr4 As Integer = yr - 4

		Dim x0 As Decimal = 0
		Dim x1 As Decimal = 0
		Dim x2 As Decimal = 0
		Dim x3 As Decimal = 0
		Dim x4 As Decimal = 0

		Dim txtKUNNR As String = ""
		Dim txtyr As String = ""
		Dim txtyr1 As String = ""
		Dim txtyr2 As String = ""
		Dim txtyr3 As String = ""
		Dim txtyr4 As String = ""
		Dim txtWaerk As String = ""

		' The five year labels, oldest first, form the x axis. The Integer years convert to
		' strings implicitly.
		Dim months As String() = New String() {yr4, yr3, yr2, yr1, yr}

		' VB array bounds are upper bounds, so this array has Min(n+1, rows)+1 slots. With 10
		' customers wanted and 25 rows, it holds indices 0 to 11, enough for ten numbers plus ***.
		Dim cdataListX(Math.Min(nthcustomers + 1, rfc_output.Count)) As String
		Dim cdataList As New Collections.ArrayList

		Dim a2 As addonsimplestring
		Dim s() As String
		For Each a2 In rfc_output

			s = a2.content.Split(Chr(9))

			txtKUNNR = s(0)
			txtyr = s(1)
			txtyr1 = s(2)
			txtyr2 = s(3)
			txtyr3 = s(4)
			txtyr4 = s(5)
			txtWaerk = s(6)

			x0 = x0 + decparse(txtyr)
			x1 = x1 + decparse(txtyr1)
			x2 = x2 + decparse(txtyr2)
			x3 = x3 + decparse(txtyr3)
			x4 = x4 + decparse(txtyr4)

			' Every row becomes an addonreportsales2 entry holding the five amounts and their sum;
			' the sum is the sort key below.
			Dim ss As addonreportsales2 = DirectCast(Me.addonreportsales2.AddNew, addonreportsales2)
			ss.kunnr = txtKUNNR
			ss.name = customername(txtKUNNR, customernumbers, customernames)
			ss.ums0 = decparse(txtyr)
			ss.ums1 = decparse(txtyr1)
			ss.ums2 = decparse(txtyr2)
			ss.ums3 = decparse(txtyr3)
			ss.ums4 = decparse(txtyr4)
			ss.sum = decparse(txtyr) + decparse(txtyr1) + decparse(txtyr2) + decparse(txtyr3) + decparse(txtyr4)

		Next
		' Sorted by sum with the minus suffix. The loop then takes the entries in that order, and
		' the first nthcustomers entries become separate series.
		Me.addonreportsales2.Sort("sum-")
		Dim n As Integer = 0
		Dim dataarray As Double()
		For Each ss As addonreportsales2 In Me.addonreportsales2
			' Series values run from the oldest year to the newest so that they line up with the
			' months labels.
			dataarray = New Double() {Convert.ToDouble(decparse(ss.ums4)), _
			 Convert.ToDouble(decparse(ss.ums3)), _
			 Convert.ToDouble(decparse(ss.ums2)), _
			 Convert.ToDouble(decparse(ss.ums1)), _
			 Convert.ToDouble(decparse(ss.ums0))}
			' Example with nthcustomers 2 and customers C1 to C4 in sorted order: C1 and C2 get
			' their own series. With OPTION.1 set, C3 starts the *** series at index 2 and C4 is
			' added to it element by element; without OPTION.1 the loop stops after C2.
			If n < nthcustomers Then
				cdataListX(n) = ss.kunnr.TrimStart("0")
				cdataList.Add(dataarray)
			ElseIf Not selectedregions0 Then
				Exit For
			Else
				If n = nthcustomers Then
					cdataList.Add(dataarray)
					cdataListX(nthcustomers) = "***"
				Else
					' Vorhandene Werte addieren
					cdataList(nthcustomers)(0) = cdataList(nthcustomers)(0) + dataarray(0)
					cdataList(nthcustomers)(1) = cdataList(nthcustomers)(1) + dataarray(1)
					cdataList(nthcustomers)(2) = cdataList(nthcustomers)(2) + dataarray(2)
					cdataList(nthcustomers)(3) = cdataList(nthcustomers)(3) + dataarray(3)
					cdataList(nthcustomers)(4) = cdataList(nthcustomers)(4) + dataarray(4)
				End If
			End If
			n = n + 1
		Next

		rfc_input.Clear()
		rfc_output.Clear()

		' Charts go to a per-user folder under the session's temp path. CreateDirectory does
		' nothing when the folder already exists, and the tick count gives each file a new name
		' per call.
		Dim tempdir As String = ic.Session.RootPath & "\" & ic.Session.TempPath & "\charts\" & ic.Session.User
		Directory.CreateDirectory(tempdir)
		d = DateTime.Now
		Dim tag As String = d.Ticks.ToString

		' Create chart.
		Dim c As New ChartDirector.XYChart(CHARTFAC * 650, CHARTFAC * 450, &HEEEEFF, &H0, 1)

		' Set the plotarea.
		c.setRoundedFrame()
		' All plot-area offsets and sizes are multiplied by CHARTFAC, like the canvas above, so
		' the layout keeps its proportions at any factor.
		c.setPlotArea(CHARTFAC * 70, CHARTFAC * 62, CHARTFAC * 550, CHARTFAC * 300, &HFFFFFF, -1, -1, &HC0C0C0, -1)

		' Add a legend box
		c.addLegend2(CHARTFAC * 70, CHARTFAC * 380, 5, "Helvetica", CHARTFAC * 9).setBackground(&HFF000000)

		' Add a title.
		Dim title As ChartDirector.TextBox = c.addTitle(ic.MessageText("REPORT_SALES2_TITLE") & " " & GetItem(keys, "selectedRegions"), "Helvetica", CHARTFAC * 10, &HFFFFFF)
		title.setBackground(&H5D9C)
		title.setMargin2(0, 0, CHARTFAC * 10, CHARTFAC * 10)

		c.xAxis().setLabels(months)
		c.yAxis().setTickDensity(CHARTFAC * 25)

		' Add a line layer
		Dim line As ChartDirector.LineLayer = c.addLineLayer()
		line.setLineWidth(CHARTFAC * 2)
		line.setDataLabelStyle("Helvetica", CHARTFAC * 9)

		' Colors
		Dim lineColors As Integer() = New Integer() {&HFF3333, &H33FF33, &H6666FF, &HFFFF00, &HFF66FF, &H99FFFF, _
		 &HFFCC33, &HCCCCCC, &HCC9999, &H339966, &H999900, &HCC3300, _
		 &H669999, &H993333, &H6600, &H990099, &HFF9966, &H99FF99, _
		 &H9999FF, &HCC6600, &H33CC33, &HCC99FF, &HFF6666, &H99CC66, _
		 &H9999, &HCC3333, &H9933FF, &HFF0000, &HFF, &HFF00, &HFFCC99, &H999999}

		' stacked bar layer
		Dim layer As ChartDirector.BarLayer = c.addBarLayer2(1, CHARTFAC * 9)

		' Set the labels on the x axis.
		c.xAxis().setLabelStyle("Helvetica", CHARTFAC * 9)
		c.yAxis().setLabelStyle("Helvetica", CHARTFAC * 9)

		' Set the y axis title
		c.yAxis().setTitle(ic.MessageText("REPORT_SALES2_YAXIS") & " " & txtWaerk & "", "Helvetica", CHARTFAC * 12)

		layer.setDataLabelStyle("Helvetica", CHARTFAC * 8)

		For idx = 0 To cdataList.Count - 1
			' Series colors cycle through the 32 list entries, so a 33rd series reuses the first
			' color. Each series is labelled with its customer number or ***.
			layer.addDataSet(cdataList(idx), lineColors(idx Mod 32), cdataListX(idx))
		Next

		' Enable bar label for the whole bar

		layer.setAggregateLabelStyle("Helvetica", CHARTFAC * 9)

		Dim bimage As System.Drawing.Image = c.makeImage()
		' The file path is built with backslashes and then converted to the platform separator.
		' The img URL below points to the same file, using a relative path with forward slashes.
		bimage.Save((tempdir & "\diagram_" & tag & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

		Dim returnImageHTML As String = ""
		returnImageHTML = "<img alt='' style='width:650px; height:450px;' src='../../../" & ic.Session.TempPath & "/charts/" & ic.Session.User & "/diagram_" & tag & ".png'>"

		Return returnImageHTML
	End Function

	Public Function CreateReportPricing(keys As Dictionary(Of String, String), id As String, customernumbers As String(), customernames As String()) As String
		rfc_input.Clear()
		rfc_output.Clear()
		Dim a As addonsimplestring

		a = rfc_input.AddNew
		a.content = GetItem(keys, "VKORG")

		a = rfc_input.AddNew
		' VTWKU is sent in the second slot here, where the sales reports send VTWEG.
		a.content = GetItem(keys, "VTWKU")

		a = rfc_input.AddNew
		a.content = GetItem(keys, "SPART")

		For Each m As String In customernumbers
			a = rfc_input.AddNew
			a.content = m
		Next

		ic.RfcRequest("CISADDON.PRICING", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)

		Dim sb As New Text.StringBuilder
		Dim s() As String

		sb.Append("<div style='width:700px; font-size:12pt;font-weight:bold; margin: 10px 0px 10px 5px; color:#606060;'>")
		AppendString(sb, ic.MessageText("REPORT_PRICING_TITLE"))
		sb.Append("</div>")

		sb.Append("<div class='colhead01' style='width:740px; font-size:12px; margin-bottom:4px;'>")

		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px;'>")
		AppendString(sb, ic.MessageText("REPORT_PRICING_COL1"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:220px; margin-right:4px;'>")
		AppendString(sb, ic.MessageText("REPORT_PRICING_COL2"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:150px;'>")
		AppendString(sb, ic.MessageText("REPORT_PRICING_COL3"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:120px;'>")
		AppendString(sb, ic.MessageText("REPORT_PRICING_COL4"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:150px;'>")
		AppendString(sb, ic.MessageText("REPORT_PRICING_COL5"))
		sb.Append("</div>")

		sb.Append("</div>")

		Dim kunnr As String = ""
		Dim matnr As String = ""
		Dim matnxt As String = ""
		Dim betr As String = ""
		Dim betrcur As String = ""
		Dim kein As String = ""
		Dim keiunit As String = ""

		For Each a In rfc_output
			' Rows hold customer, material, material text, amount, its currency, and the values
			' the code calls kein and keiunit. All seven tab-separated fields are required.
			s = a.content.Split(Chr(9))
			kunnr = s(0)
			matnr = s(1)
			matnxt = s(2)
			betr = s(3)
			betrcur = s(4)
			kein = s(5)
			keiunit = s(6)

			sb.Append("<div style='width:740px; font-size:13px; margin-left:8px; clear:both;'>")

			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;'>")
			AppendString(sb, kunnr.TrimStart("0"))
			sb.Append("</div>")

			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:220px; margin-right:4px; text-overflow: ellipsis;'>")
			AppendString(sb, customername(kunnr, customernumbers, customernames))
			sb.Append("</div>")

			sb.Append("<div  class='outputcelldiv'  style='text-align:left; width:150px;'>")
			AppendString(sb, matnr & " " & matnxt)
			sb.Append("</div>")
			sb.Append("<div  class='outputcelldiv'  style='text-align:left; width:120px;'>")
			AppendString(sb, betr & " " & betrcur)
			sb.Append("</div>")
			sb.Append("<div  class='outputcelldiv'  style='text-align:left; width:150px;'>")
			AppendString(sb, kein & " " & keiunit)
			sb.Append("</div>")
			sb.Append("</div>")

		Next

		sb.Append("<div style='clear:both;'></div>")
		rfc_input.Clear()
		rfc_output.Clear()

		Return sb.ToString
	End Function

	Public Function CreateReportCredit(keys As Dictionary(Of String, String), id As String, customernumbers As String(), customernames As String()) As String

		rfc_input.Clear()
		rfc_output.Clear()

		' add_report_selection writes fixed-width selection records. KKBER becomes an EQ entry
		' because low and high are the same value.
		add_report_selection(rfc_input, "KKBER", GetItem(keys, "KKBER"), GetItem(keys, "KKBER"))

		For Each m As String In customernumbers
			add_report_selection(rfc_input, "KONTO", m, m)
		Next
		' This is a report call in mode R with no deferred execution step; the list output is read
		' from rfc_output straight after the request.
		ic.RfcRequest("RFDKLI40", "R", rfc_input, rfc_output)

		Dim sb As New Text.StringBuilder
		Dim s As addonsimplestring
		Dim a() As String


		sb.Append("<div style='width:700px; font-size:12pt;font-weight:bold; margin: 10px 0px 10px 5px; color:#606060;'>")
		AppendString(sb, ic.MessageText("REPORT_CREDIT_TITLE"))
		sb.Append("</div>")

		sb.Append("<div class='colhead01' style='width:740px; font-size:12px; margin-bottom:4px;'>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px;'>")
		sb.Append("Nr")
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:190px; margin-right:4px;'>")
		AppendString(sb, ic.MessageText("REPORT_CREDIT_COL2"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:150px;'>")
		AppendString(sb, ic.MessageText("REPORT_CREDIT_COL3"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; margin-left:10px;width:60px;'>")
		AppendString(sb, ic.MessageText("REPORT_CREDIT_COL4"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:150px;'>")
		AppendString(sb, ic.MessageText("REPORT_CREDIT_COL5"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:80px;'>")
		AppendString(sb, ic.MessageText("REPORT_CREDIT_COL6"))
		sb.Append("</div>")

		sb.Append("</div>")

		Dim kunnr As String = ""
		Dim limit As String = ""
		Dim rem3 As String = ""
		Dim rem4 As String = ""
		Dim rem5 As String = ""

		Dim first As Boolean = True
		For Each s In rfc_output
			' The list is split on |. Only lines with more than seven parts are treated as data,
			' and the first such line is the column header, which is skipped.
			a = s.content.Split(Chr(124))
			If a.Length > 7 Then
				If first Then
					first = False
				Else

					' The fields used are 1 for the customer, 5 for the limit, and 6, 7 and 8 for
					' the further amounts. They are displayed in the order 7, 5, 6, then 8 with a
					' percent sign.
					kunnr = a(1).Trim
					limit = a(5).Trim
					rem3 = a(6).Trim
					rem4 = a(7).Trim
					rem5 = a(8).Trim
					sb.Append("<div style='width:740px; font-size:13px; margin-left:8px; clear:both;'>")

					sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;'>")
					AppendString(sb, kunnr)
					sb.Append("</div>")

					sb.Append("<div class='outputcelldiv'  style='text-align:left; width:190px; margin-right:4px; text-overflow: ellipsis;'>")
					AppendString(sb, customername(kunnr, customernumbers, customernames))
					sb.Append("</div>")

					sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:150px;'>")
					AppendString(sb, rem4)
					sb.Append("</div>")
					sb.Append("<div  class='outputcelldiv'  style='text-align:left; margin-left:10px; width:60px;'>")
					AppendString(sb, limit)
					sb.Append("</div>")
					sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:150px;'>")
					AppendString(sb, rem3)
					sb.Append("</div>")
					sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:80px;'>")
					AppendString(sb, rem5 & "%")
					sb.Append("</div>")
					sb.Append("</div>")
				End If
			End If
		Next

		sb.Append("<div style='clear:both;'></div>")

		rfc_input.Clear()
		rfc_output.Clear()

		Return sb.ToString
	End Function

	Public Function CreateReportChanges(keys As Dictionary(Of String, String), id As String, customernumbers As String(), customernames As String()) As String

		rfc_input.Clear()
		rfc_output.Clear()

		For Each m As String In customernumbers
			add_report_selection(rfc_input, "KUNNR", m, m)
		Next
		Dim vkorg As String = GetItem(keys, "VKORG")
		Dim vtweg As String = GetItem(keys, "VTWKU")
		Dim spart As String = GetItem(keys, "SPAKU")
		Dim today As Date = Date.Today
		Dim back1year As Date = today.AddYears(-1)
		' The change window runs from one year before today to today, both dates written as
		' yyyyMMdd.
		add_report_selection(rfc_input, "DATUM", back1year.ToString("yyyyMMdd"), today.ToString("yyyyMMdd"))
		' Flag parameters carry a single character in low and no high value. A blank switches an
		' option off and X switches it on; with high empty, each becomes a P record.
		add_report_selection(rfc_input, "XALG", " ", "")
		add_report_selection(rfc_input, "XALL", " ", "")
		add_report_selection(rfc_input, "XBUK", " ", "")
		add_report_selection(rfc_input, "XVKO", "X", "")
		add_report_selection(rfc_input, "VKORG", vkorg, vkorg)
		add_report_selection(rfc_input, "VTWEG", vtweg, vtweg)
		add_report_selection(rfc_input, "SPART", spart, spart)
		add_report_selection(rfc_input, "XDSCR", "X", "")
		' The request runs in mode H, and its rows are appended below as delivered.
		ic.RfcRequest("RFDABL00_NACC./GUIXT/WEBREPORTING_CIS", "H", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)
		Dim sb As New Text.StringBuilder
		sb.Append("<div style='text-align:left; font-size:13px; font-weight:normal; color:#404040;'>")

		AppendString(sb, ic.MessageText("REPORT_CHANGES_REMARK1"))
		sb.Append("<br>")
		AppendString(sb, ic.MessageText("REPORT_CHANGES_REMARK2"))
		sb.Append("<br>")
		sb.Append("<br>")
		sb.Append("<div style='text-align:center; font-size:12pt;font-weight:bold; margin: 10px 0px 10px 5px; color:#606060;'>")
		AppendString(sb, ic.MessageText("REPORT_CHANGES_TITLE", vkorg, vtweg, spart))
		sb.Append("<br>")
		sb.Append("<br>")
		sb.Append("</div>")

		' Rows are appended verbatim rather than through AppendString, so their content enters the
		' page as markup.
		For Each s As addonsimplestring In rfc_output
			sb.Append(s.content)
		Next

		rfc_input.Clear()
		rfc_output.Clear()
		Return sb.ToString

	End Function

	Public Function CreateReportTime(keys As Dictionary(Of String, String), id As String, customernumbers As String(), customernames As String()) As String
		' get open offers (gop)
		rfc_input.Clear()
		rfc_output.Clear()
		Dim a As addonsimplestring
		a = rfc_input.AddNew
		a.content = GetItem(keys, "VKORG")

		a = rfc_input.AddNew
		a.content = GetItem(keys, "VTWEG")

		a = rfc_input.AddNew
		a.content = GetItem(keys, "SPART")

		For Each m As String In customernumbers
			a = rfc_input.AddNew
			a.content = m
		Next
		ic.RfcRequest("CISADDON.OPEN_OFFERS", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)

		Dim sb As New Text.StringBuilder
		Dim s() As String

		sb.Append("<div style='width:700px; font-size:12pt;font-weight:bold; margin: 10px 0px 10px 5px; color:#606060;'>")
		AppendString(sb, ic.MessageText("REPORT_TIME_TITLE"))
		sb.Append("</div>")

		sb.Append("<div class='colhead01' style='width:740px; font-size:12px; margin-bottom:4px;'>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:100px; margin-left:5px;'>")
		AppendString(sb, ic.MessageText("REPORT_TIME_BISDT"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:100px;'>")
		AppendString(sb, ic.MessageText("REPORT_TIME_VBELN"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:120px;'>")
		AppendString(sb, ic.MessageText("REPORT_TIME_NETWR"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left;  margin-left:20px; width:60px;'>")
		AppendString(sb, ic.MessageText("CURRENCY"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px;'>")
		AppendString(sb, ic.MessageText("REPORT_TIME_KUNNR"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:250px;'>")
		AppendString(sb, ic.MessageText("REPORT_TIME_NAME"))
		sb.Append("</div>")
		sb.Append("</div>")

		Dim txtKUNNR As String = ""
		Dim txtVBELN As String = ""
		Dim txtNETWR As String = ""
		Dim txtWAERk As String = ""
		Dim txtBISDT As String = ""
		Dim txtAUART As String = ""
		Dim netsumme As Decimal = 0
		For Each s1 As addonsimplestring In rfc_output
			s = s1.content.Split(Chr(9))

			' Field 0 must be an eight-digit yyyyMMdd date. Any other content makes ParseExact
			' throw, which aborts the whole report.
			Dim d As Date = Date.ParseExact(s(0).Trim, "yyyyMMdd", Nothing)
			txtKUNNR = s(1)
			txtVBELN = s(2)
			txtNETWR = s(3)
			txtWAERk = s(4)

			' The total adds every row's amount regardless of currency; the total row shows the
			' last row's currency.
			netsumme = netsumme + decparse(txtNETWR)

			sb.Append("<div style='width:740px; font-size:13px; margin-left:8px; clear:both;'>")
			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:100px; margin-left:5px;'>")
			AppendString(sb, DateOutput(d))
			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:100px;'>")
			AppendString(sb, txtVBELN.TrimStart("0"))
			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:right; width:120px;'>")
			AppendString(sb, txtNETWR)
			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:left; margin-left:20px; width:60px;'>")
			AppendString(sb, txtWAERk)
			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;'>")
			AppendString(sb, txtKUNNR.TrimStart("0"))
			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:250px; text-overflow: ellipsis;'>")
			AppendString(sb, customername(txtKUNNR, customernumbers, customernames))
			sb.Append("</div>")
			sb.Append("</div>")
		Next
		sb.Append("<div style='width:740px; font-size:13px;  margin-left:8px; padding:12px 0px 4px 0px;  background-color:#f0f0f0; color:#000080; border-width: 1px 0px; border-color:#505050; border-style:solid; clear:both;'>")
		sb.Append("<div  class='outputcelldiv'  style='text-align:left; width:200px; margin-left:5px;'>")
		AppendString(sb, ic.MessageText("REPORT_TIME_TOTAL"))
		sb.Append("</div>")
		sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:120px;'>")
		' The default N format shows two decimals under both cultures used by decformat.
		AppendString(sb, decformat(netsumme, "N"))
		sb.Append("</div>")
		sb.Append("<div class='outputcelldiv'  style='text-align:left; margin-left:20px; width:60px;'>")
		AppendString(sb, txtWAERk)
		sb.Append("</div>")
		sb.Append("<div style='clear:both;'></div>")
		sb.Append("</div>")
		sb.Append("<div style='clear:both;'></div>")
		sb.Append("</div>")
		rfc_input.Clear()
		rfc_output.Clear()
		Return sb.ToString
	End Function

	Public Function CreateReportBilling(keys As Dictionary(Of String, String), id As String, customernumbers As String(), customernames As String()) As String
		rfc_input.Clear()
		rfc_output.Clear()
		For Each m As String In customernumbers
			add_report_selection(rfc_input, "P_KUNNR", m, m)
		Next
		Dim vkorg As String = GetItem(keys, "VKORG")
		Dim vtweg As String = GetItem(keys, "VTWKU")
		Dim spart As String = GetItem(keys, "SPART")

		' Both billing-date parameters are sent with blank values. P_VKORG is a single-value
		' parameter, while S_VTWEG and S_SPART are sent as ranges.
		add_report_selection(rfc_input, "P_FKDAT", "", "")
		add_report_selection(rfc_input, "P_FKDAB", "", "")
		add_report_selection(rfc_input, "P_VKORG", vkorg, "")
		add_report_selection(rfc_input, "S_VTWEG", vtweg, vtweg)
		add_report_selection(rfc_input, "S_SPART", spart, spart)
		add_report_selection(rfc_input, "P_ALLEL", "X", "")
		add_report_selection(rfc_input, "P_ALLEA", "X", "")
		ic.RfcRequest("SDBILLDL", "R", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)

		Dim sb As New Text.StringBuilder
		Dim s() As String


		sb.Append("<div style='width:700px; font-size:12pt;font-weight:bold; margin: 10px 0px 10px 5px; color:#606060;'>")
		AppendString(sb, ic.MessageText("REPORT_BILLING_TITLE"))
		sb.Append("</div>")

		sb.Append("<div class='colhead01' style='width:740px; font-size:12px; margin-bottom:4px;'>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px; margin-left:5px;'>")
		AppendString(sb, ic.MessageText("REPORT_BILLING_FKDAT"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px;'>")
		AppendString(sb, ic.MessageText("REPORT_BILLING_VBELN"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:100px;'>")
		AppendString(sb, ic.MessageText("REPORT_BILLING_FKART"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:right; width:100px;'>")
		AppendString(sb, ic.MessageText("REPORT_BILLING_NETWR"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left;  margin-left:20px; width:40px;'>")
		AppendString(sb, ic.MessageText("CURRENCY"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px;'>")
		AppendString(sb, ic.MessageText("REPORT_BILLING_KUNNR"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:200px;'>")
		AppendString(sb, ic.MessageText("REPORT_BILLING_NAME"))
		sb.Append("</div>")
		sb.Append("</div>")

		Dim txtFKDAT As String = ""
		Dim txtVBELN As String = ""
		Dim txtFKART As String = ""
		Dim txtNETWR As String = ""
		Dim txtWAERK As String = ""
		Dim txtKUNAG As String = ""
		Dim txtARKTX As String = ""
		Dim txtverkauftes As String = ""
		Dim txtKWMENG As String = ""

		Dim fkartn As New addontvfkt
		Dim netsumme As Decimal = 0
		Dim first As Boolean = True

		For Each s1 As addonsimplestring In rfc_output
			' Lines are split on |. Data lines need more than eight parts, and the first such line
			' is the header.
			s = s1.content.Split(Chr(124))
			If s.Length > 8 Then
				If first Then
					first = False
				Else

					' Positions used: 3 date, 4 customer, 5 billing type, 7 document number.
					' Position 12 is the item text when there are more than 13 parts; 19 and 20
					' are the amount and currency when there are more than 20.
					txtFKDAT = s(3).Trim
					txtFKART = s(5).Trim
					txtKUNAG = s(4).Trim
					txtVBELN = s(7).Trim

					If s.Length > 13 Then
						txtARKTX = s(12).Trim
					End If

					If s.Length > 20 Then
						txtverkauftes = s(19).Trim
						txtWAERK = s(20)
					End If
					' txtKWMENG is cleared before each lookup and then holds the billing-type text
					' from the reused addontvfkt record, so it stays empty when RfcDatabaseRead
					' fails.
					txtKWMENG = ""
					' Text zur Fakturaart lesen
					fkartn.fkart = txtFKART
					If fkartn.ic.RfcDatabaseRead Then
						txtKWMENG = fkartn.vtext
					End If
					'
					netsumme = netsumme + decparse(txtverkauftes)

					sb.Append("<div style='width:740px; font-size:13px; margin-left:8px; clear:both;'>")

					sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;  margin-left:5px;'>")
					AppendString(sb, txtFKDAT)
					sb.Append("</div>")

					sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;'>")
					AppendString(sb, txtVBELN)
					sb.Append("</div>")

					sb.Append("<div class='outputcelldiv'  style='text-align:left; width:100px; text-overflow: ellipsis;'>")
					AppendString(sb, txtKWMENG)
					sb.Append("</div>")
					sb.Append("<div class='outputcelldiv'  style='text-align:right; width:100px;'>")
					AppendString(sb, txtverkauftes)
					sb.Append("</div>")
					sb.Append("<div class='outputcelldiv'  style='text-align:left; margin-left:20px; width:40px;'>")
					AppendString(sb, txtWAERK)
					sb.Append("</div>")
					sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;'>")
					AppendString(sb, txtKUNAG)
					sb.Append("</div>")
					sb.Append("<div class='outputcelldiv'  style='text-align:left; width:200px; text-overflow: ellipsis;'>")
					AppendString(sb, txtARKTX)
					sb.Append("</div>")
					sb.Append("</div>")

				End If
			End If
		Next

		sb.Append("<div style='width:740px; font-size:13px;  margin-left:8px; padding:12px 0px 4px 0px;  background-color:#f0f0f0; color:#000080; border-width: 1px 0px; border-color:#505050; border-style:solid; clear:both;'>")
		sb.Append("<div  class='outputcelldiv'  style='text-align:left; width:260px;  margin-left:5px;'>")
		AppendString(sb, ic.MessageText("REPORT_BILLING_TOTAL"))
		sb.Append("</div>")

		sb.Append("<div  class='outputcelldiv'  style='text-align:right; width:100px;'>")
		AppendString(sb, decformat(netsumme, "N"))
		sb.Append("</div>")
		sb.Append("<div class='outputcelldiv'  style='text-align:left; margin-left:20px; width:40px;'>")
		AppendString(sb, txtWAERK)
		sb.Append("</div>")
		sb.Append("<div style='clear:both;'></div>")
		sb.Append("</div>")
		sb.Append("<div style='clear:both;'></div>")
		sb.Append("</div>")
		rfc_input.Clear()
		rfc_output.Clear()
		Return sb.ToString
	End Function

	Public Function CreateReportComplaints(keys As Dictionary(Of String, String), id As String, customernumbers As String(), customernames As String()) As String
		rfc_input.Clear()
		rfc_output.Clear()

		Dim limit As String = GetItem(keys, "COMPLAINTS.OPTION.0")

		' An empty COMPLAINTS.OPTION.0 defaults to 30 and is written back. The value is sent as
		' the fourth input row, after the VKORG, VTWEG and SPART values and before the customers.
		If limit = "" Then
			limit = "30"
			InsertItem(keys, "COMPLAINTS.OPTION.0", limit)
		End If
		Dim s As addonsimplestring

		s = rfc_input.AddNew
		s.content = GetItem(keys, "VKORG")

		s = rfc_input.AddNew
		s.content = GetItem(keys, "VTWEG")

		s = rfc_input.AddNew
		s.content = GetItem(keys, "SPART")

		s = rfc_input.AddNew
		s.content = limit

		For Each m As String In customernumbers
			s = rfc_input.AddNew
			s.content = m
		Next

		ic.RfcRequest("CISADDON.CUSTOMER_COMPLAINTS", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)

		Dim sb As New Text.StringBuilder
		Dim ss() As String

		Dim txtQMDAB As String = ""
		Dim txtBESTELL As String = ""
		Dim txtREMARK1 As String = ""
		Dim txtMENGE2 As String = ""
		Dim txtMATNR As String = ""
		Dim txtMAKTX As String = ""

		sb.Append("<div style='width:700px; font-size:12pt;font-weight:bold; margin: 10px 0px 10px 5px; color:#606060;'>")
		AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_TITLE"))
		sb.Append("</div>")

		sb.Append("<div class='colhead01' style='width:740px; font-size:12px; margin-bottom:4px;'>")

		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px; margin-left:5px;'>")
		AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_QMDAT"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px;'>")
		AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_QMNUM"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px;'>")
		AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_KUNNR"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:300px;'>")
		AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_NAME"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:60px;'>")
		AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_VBELN"))
		sb.Append("</div>")
		sb.Append("<div class='colhead' style='float:left; text-align:left; width:80px; margin-left:5px;'>")
		AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_QMDAB"))
		sb.Append("</div>")

		sb.Append("</div>")
		Dim datum As Date
		For Each s1 As addonsimplestring In rfc_output
			ss = s1.content.Split(Chr(9))
			' Row fields: 0 date as yyyyMMdd, 1 notification number, 2 customer, 3 material, 4
			' material text, 5 the value shown in the VBELN column, 6 remark, 7 end date.
			datum = Date.ParseExact(ss(0).Trim, "yyyyMMdd", Nothing)
			txtQMDAB = ss(1)
			txtBESTELL = ss(2) ' Kunnr
			txtMATNR = ss(3) ' Matnr
			txtMAKTX = ss(4) ' Maktx
			txtMENGE2 = ss(5)
			txtREMARK1 = ss(6)
			Dim enddatum As Date
			' An end date that is blank or all zeros, such as 00000000, counts as open. Nothing
			' for a Date is its minimum value, which the comparisons below test for.
			If ss(7).Trim.TrimStart("0") = "" Then
				enddatum = Nothing
			Else
				enddatum = Date.ParseExact(ss(7).Trim, "yyyyMMdd", Nothing)
			End If


			sb.Append("<div style='width:740px; font-size:13px; margin-left:8px; clear:both;'>")


			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px; margin-left:5px;'>")
			AppendString(sb, DateOutput(datum))
			sb.Append("</div>")

			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;'>")
			AppendString(sb, txtQMDAB.TrimStart("0"))
			sb.Append("</div>")


			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px;'>")
			AppendString(sb, txtBESTELL.TrimStart("0"))
			sb.Append("</div>")

			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:300px; text-overflow: ellipsis;'>")
			AppendString(sb, customername(txtBESTELL, customernumbers, customernames))

			sb.Append("</div>")
			sb.Append("<div class='outputcelldiv'  style='text-align:left; width:60px;'>")
			AppendString(sb, txtMENGE2.TrimStart("0"))
			sb.Append("</div>")

			' Open complaints show the OPEN text in dark red and tint their detail line the same
			' way; closed ones show the end date and a grey detail line.
			If enddatum = Nothing Then
				sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px; color:#800000; margin-left:5px;'>")
				AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_OPEN"))
				sb.Append("</div>")
			Else
				sb.Append("<div class='outputcelldiv'  style='text-align:left; width:80px; margin-left:5px;'>")
				AppendString(sb, DateOutput(enddatum))
				sb.Append("</div>")
			End If

			If enddatum = Nothing Then
				sb.Append("<br><i><div class='outputcelldiv' style='color:#800000; margin-left:85px;'>")
			Else
				sb.Append("<br><i><div class='outputcelldiv' style='color:#505050; margin-left:85px;'>")
			End If

			sb.Append("<div  style='text-align:left;  text-overflow: ellipsis;'>")
			AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_MATNR"))
			sb.Append(" ")
			AppendString(sb, txtMATNR.TrimStart("0"))
			sb.Append(" ")
			AppendString(sb, txtMAKTX)
			sb.Append("</div>")
			sb.Append("<div  style='text-align:left; text-overflow: ellipsis;' >")

			AppendString(sb, txtREMARK1)
			sb.Append("</div>")
			sb.Append("</div></i>")

			sb.Append("</div>")
		Next
		If rfc_output.Count = 0 Then
			' Keine Beschwerde(n)
			sb.Append("<div style='float:left; text-align:left; width:600px; color:#008000; font-weight:bold; margin-left:10px;'><br>")
			AppendString(sb, ic.MessageText("REPORT_COMPLAINTS_EMPTY"))
			sb.Append("</div>")

		End If

		sb.Append("<div style='clear:both;'></div>")
		sb.Append("</div>")
		rfc_input.Clear()
		rfc_output.Clear()
		Return sb.ToString
	End Function

	Public Function BuildOrderPositionButtons2(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim selection As String = ""

		' VBELN is padded to ten digits, so 12345 becomes 0000012345, while POSNR is used as
		' given. The button is offered only when the select succeeds; otherwise buttons keeps its
		' incoming value.
		selection = selection + " KDAUF = '" + SqlLiteral(GetItem(keys, "VBELN").PadLeft(10, "0")) + "'"
		selection = selection + " AND KDPOS = '" + SqlLiteral(GetItem(keys, "POSNR")) + "'"
		Dim success As Boolean = productionorder.ic.RfcDatabaseSelect(selection)

		If success Then
			Dim button_label As String = ic.MessageText("PORD")
			Dim button_msg As String = ic.MessageText("PORD_MSG1")
			buttons = "ProductionOrder|" & button_label & "|" & button_msg
		End If

		Return ""
	End Function

	Public Function BuildProductionOrder(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim selection As String = ""

		selection = selection + "KDAUF = '" + SqlLiteral(GetItem(keys, "VBELN").PadLeft(10, "0")) + "'"
		selection = selection + " AND KDPOS = '" + SqlLiteral(GetItem(keys, "POSNR")) + "'"

		' The select fills productionorder, whose aufnr drives both the GUI read and the header
		' call below.
		productionorder.ic.RfcDatabaseSelect(selection)

		' lesen mit gui

		Dim dic As Dictionary(Of String, String)
		dic = New Dictionary(Of String, String)

		' Quantity and responsibility values not taken from the header call are read through the
		' GUI session into dic. The eight keys it adds are read by plain indexing further down.
		ReadWithSapGui_ProductionOrder(keys, productionorder.aufnr, dic)

		'

		Dim aufnr, btitle_operations, btitle_components, btitle_longtext, bmessage_operations, bmessage_components, bmessage_longtext, AUART, STTXT, WERKS, auftragsmenge, mengeneinheit As String
		Dim basis_ende_datum, basis_ende_zeit, basis_anfang_datum, basis_anfang_zeit, hentermin_datum, haupttermin_datum, haupttermin_zeit, heftermin_datum, heftermin_zeit, ist_anfang_datum, ist_anfang_zeit, ist_freigabe_datum, ist_ende_datum As String

		aufnr = productionorder.aufnr
		AUART = ""
		WERKS = ""
		STTXT = ""
		auftragsmenge = ""
		mengeneinheit = ""
		basis_ende_datum = ""
		basis_ende_zeit = ""
		basis_anfang_datum = ""
		basis_anfang_zeit = ""
		haupttermin_datum = ""
		haupttermin_zeit = ""
		heftermin_datum = ""
		heftermin_zeit = ""
		hentermin_datum = ""
		ist_ende_datum = ""
		ist_anfang_datum = ""
		ist_anfang_zeit = ""
		ist_freigabe_datum = ""


		' Only the header object is requested: its flag is set to x before executing.
		rfc_prodorder.number = productionorder.aufnr
		rfc_prodorder.order_objects.header = "x"
		Dim returntext As String = rfc_prodorder.ic.RfcExecute(True)

		' If several headers come back, the last one's values are displayed; with none, the empty
		' defaults set above remain.
		For Each header As bapi_order_header1 In rfc_prodorder.header
			aufnr = header.order_number
			AUART = HtmlEncode(header.order_type)
			WERKS = header.plan_plant
			STTXT = HtmlEncode(header.system_status)
			auftragsmenge = header.target_quantity
			mengeneinheit = header.unit
			' DateOutput blanks empty dates and dates before 1900, and timeformat turns hhmmss
			' into hh:mm or returns "" for any other length.
			basis_ende_datum = DateOutput(header.finish_date)
			basis_ende_zeit = timeformat(header.finish_time)
			basis_anfang_datum = DateOutput(header.start_date)
			basis_anfang_zeit = timeformat(header.start_time)
			haupttermin_datum = DateOutput(header.production_finish_date)
			haupttermin_zeit = timeformat(header.sched_fin_time)
			heftermin_datum = DateOutput(header.production_start_date)
			heftermin_zeit = timeformat(header.sched_start_time)
			hentermin_datum = DateOutput(header.sched_release_date)
			ist_ende_datum = DateOutput(header.actual_finish_date)
			ist_anfang_datum = DateOutput(header.actual_start_date)
			ist_anfang_zeit = timeformat(header.actual_start_time)
			ist_freigabe_datum = DateOutput(header.actual_release_date)
		Next

		Dim m As New StringBuilder

		m.Append("<fieldset class='fieldset_details' style='width: 100%;'>")
		m.Append("<br><table>")

		m.Append("<tr>")
		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_AUFNR") + ":")
		m.Append("</td>")
		m.Append("<td style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(aufnr)
		m.Append("</td>")

		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_AUART") + ":")
		m.Append("</td>")
		m.Append("<td style='font-size:13px;  vertical-align:top;' >")
		m.Append(AUART)
		m.Append("</td>")
		m.Append("</tr>")

		m.Append("<tr>")
		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_STTXT") + ":")
		m.Append("</td>")
		m.Append("<td style='font-size:13px;  vertical-align:top;' >")
		Dim fstatus As String
		' The system status is a space-separated list, and each part gets its own line.
		For Each fstatus In STTXT.Split(" ")
			m.Append(fstatus & "<br>")
		Next
		m.Append("</td>")


		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_WERKS") + ":")
		m.Append("</td>")
		m.Append("<td style='font-size:13px;  vertical-align:top;' >")
		m.Append(WERKS)
		m.Append("</td>")
		m.Append("</tr>")

		m.Append("</table>")
		m.Append("</fieldset><br>")


		m.Append("<fieldset class='fieldset_details' style='width: 100%;'>")
		m.Append("<div style='width:150px;' class='legend_detail'>" + ic.MessageText("PORD_QTYS") + "</div> <br>")

		m.Append("<table>")

		m.Append("<tr>")
		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_GAMNG") + ":")
		m.Append("</td>")
		m.Append("<td style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(auftragsmenge)
		m.Append("&nbsp;&nbsp;" + mengeneinheit)
		m.Append("</td>")

		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_GASMG") + ":")
		m.Append("</td>")
		m.Append("<td style='width:200px;font-size:13px;  vertical-align:top;' >")
		' dic must contain GASMG and APROZ here, and further down GWEMG, MIMEZ, DISPO, DSNAM,
		' FEVOR and T024F-TXT, all of which ReadWithSapGui_ProductionOrder adds.
		m.Append(dic("GASMG"))
		m.Append("&nbsp;&nbsp;" + dic("APROZ") + "%")
		m.Append("</td>")
		m.Append("</tr>")

		m.Append("<tr>")
		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_GWEMG") + ":")
		m.Append("</td>")
		m.Append("<td style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(dic("GWEMG"))
		m.Append("</td>")
		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_MIMEZ") + ":")
		m.Append("</td>")
		m.Append("<td style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(dic("MIMEZ"))
		m.Append("</td>")
		m.Append("</tr>")

		m.Append("</table>")
		m.Append("</fieldset><br>")



		m.Append("<fieldset class='fieldset_details' style='width: 100%;'>")
		m.Append("<div style='width:150px;' class='legend_detail'>" + ic.MessageText("PORD_DATES") + "</div> <br>")
		m.Append("<table >")
		m.Append("<tr>")
		m.Append("<td style='width:180px; vertical-align:top;'>")
		m.Append("")
		m.Append("</td>")

		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_BASIC"))
		m.Append("</td>")

		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_SCHED"))
		m.Append("</td>")

		m.Append("<td style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_CONF"))
		m.Append("</td>")
		m.Append("</tr>")

		m.Append("<tr>")
		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_END"))
		m.Append("</td>")
		m.Append("<td   style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(basis_ende_datum)
		m.Append("&nbsp;&nbsp;" + basis_ende_zeit)

		m.Append("</td>")


		m.Append("<td   style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(haupttermin_datum)
		m.Append("&nbsp;" + haupttermin_zeit)
		m.Append("</td>")

		m.Append("<td   style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(ist_ende_datum)
		m.Append("</td>")
		m.Append("</tr>")
		m.Append("<tr>")
		m.Append("<td style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_START"))
		m.Append("</td>")
		m.Append("<td   style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(basis_anfang_datum)
		m.Append("&nbsp;&nbsp;" + basis_anfang_zeit)
		m.Append("</td>")

		m.Append("<td   style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(heftermin_datum)
		m.Append("&nbsp;&nbsp;" + heftermin_zeit)
		m.Append("</td>")


		m.Append("<td   style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(ist_anfang_datum)
		m.Append("&nbsp;&nbsp;" + ist_anfang_zeit)
		m.Append("</td>")
		m.Append("</tr>")

		m.Append("<tr>")
		m.Append("<td style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_REL"))
		m.Append("</td>")

		m.Append("<td style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append("</td>")

		m.Append("<td   style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(hentermin_datum)
		m.Append("</td>")

		m.Append("<td   style='width:200px;font-size:13px;  vertical-align:top;' >")
		m.Append(ist_freigabe_datum)
		m.Append("</td>")
		m.Append("</tr>")
		m.Append("</table>")
		m.Append("</fieldset>")

		m.Append("<fieldset class='fieldset_details' style='width: 100%;'>")
		m.Append("<div style='width:150px;' class='legend_detail'>" + ic.MessageText("PORD_RESP") + "</div> <br>")
		m.Append("<table>")
		m.Append("<tr>")
		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_RESPP") + ":")
		m.Append("</td>")
		m.Append("<td style='width:400px;font-size:13px;  vertical-align:top;' >")
		m.Append(dic("DISPO"))
		m.Append("&nbsp;&nbsp;" + dic("DSNAM"))
		m.Append("</td>")
		m.Append("</tr>")
		m.Append("<tr>")
		m.Append("<td  style='width:180px; vertical-align:top;'>")
		m.Append(ic.MessageText("PORD_SUPER") + ":")
		m.Append("</td>")
		m.Append("<td style='width:400px;font-size:13px;  vertical-align:top;' >")
		m.Append(dic("FEVOR"))
		m.Append("&nbsp;&nbsp;" + dic("T024F-TXT"))
		m.Append("</td>")
		m.Append("</tr>")
		m.Append("</table>")
		m.Append("</fieldset>")

		btitle_operations = ic.MessageText("PORD_OPER")
		btitle_components = ic.MessageText("PORD_COMP")
		btitle_longtext = ic.MessageText("TEXTS")
		bmessage_operations = ic.MessageText("PORD_OPERMSG")
		bmessage_components = ic.MessageText("PORD_COMPMSG")
		bmessage_longtext = ic.MessageText("PORD_LONGTMSG")

		' Three follow-up buttons in the id|title|message format, separated by commas; each id
		' names a Build method of this class.
		buttons = "ProductionOrderOperations|" & btitle_operations & "|" & bmessage_operations & "," & _
		"ProductionOrderComponents|" & btitle_components & "|" & bmessage_components & "," & _
		"ProductionOrderLongtext|" & btitle_longtext & "|" & bmessage_longtext

		Return m.ToString
	End Function

	Public Function BuildProductionOrderComponents(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim aufnr As String
		Dim selection As String = ""

		selection = selection + "KDAUF = '" + SqlLiteral(GetItem(keys, "VBELN").PadLeft(10, "0")) + "'"
		selection = selection + " AND KDPOS = '" + SqlLiteral(GetItem(keys, "POSNR")) + "'"

		Dim m As New StringBuilder

		m.Append("<br><div class='colhead01' style='width:820px; font-size:12px; margin-bottom:4px;'>")
		m.Append("<div class='colhead' style='padding-left:5px;float:left; text-align:left; width:100px;'>")
		m.Append(ic.MessageText("PORD_ACOMP"))
		m.Append("</div>")

		m.Append("<div class='colhead' style='float:left; text-align:left; width:200px; margin-right:4px;'>")
		m.Append(ic.MessageText("PORD_DESC"))
		m.Append("</div>")

		m.Append("<div class='colhead' style='float:left; text-align:right; width:85px; margin-right:4px;'>")
		m.Append(ic.MessageText("PORD_REQQT"))
		m.Append("</div>")

		m.Append("<div class='colhead' style='float:left; text-align:right; width:85px; margin-right:4px;'>")
		m.Append(ic.MessageText("PORD_QTCONF"))
		m.Append("</div>")

		m.Append("<div class='colhead' style='float:left; text-align:right; width:85px; margin-right:4px;'>")
		m.Append(ic.MessageText("PORD_WDRAW"))
		m.Append("</div>")

		m.Append("<div class='colhead' style='float:left; text-align:left; width:35px; margin-right:4px;'>")
		m.Append("&nbsp;")
		m.Append("</div>")

		m.Append("<div class='colhead' style='float:left; text-align:left; width:110px; margin-right:4px;'>")
		m.Append(ic.MessageText("PORD_REQDAT"))
		m.Append("</div>")

		m.Append("<div class='colhead' style='float:left; text-align:left; width:85px; margin-right:4px;'>")
		m.Append(ic.MessageText("PORD_AVAIL"))
		m.Append("</div>")
		m.Append("</div>")

		productionorder.ic.RfcDatabaseSelect(selection)

		Dim op As addonftind
		' Missing parts for the order are selected once. A component counts as unavailable when
		' its material equals the matnr of any of them.
		productionmissing.RfcDatabaseSelect("AUFNR = '" + SqlLiteral(productionorder.aufnr) + "'")
		aufnr = productionorder.aufnr
		rfc_prodorder.number = aufnr
		' Only the components flag is set, so this execution fills rfc_prodorder.component.
		rfc_prodorder.order_objects.components = "x"
		Dim returntext As String = rfc_prodorder.ic.RfcExecute(True)

		m.Append("<div style='width:820px; font-size:13px;margin-left:8px; clear:both;'>")
		Dim component As bapi_order_component
		Dim available As Boolean
		For Each component In rfc_prodorder.component
			m.Append("<div class='outputcelldiv' style='padding-left:5px;float:left; text-align:left; width:100px;'>")
			m.Append(component.material)
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style='float:left; text-align:left; width:200px; margin-right:4px;'>")
			m.Append(HtmlEncode(component.material_description))
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style='float:left; text-align:right; width:85px; margin-right:4px;'>")
			m.Append(component.req_quan)
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style='float:left; text-align:right; width:85px; margin-right:4px;'>")
			m.Append(component.commited_quantity)
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style='float:left; text-align:right; width:85px; margin-right:4px;'>")
			m.Append(component.withdrawn_quantity)
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style='float:left; text-align:center; width:35px; margin-right:4px;'>")
			m.Append(component.base_uom)
			m.Append("</div>")


			m.Append("<div class='outputcelldiv' style='float:left; text-align:left; width:110px; margin-right:4px;'>")
			m.Append(DateOutput(component.req_date))
			m.Append("</div>")

			' Every component starts as available and is switched off by the first missing-part
			' match; later matches change nothing.
			available = True
			For Each op In productionmissing
				If component.material = op.matnr Then
					available = False
				End If
			Next
			m.Append("<div class='outputcelldiv' style='float:left; text-align:center; width:85px;'>")
			If available Then
				m.Append("<img style='width:15px;height:15px;' src='../../../icons/icon_available.png'>")
			Else
				m.Append("<img style='width:15px;height:15px;'  src='../../../icons/icon_notavailable.png'>")

			End If
			m.Append("</div>")
			m.Append("<br>")

		Next
		m.Append("</div><br><br>")


		Return m.ToString
	End Function

	Public Function BuildProductionOrderOperations(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim aufnr As String
		Dim selection As String = ""

		selection = selection + "KDAUF = '" + SqlLiteral(GetItem(keys, "VBELN").PadLeft(10, "0")) + "'"
		selection = selection + " AND KDPOS = '" + SqlLiteral(GetItem(keys, "POSNR")) + "'"

		Dim m As New StringBuilder
		m.Append("<br><div id='head' class='table-row'><div class='colhead01 g-text-left' style='width:820px; font-size:12px; margin-bottom:4px;'>")
		m.Append("<div  class='emptydiv' style='width:5px;'></div>")
		m.Append("<div class='colhead' style='width:70px;'>")
		m.Append(ic.MessageText("PORD_AOPER"))
		m.Append("</div>" + vbCrLf)
		m.Append("<div class='colhead' style=' width:250px;'>")
		m.Append(ic.MessageText("PORD_DESC"))
		m.Append("</div>")
		m.Append("<div class='colhead g-text-right' style=' width:70px;'>")
		m.Append("<div  class='emptydiv' style='width:4px;'></div>")
		m.Append(ic.MessageText("PORD_WORKPL"))
		m.Append("</div>")
		m.Append("<div class='colhead g-text-right' style=' width:220px;'>")
		m.Append("<div  class='emptydiv' style='width:4px;'></div>")
		m.Append("&nbsp;")
		m.Append("</div>")
		m.Append("<div class='colhead' style='width:70px;'>")
		m.Append("<div  class='emptydiv' style='width:4px;'></div>")
		m.Append(ic.MessageText("PORD_STTXT"))
		m.Append("</div>")
		m.Append("<div class='colhead' style='width:100px; '>")
		m.Append("<div  class='emptydiv' style='width:4px;'></div>")
		m.Append("&nbsp;")
		m.Append("</div>")
		m.Append("</div>")
		m.Append("</div>")


		productionorder.ic.RfcDatabaseSelect(selection)

		aufnr = productionorder.aufnr

		rfc_prodorder.number = aufnr
		rfc_prodorder.order_objects.operations = "x"
		Dim returntext As String = rfc_prodorder.ic.RfcExecute(True)
		' A non-empty return text adds the word Error, but the rows are still rendered.
		If Not returntext = "" Then
			m.Append("Error")
		End If

		Dim operation As bapi_order_operation1
		Dim tt As tj02t
		m.Append("<div class='container' style='width:100%; padding-bottom:0px; padding-top:0px;'>")
		m.Append("<div style='width:820px; font-size:13px;clear:both;'>")
		For Each operation In rfc_prodorder.operation
			m.Append("<div class='table-row g-text-left'>")

			m.Append("<div  class='emptydiv' style='width:8px;'></div>")
			m.Append("<div  class='emptydiv' style='width:5px;'></div>")
			m.Append("<div class='outputcelldiv' style='width:70px;'>")
			m.Append(operation.operation_number)
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style=' width:250px;'>")
			m.Append(HtmlEncode(operation.description))
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style=' width:70px; '>")
			m.Append("<div  class='emptydiv' style='width:4px;'></div>")
			m.Append(operation.work_center)
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style='width:220px; '>")
			m.Append("<div  class='emptydiv' style='width:4px;'></div>")
			m.Append(HtmlEncode(operation.work_center_text))
			m.Append("</div>")

			m.Append("<div class='outputcelldiv' style=' width:70px;'>")
			m.Append("<div  class='emptydiv' style='width:4px;'></div>")
			m.Append(operation.system_status)
			m.Append("</div>")

			tt = New tj02t
			' A status text is selected for each operation by session language and four-character
			' status, which means one select per row.
			tt.ic.RfcDatabaseSelect("SPRAS = '" + SqlLiteral(ic.Session.SAPLanguageInt) + "' AND txt04 = '" + SqlLiteral(operation.system_status) + "'")
			m.Append("<div class='outputcelldiv' style='width:100px;'>")
			m.Append("<div  class='emptydiv' style='width:4px;'></div>")
			m.Append(HtmlEncode(tt.txt30))
			m.Append("</div>")

			m.Append("</div>")
			m.Append("</div>")
			m.Append("</div>")

		Next
		m.Append("</div><br><br>")

		' This single button points to BuildProductionOrderOperationsDiagram.
		buttons = "ProductionOrderOperationsDiagram|" & ic.MessageText("PORD_DIAGSCHED") & "|" & ic.MessageText("PORD_DIAGCREATE")

		Return m.ToString
	End Function

	Public Function BuildProductionOrderLongtext(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim aufnr As String
		Dim m As New StringBuilder
		Dim selection As String = ""

		selection = selection + "KDAUF = '" + SqlLiteral(GetItem(keys, "VBELN").PadLeft(10, "0")) + "'"
		selection = selection + " AND KDPOS = '" + SqlLiteral(GetItem(keys, "POSNR")) + "'"

		productionorder.ic.RfcDatabaseSelect(selection)
		aufnr = productionorder.aufnr
		m.Append(display_texts_prodOrder(aufnr, GetItem(keys, "VKORG"), GetItem(keys, "VTWEG")))

		Return m.ToString
	End Function

	Public Sub ReadWithSapGui_ProductionOrder(ByRef keys As Dictionary(Of String, String), ByVal AUFNR As String, ByRef dic As Dictionary(Of String, String))

		ReadSapSettings(keys)

		SyncLock sapguiLock
		If sapgui Is Nothing Then
			sapgui = New guinet.sapguisession(sapconnect, sapconnectclient, sapconnectuser, sapconnectpassword, sapconnectlanguage)
			sapgui.Logon()
		End If

		' CO03 is opened with the order number, and one Enter shows the first screen, whose
		' quantity fields are read next.
		sapgui.Enter("/nCO03", True, False, False, "")
		sapgui.SetField("CAUFVD-AUFNR", AUFNR)
		sapgui.Enter("", True, False, False, "")

		' Mengen
		dic.Add("GWEMG", sapgui.GetField("CAUFVD-GWEMG"))
		' dic.Add throws ArgumentException for a key that already exists, so each call needs a
		' dictionary that holds none of these eight keys.
		dic.Add("GASMG", sapgui.GetField("CAUFVD-GASMG"))
		dic.Add("APROZ", sapgui.GetField("CAUFVD-APROZ"))
		dic.Add("MIMEZ", sapgui.GetField("CAUFVD-MIMEZ"))

		' =KOAL moves to the screen holding the responsible persons; the four fields below are
		' read there.
		sapgui.Enter("=KOAL", True, False, False, "")

		' Verantwortliche
		dic.Add("DISPO", sapgui.GetField("CAUFVD-DISPO"))
		dic.Add("DSNAM", sapgui.GetField("T024D-DSNAM"))
		dic.Add("FEVOR", sapgui.GetField("CAUFVD-FEVOR"))
		dic.Add("T024F-TXT", sapgui.GetField("T024F-TXT"))


		End SyncLock
	End Sub


	Public Function BuildProductionOrderOperationsDiagram(keys As Dictionary(Of String, String), ByRef buttons As String) As String
		Dim aufnr As String
		Dim selection As String = ""

		' define temp directory for charts, generate unique id for this chart
		Dim tempdir As String = ic.Session.RootPath & "\" & ic.Session.TempPath & "\charts\" & ic.Session.User
		Directory.CreateDirectory(tempdir)
		' The tick count becomes part of the file name, so repeated diagrams for the same user do
		' not overwrite each other.
		Dim tag As String = DateTime.Now.Ticks.ToString

		selection = ""
		selection = selection + "KDAUF = '" + SqlLiteral(GetItem(keys, "VBELN").PadLeft(10, "0")) + "'"
		selection = selection + " AND KDPOS = '" + SqlLiteral(GetItem(keys, "POSNR")) + "'"

		productionorder.ic.RfcDatabaseSelect(selection)
		' we know this exists since only links are shown for existing ones
		aufnr = productionorder.aufnr

		rfc_prodorder.number = aufnr
		rfc_prodorder.order_objects.operations = "x"
		Dim returntext As String = rfc_prodorder.ic.RfcExecute(True)
		If Not returntext = "" Then
			' If the operations call reports anything, the method returns an empty string and
			' creates no image.
			Return ""
		End If

		' Vorgänge lesen und bereitstellen
		Dim operation As bapi_order_operation1

		' An upper bound of Count-1 gives exactly Count entries. With no operations the arrays are
		' empty and only an empty plot is drawn.
		Dim startDates(rfc_prodorder.operation.Count - 1) As DateTime
		Dim endDates(rfc_prodorder.operation.Count - 1) As DateTime
		Dim startLateDates(rfc_prodorder.operation.Count - 1) As DateTime
		Dim endLateDates(rfc_prodorder.operation.Count - 1) As DateTime
		Dim labels(rfc_prodorder.operation.Count - 1) As String
		Dim i As Integer
		' Operations are stored back to front: the first one returned goes to the last index, and
		' the last one to index 0.
		i = rfc_prodorder.operation.Count - 1
		For Each operation In rfc_prodorder.operation
			startDates(i) = operation.earl_sched_start_date_exec
			endDates(i) = operation.earl_sched_fin_date_exec
			startLateDates(i) = operation.late_sched_start_date_exec
			endLateDates(i) = operation.late_sched_fin_date_exec

			labels(i) = operation.description
			i = i - 1
		Next

		' Chart
		' Create a XYChart object of size 800 x 150 + 30 * operations pixels, with a light blue (EEEEFF) background color
		Dim c As New ChartDirector.XYChart(800, 150 + 30 * rfc_prodorder.operation.Count, &HEEEEFF, &H0, 1)

		' Swap the axes so that the bars are drawn horizontally
		c.setYAxisOnRight()
		c.swapXY()

		c.setRoundedFrame()
		' The plot is 30 pixels high per operation: with 4 operations the chart is 270 pixels high
		' and the plot area 120.
		c.setPlotArea(230, 120, 550, 30 * rfc_prodorder.operation.Count, &HFFFFFF, -1, -1, &HC0C0C0, -1)

		' Add a legend box at the top of the plotarea
		c.addLegend(230, 42, False, "Helvetica", 10).setBackground(&HFF000000)

		' Mark today with a dashed red line
		c.yAxis().addMark(ChartDirector.Chart.CTime(Today), c.dashLineColor(&HFF0000, &H505), ic.MessageText("PORD_TODAY"), "Helvetica", 8)


		' Add a title box to the chart. The text is white (&HFFFFFF) on a blue background.
		Dim title As ChartDirector.TextBox = c.addTitle(ic.MessageText("PORD_DIAGTITLE"), "Helvetica", 11, &HFFFFFF)
		title.setBackground(&H5D9C)
		title.setMargin2(0, 0, 10, 10)


		' Labels of the operations
		c.xAxis().setLabels(labels)

		Dim line As ChartDirector.LineLayer = c.addLineLayer()
		line.setLineWidth(2)


		' Hatch pattern for the earliest dates
		Dim pattern As Integer = c.patternColor(New Integer() { _
		 &HFFFFFF, &HFFFFFF, &HFFFFFF, &HFF0000, _
		 &HFFFFFF, &HFFFFFF, &HFF0000, &HFFFFFF, _
		 &HFFFFFF, &HFF0000, &HFFFFFF, &HFFFFFF, _
		 &HFF0000, &HFFFFFF, &HFFFFFF, &HFFFFFF}, 4)
		Dim darkGreen As Integer = &HAA

		' Earliest dates
		Dim backlogLayer As ChartDirector.BoxWhiskerLayer = c.addBoxLayer( _
		  ChartDirector.Chart.CTime(startDates), ChartDirector.Chart.CTime(endDates), pattern, ic.MessageText("PORD_EARL"))

		' Latest dates
		Dim plannedLayer As ChartDirector.BoxWhiskerLayer = c.addBoxLayer( _
		  ChartDirector.Chart.CTime(startLateDates), ChartDirector.Chart.CTime(endLateDates), darkGreen, ic.MessageText("PORD_LATE"))

		plannedLayer.setBorderColor(&HFFFF0007)

		' Set the bars to 8 pixels wide to leave some space between bars
		backlogLayer.setDataWidth(8)

		Dim jpgstr As System.Drawing.Image = c.makeImage

		' The PNG is written under the per-user chart folder; the img tag below references it
		' through the relative temp path.
		jpgstr.Save((tempdir & "\diagram_" & tag & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

		Dim returnImageHTML As String
		returnImageHTML = ""
		returnImageHTML = "<img alt='' src='../../../" & ic.Session.TempPath & "/charts/" & ic.Session.User & "/diagram_" & tag & ".png'>"

		Return returnImageHTML
	End Function

	' Klassen des Objekts holen
	Public Function Get_Class_Of_Object(objectkey As String, objecttable As String, classtype As String) As String
		rfc_input.Clear()
		rfc_output.Clear()
		Dim s As addonsimplestring
		s = rfc_input.AddNew
		s.content = objectkey

		s = rfc_input.AddNew
		s.content = objecttable

		s = rfc_input.AddNew
		s.content = classtype


		' The input is positional: object key, object table, class type.
		ic.RfcRequest("CIS.CLASSTYPE_OF_OBJECT", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)

		Dim classes As String = ""
		' Class names are joined with ";", so rows A and B give "A;B". No rows give "", which
		' callers split into one empty entry.
		For Each s In rfc_output
			Dim singleClass As String
			singleClass = s.content

			If classes = "" Then
				classes = singleClass
			Else
				classes = classes + ";" + singleClass
			End If

		Next

		' Messages are shown as info messages, but the classes found so far are still returned.
		For Each n As addonrfcmsg In rfcmessages
			ic.InfoMessage("", n.msg)
		Next
		Return classes
	End Function

	' Klassifizierung sichern
	Public Sub SaveObjectClassification(ByVal keys As Dictionary(Of String, String), addonKeys As Dictionary(Of String, Object))
		Dim i As Integer
		i = 0
		Dim objectclassifications As Dictionary(Of String, Dictionary(Of String, String))
		objectclassifications = New Dictionary(Of String, Dictionary(Of String, String))

		Dim keylistentry As String

		Dim classifications As Dictionary(Of String, String)
		Dim values, names, del As String
		Dim charac_values As Dictionary(Of String, String)

		' addonKeys("keys") is a ;-separated list of class|caption pairs, and values and del are
		' ;-separated lists matched to it by position i. Every entry needs a |, or Split(...)(1)
		' throws, and no value may contain a ";".
		For Each keylistentry In addonKeys("keys").split(";")

			Dim classname As String = keylistentry.Split("|")(0)
			Dim classcaption As String = keylistentry.Split("|")(1)

			' Entries are grouped by class. For keys "K1|C1;K2|C2;K1|C3" and values "a;b;c", K1
			' collects names "C1;C3" with values "a;c", and K2 collects "C2" with "b"; del is
			' grouped the same way.
			If objectclassifications.ContainsKey(classname) Then
				classifications = objectclassifications(classname)

				values = addonKeys("values").split(";")(i)
				del = addonKeys("del").split(";")(i)
				classifications("values") = classifications("values") & ";" & values
				classifications("del") = classifications("del") & ";" & del
				classifications("names") = classifications("names") & ";" & classcaption
				objectclassifications(classname) = classifications

			Else

				' add new
				objectclassifications(classname) = New Dictionary(Of String, String)

				charac_values = objectclassifications(classname)

				names = addonKeys("values").split(";")(i)
				del = addonKeys("del").split(";")(i)
				charac_values("values") = names
				charac_values("del") = del
				charac_values("names") = classcaption
				objectclassifications(classname) = charac_values

			End If
			i = i + 1
		Next

		Dim pair As KeyValuePair(Of String, Dictionary(Of String, String))
		Dim charac As String
		Dim msg As String = ""
		Dim n As Integer
		For Each pair In objectclassifications
			classifications = pair.Value

			' One write request is sent per class. Its input rows are class, classType, language,
			' objectKey and objectTable, followed by caption, new value and old value for each
			' characteristic.
			rfc_input.Clear()
			rfc_output.Clear()

			Dim ranschrift As addonsimplestring
			ranschrift = rfc_input.AddNew
			ranschrift.content = pair.Key

			ranschrift = rfc_input.AddNew
			ranschrift.content = addonKeys("classType")

			ranschrift = rfc_input.AddNew
			ranschrift.content = ic.Session.Language

			ranschrift = rfc_input.AddNew
			ranschrift.content = addonKeys("objectKey")

			ranschrift = rfc_input.AddNew
			ranschrift.content = addonKeys("objectTable")

			n = 0
			For Each charac In classifications("names").Split(";")
				Dim char1, char2_new, char2_old As String
				char1 = charac
				char2_new = classifications("values").Split(";")(n)
				char2_old = classifications("del").Split(";")(n)
				n = n + 1


				ranschrift = rfc_input.AddNew
				ranschrift.content = char1

				ranschrift = rfc_input.AddNew
				ranschrift.content = char2_new

				ranschrift = rfc_input.AddNew
				ranschrift.content = char2_old

			Next

			ic.RfcRequest("CIS.OBJECT_CLASSIFICATION_WRITE", "S", rfc_input, rfc_output, True, "save_classification")
			ic.RfcExecuteDeferredCalls(rfcmessages)

			Dim r As addonrfcmsg
			For Each r In rfcmessages
				' Messages from all classes are concatenated without a separator. A single message
				' from any class replaces the success text.
				msg = msg & r.msg
			Next
		Next

		If msg.Trim = "" Then
			ic.InfoMessage("SAVE_SUCCESS")
		Else
			ic.InfoMessage("", msg)
		End If
	End Sub


	' Classification lesen
	Public Sub classification_object_read(classname As String, classtype As String, language As String, objectkey As String, objecttable As String, ByRef addonDic As System.Collections.Generic.Dictionary(Of String, Object))
		rfc_input.Clear()
		rfc_output.Clear()
		Dim ranschrift As addonsimplestring
		ranschrift = rfc_input.AddNew
		ranschrift.content = classname

		ranschrift = rfc_input.AddNew
		ranschrift.content = classtype

		ranschrift = rfc_input.AddNew
		' The language is sent upper-cased, as characteristics_read does as well.
		ranschrift.content = language.ToUpper

		ranschrift = rfc_input.AddNew
		ranschrift.content = objectkey

		ranschrift = rfc_input.AddNew
		ranschrift.content = objecttable

		ic.RfcRequest("CIS.OBJECT_CLASSIFICATION_READ", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)

		Dim s() As String
		For Each r As addonsimplestring In rfc_output
			Dim charname, charval, caption As String
			Dim values As Object

			' Each row is tab-separated: characteristic name, value, caption. All three fields
			' must be present.
			s = r.content.Split(Chr(9))
			charname = s(0)
			charval = s(1)
			caption = s(2).Trim

			' A repeated name keeps the newest value and chains the captions. Rows COLOR RED Red,
			' then COLOR BLUE Blue, leave {"BLUE", "Red|Blue"}.
			If addonDic.ContainsKey(charname) Then
				values = addonDic(charname)(1)
				addonDic(charname) = New Object() {charval, values & "|" & caption}
			Else
				addonDic(charname) = New String() {charval, caption}
			End If
		Next

		Dim m As addonrfcmsg
		For Each m In rfcmessages
			ic.InfoMessage("", m.msg)
		Next


	End Sub

	Public Sub characteristics_read(name As String, ByRef addonDic As System.Collections.Generic.Dictionary(Of String, Object))
		' A name already in the dictionary returns at once without a remote call. This is the
		' cache the instance dictionary relies on.
		If addonDic.ContainsKey(name) Then
			Exit Sub
		End If
		Dim s As addonsimplestring
		Dim listOfValuesAndCaptions As System.Collections.ArrayList

		Dim oneTuple() As String

		s = rfc_input.AddNew
		rfc_input.Clear()
		rfc_output.Clear()


		s = rfc_input.AddNew
		s.content = name

		s = rfc_input.AddNew
		s.content = ic.Session.Language.ToUpper


		ic.RfcRequest("CIS.CHARACTERISTICS_READ", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)
		listOfValuesAndCaptions = New System.Collections.ArrayList
		For Each oneTuple_content As addonsimplestring In rfc_output
			' Each row adds its value and caption one after the other, so rows A Apple and B
			' Banana give the flat list A, Apple, B, Banana.
			oneTuple = oneTuple_content.content.Split(Chr(9))
			listOfValuesAndCaptions.Add(oneTuple(0))
			listOfValuesAndCaptions.Add(oneTuple(1))
		Next
		' An empty result still stores an empty list under the name, so that name is never
		' requested again on this dictionary.
		addonDic(name) = listOfValuesAndCaptions

		For Each m As addonrfcmsg In rfcmessages
			ic.InfoMessage("", m.msg)
		Next
	End Sub

	Public Sub ReadSapSettings(ByVal keys As Dictionary(Of String, String))
		' The dictionary indexer is used, so a missing SAPLOGON_ key throws KeyNotFoundException
		' before any GUI work starts.
		sapconnect = keys("SAPLOGON_CONNECTION")
		sapconnectclient = keys("SAPLOGON_CLIENT")
		sapconnectuser = keys("SAPLOGON_USER")
		sapconnectpassword = keys("SAPLOGON_PASSWORD")
		sapconnectlanguage = keys("SAPLOGON_LANGUAGE")
	End Sub

	Private Function set_combobox_value(sapgui As guinet.sapguisession, comboboxname As String, newvalue As String) As String
		' ComboBoxToFolder fills the member list ddl with the box's entries. Its result is "" on
		' success, a not-found text, or a list of choices.
		If Not sapgui.ComboBoxToFolder(ddl, comboboxname) Then
			Return "Combobox " + comboboxname + " not found on screen " + sapgui.ScreenId + sapgui.ScreenTitle
		End If

		' An empty value clears the box and counts as success without consulting ddl.
		If newvalue = "" Then
			sapgui.SetField(comboboxname, newvalue)
			Return ""
		End If

		' Variante 1, Schlüssel als Suchkriterium
		Dim ddi As addondropdownitem
		' The value must equal an entry's key exactly; texts are not matched.
		For Each ddi In ddl
			If ddi.keyfield = newvalue Then
				sapgui.SetField(comboboxname, newvalue)
				Return ""
			End If
		Next

		' Variante 2: nicht gefunden, mögliche Texte mit " / " auflisten
		Dim s As String
		s = ""
		' Without a key match, nothing is set and the non-blank texts are returned joined by " /
		' ". Entries (A, Alpha) and (B, Beta) with value C give "Alpha / Beta".
		For Each ddi In ddl
			If Not ddi.textfield.Trim = "" Then
				If Not s = "" Then
					s = s + " / "
				End If
				s = s + ddi.textfield
			End If
		Next
		Return s
	End Function

	Private Function GetItem(ByVal d As Dictionary(Of String, String), ByVal key As String) As String
		' Keys are upper-cased before the lookup, so entries must be stored in upper case, which
		' InsertItem ensures. A missing key yields "" rather than an exception.
		key = key.ToUpper()
		If d.ContainsKey(key) Then
			Return d(key)
		Else
			Return ""
		End If
	End Function
	''' <summary>
	''' In this Object variant the value is converted to String on return, so a non-string entry
	''' such as an ArrayList makes the conversion throw.
	''' </summary>
	Private Function GetItem(ByVal d As Dictionary(Of String, Object), ByVal key As String) As String
		key = key.ToUpper()
		If d.ContainsKey(key) Then
			Return d(key)
		Else
			Return ""
		End If
	End Function
	Private Sub InsertItem(ByVal d As Dictionary(Of String, String), ByVal key As String, ByVal value As String)
		' The same upper-casing as GetItem, so a value written here under any spelling is found by
		' GetItem.
		key = key.ToUpper()
		If d.ContainsKey(key) Then
			d(key) = value
		Else
			d.Add(key, value)
		End If
	End Sub

	''' <summary>
	''' Every text routed through here is HTML-encoded before it is appended.
	''' </summary>
	Private Sub AppendString(sb As Text.StringBuilder, v As String)
		sb.Append(HtmlEncode(v))
	End Sub

	' Hochkommas für Literale in Selektionsbedingungen verdoppeln
	Private Function SqlLiteral(ByVal value As String) As String
		If value Is Nothing Then
			Return ""
		End If
		' Doubling each apostrophe keeps the value inside its quotes in the selection text: A'B
		' becomes A''B.
		Return value.Replace("'", "''")
	End Function

	Private Function DateOutput(d As Date) As String
		If d = Nothing Then
			Return ""
		End If

		Dim dateformat As String

		' The session format uses single letters that are widened here: d.m.y becomes dd.MM.yyyy.
		' A month written as upper-case M is left unchanged.
		dateformat = ic.Session.Dateformat
		dateformat = dateformat.Replace("d", "dd")
		dateformat = dateformat.Replace("y", "yyyy")
		dateformat = dateformat.Replace("m", "MM")
		' Years before 1900 are shown as blank, as empty dates are.
		If d.Year < 1900 Then
			Return ""
		End If
		' Formatting uses invariant culture, so only the session pattern decides the layout.
		Return d.ToString(dateformat, System.Globalization.DateTimeFormatInfo.InvariantInfo)
	End Function

	Private Function decparse(s As String) As Decimal
		' An empty string counts as 0; any other text that does not parse throws FormatException.
		If s = "" Then
			Return 0
		End If
		' The session separator selects the culture: with "," the text 1.234,50 reads as 1234.50,
		' otherwise 1,234.50 does. NumberStyles.Any also accepts a trailing sign, so 100- reads as
		' -100.
		If Any.UserSession.Decimalseparator = "," Then
			Return [Decimal].Parse(s.Trim, System.Globalization.NumberStyles.Any, New System.Globalization.CultureInfo("de-DE"))
		End If
		Return [Decimal].Parse(s.Trim, System.Globalization.NumberStyles.Any, New System.Globalization.CultureInfo("en-US"))
	End Function

	Private Function decformat(d As Decimal, Optional myformat As String = "N") As String
		' The output uses the same culture choice as decparse, so formatted totals match the
		' parsed input.
		If Any.UserSession.Decimalseparator = "," Then
			Return d.ToString(myformat, New System.Globalization.CultureInfo("de-DE"))
		End If
		Return d.ToString(myformat, New System.Globalization.CultureInfo("en-US"))
	End Function

	' hhmmss->hh:mm
	Private Function timeformat(s As String) As String
		' Only input of exactly six characters is accepted; the seconds are dropped, so 143059
		' gives 14:30.
		If s.Length <> 6 Then
			Return ""
		End If
		Dim h As String
		h = s.Substring(0, 2)
		Dim m As String
		m = s.Substring(2, 2)
		Return h + ":" + m
	End Function

	Private Function customername(kunnr As String, customernumbers() As String, customernames() As String) As String
		Dim xk As Integer
		' Numeric numbers are padded to ten digits so that 4711 matches 0000004711 in
		' customernumbers; text such as 12A stays as it is.
		If IsNumeric(kunnr) Then
			kunnr = kunnr.PadLeft(10, "0")
		End If
		' customernumbers and customernames are parallel arrays, and the first matching index
		' wins.
		For xk = 0 To customernumbers.Length - 1
			If customernumbers(xk) = kunnr Then
				Return customernames(xk)
			End If
		Next
		' Without a match, the possibly padded number itself is returned as the name.
		Return kunnr
	End Function

	Private Sub add_report_selection(f As Folder, selname As String, low As String, Optional high As String = "", Optional inclexcl As String = "I", Optional eqbt As String = "")
		Dim obj2 As SmaragdObject
		Dim tsing As String
		' An empty high value makes a single-value record (P); any high value makes a range record
		' (S).
		If high = "" Then
			tsing = "P"
		Else
			tsing = "S"
		End If
		' When no option is given, a single value or equal bounds become EQ with high cleared, and
		' different bounds become BT. For instance 20230101 and 20231231 would give BT.
		If eqbt = "" Then
			If tsing = "P" Or low = high Then
				eqbt = "EQ"
				high = ""
			Else
				eqbt = "BT"
			End If
		End If
		' Every part is padded and cut to a fixed width: 8 for the name, 1 for the sign, 2 for the
		' option, 45 each for low and high, which together with the kind letter makes 102
		' characters.
		selname = selname.PadRight(8).Substring(0, 8)
		inclexcl = inclexcl.PadRight(1).Substring(0, 1)
		eqbt = eqbt.PadRight(2).Substring(0, 2)
		low = low.PadRight(45).Substring(0, 45)
		high = high.PadRight(45).Substring(0, 45)
		obj2 = f.AddNew.ic
		' The whole record goes into the first slot of a new entry in the given folder.
		obj2.SlotByIndex(1).StringValue = selname & tsing & inclexcl & eqbt & low & high
	End Sub


	Private Function Encrypt2(strText As String, strEncrKey As String) As String
		Dim byKey As Byte() = New Byte() {}
		Dim IV As Byte() = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
		Try
			byKey = System.Text.Encoding.UTF8.GetBytes(strEncrKey)

			Dim des As System.Security.Cryptography.DESCryptoServiceProvider = New DESCryptoServiceProvider()
			Dim inputByteArray As Byte() = Encoding.UTF8.GetBytes(strText)
			Dim ms As System.IO.MemoryStream = New MemoryStream()
			Dim cs As CryptoStream = New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
			cs.Write(inputByteArray, 0, inputByteArray.Length)
			cs.FlushFinalBlock()
			Return Convert.ToBase64String(ms.ToArray())

		Catch ex As Exception
			Return ex.Message
		End Try
	End Function
	Private Function Decrypt(strText As String, sDecrKey As String) As String
		Dim byKey As Byte() = New Byte() {}
		Dim IV As Byte() = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
		Dim inputByteArray As Byte() = New Byte(strText.Length) {}

		Try

			byKey = System.Text.Encoding.UTF8.GetBytes(sDecrKey)

			Dim des As DESCryptoServiceProvider = New DESCryptoServiceProvider()
			inputByteArray = Convert.FromBase64String(strText)
			Dim ms As MemoryStream = New MemoryStream()
			Dim cs As CryptoStream = New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)
			cs.Write(inputByteArray, 0, inputByteArray.Length)
			cs.FlushFinalBlock()
			Dim encoding As Encoding = Encoding.UTF8
			Return encoding.GetString(ms.ToArray())

		Catch ex As Exception
			Return ex.Message
		End Try

	End Function

	Public Function display_texts_prodOrder(aufnr As String, vkorg As String, vtweg As String) As String
		rfc_input.Clear()
		rfc_output.Clear()
		Dim s As addonsimplestring
		s = rfc_input.AddNew
		s.content = aufnr
		s = rfc_input.AddNew
		s.content = vkorg
		s = rfc_input.AddNew
		s.content = vtweg
		ic.RfcRequest("CISADDON.ADDON_AUFK_LONGTEXT", "S", rfc_input, rfc_output)

		Dim m As New System.Text.StringBuilder
		' Each line is HTML-encoded and preceded by a line break; the lines are also collected to
		' detect an empty text.
		m.Append("<div class='explanatory_text'>")
		Dim comment As String
		comment = ""
		For Each r As addonsimplestring In rfc_output
			m.Append("<br>" + HtmlEncode(r.content))
			comment = comment + r.content
		Next
		' When every line is empty or there are none, the TEXTSTRING_TEXTS_EMPTY note is shown in
		' place of the text.
		If comment = "" Then
			m.Append("<div style='margin:4px 0px 0px 45px; font-style:italic; font-size:10pt;'>")
			m.Append(HtmlEncode(ic.MessageText("TEXTSTRING_TEXTS_EMPTY")))
			m.Append("</div>")
		End If

		m.Append("</div>")
		Return m.ToString
	End Function

End Class
