' Completes one operation of a service order through RFC calls and scripted SAP GUI screens: it
' runs the action chosen for each component, appends the results to the order long text, confirms
' the operation and then sets its user status. The build_* methods fill the shared state (sales
' area, order operations, components and component count) that check_actions and the actions read.
' Within save the order is fixed: checks, then perform_all_actions, then add_text_in_order, then
' the confirmation screen, then save_set_status. The rfc_input and rfc_output lists are shared by
' every RFC method, so each method clears them before and after its call.
Option Strict Off

Imports System.Web.HttpUtility

Public Class complete_operation
	Inherits S10_complete_operation

	Public Sub init()
		' Keeps changelevel across the clear and raises it by one, so after init the value is one
		' above what it was before.
		Dim mychangelevel As Integer = changelevel
		ic.Clear()
		changelevel = mychangelevel + 1
	End Sub

	Public Sub set_component_actions(actions As String)
		' Actions are matched to components by position: for "A1|A3", the first component gets A1
		' and the second gets A3.
		Dim myactions() As String = actions.Split("|")
		Dim i As Integer = 0
		For Each mycomponent As rs10 In components
			mycomponent.action = myactions(i)
			i += 1
		Next
	End Sub

	Public Function perform_all_actions(ByRef additional_longtext As String) As Boolean
		' Clears the completion flags from any earlier run. Without this, the guard at the start
		' of perform_action_A2 could skip a component that was completed in a previous run.
		For Each mycomponent As rs10 In components
			mycomponent.action_completed = False
		Next
		For Each mycomponent As rs10 In components
			If Not perform_action(mycomponent, additional_longtext) Then
				Return False
			End If
		Next
		' A3 components are handled here as one batch, only after every other action has
		' succeeded. The result of this step does not change the return value.
		perform_action_A3(additional_longtext)
		Return True
	End Function

	Public Function perform_action(r As rs10, ByRef additional_longtext As String) As Boolean
		Select Case r.action
			' Components with no action, and A3 components, pass here without any work.
			Case ""
			Case "A1" : perform_action_A1(r, additional_longtext) : If Not r.action_completed Then ic.InfoMessage("COMPLETION_ERROR") : Return False
			Case "A2" : perform_action_A2(r, additional_longtext) : If Not r.action_completed Then ic.InfoMessage("COMPLETION_ERROR") : Return False
			Case "A3"
			Case Else : ic.InfoMessage("", "Internal error, action " & r.action & "not defined") : Return False
		End Select
		Return True
	End Function


	Sub perform_action_A1(r As rs10, ByRef additional_longtext As String)
		Dim deliveryplant As String = dictionary.GetItem("CONFIG_SERVICE_DELIVERYPLANT")
		Dim carplant As String = dictionary.GetItem("CONFIG_SERVICE_CARPLANT")


		rfc_input.Clear()
		rfc_output.Clear()
		Dim mywerks As String = "C"
		' The RFC takes fixed parameter rows followed by one tab-separated data row: material,
		' open quantity, unit, two empty fields, kunn2, aufnr and vornr.
		CType(rfc_input.AddNew, simplestring).content = mywerks
		CType(rfc_input.AddNew, simplestring).content = "261W"
		CType(rfc_input.AddNew, simplestring).content = deliveryplant
		CType(rfc_input.AddNew, simplestring).content = ""
		CType(rfc_input.AddNew, simplestring).content = _
		  PadMatnr(r.matnr) & vbTab & decformat_interface(r.omeng) & vbTab & r.meins & vbTab _
		  & vbTab _
		  & vbTab & kunn2 & vbTab & aufnr & vbTab & vornr
		ic.RfcRequest("CIS.MATERIAL_TRANSFER", "S", rfc_input, rfc_output, True, "material_to service_order")

		' The deferred call has to run before rfc_output is read. Every returned row is shown to
		' the user as a message.
		ic.RfcExecuteDeferredCalls(rfcmessages)
		For Each myresult In rfc_output
			ic.InfoMessage("", myresult.content)
		Next
		' Any output from the first transfer stops here. action_completed stays False, so
		' perform_action reports COMPLETION_ERROR and the second transfer is never posted.
		If rfc_output.Count > 0 Then Exit Sub

		rfc_input.Clear()
		rfc_output.Clear()
		mywerks = "C"
		CType(rfc_input.AddNew, simplestring).content = mywerks
		CType(rfc_input.AddNew, simplestring).content = "262"
		CType(rfc_input.AddNew, simplestring).content = carplant
		CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("/GUIXT/SIS003")
		CType(rfc_input.AddNew, simplestring).content = _
		  PadMatnr(r.matnr) & vbTab & decformat_interface(r.omeng) & vbTab & r.meins & vbTab _
		  & vbTab _
		  & vbTab & kunn2 & vbTab & aufnr & vbTab & vornr
		ic.RfcRequest("CIS.MATERIAL_TRANSFER", "S", rfc_input, rfc_output, True, "material_to_car")

		ic.RfcExecuteDeferredCalls(rfcmessages)
		For Each myresult In rfc_output
			ic.InfoMessage("", myresult.content)
		Next
		' Only a second transfer with no output counts as success. Success marks the component and
		' adds a line to the long text.
		If rfc_output.Count = 0 Then
			r.action_completed = True
			additional_longtext &= vbCrLf & ic.MessageText("CONSI_ORDER_LONGTEXT_ADD1", r.matnr_out, decformat(r.omeng), getMeasureUnit(r.meins), dictionary.GetItem("/GUIXT/SIS003"))
		End If
	End Sub

	Sub perform_action_A2(r As rs10, ByRef additional_longtext As String)
		' One run enters every A2 component that has the same vbelnconsi. Later components of that
		' group were already marked completed and exit here.
		If r.action_completed Then Exit Sub
		Dim sess As guinet.sapguisession = saplogon()

		sess.Enter("/NVA01", True)
		mysapdialog.check_element("VBAK-AUART")
		Dim blart As String = dictionary.GetItem("CONFIG_SERVICE_BLARTCONSI")

		sess.SetField("VBAK-AUART", blart)

		' A non-empty vbelnconsi means the order is copied from that document. For the copy, the
		' sales area fields are cleared rather than filled.
		If r.vbelnconsi <> "" Then
			sess.SetField("VBAK-VKORG", "")
			sess.SetField("VBAK-VTWEG", "")
			sess.SetField("VBAK-SPART", "")
			sess.SetField("VBAK-VKBUR", "")
			enter("=COPY")
			enter("=RAUF")

			mysapdialog.check_element("LV45C-VBELN")
			sess.SetField("LV45C-VBELN", r.vbelnconsi)
			enter("/5")
		Else
			' A new order uses the sales area from build_salesunit. If Enter fails, the session is
			' closed and the screen message is raised.
			sess.SetField("VBAK-VKORG", vkorg)
			sess.SetField("VBAK-VTWEG", vtweg)
			sess.SetField("VBAK-SPART", spart)
			sess.SetField("VBAK-VKBUR", "")
			If Not sess.Enter("", True, True, True) Then
				Dim errText As String = sess.MessageText
				QuitSapgui()
				ic.ErrorMessage("", errText)
			End If
		End If

		mys10cis.Skip_VA_PopUps("SAPMV45A.4001")
		mysapdialog.check_element("KUAGV-KUNNR")

		ic.ShowWaitingInfo(HtmlEncode(title_first_part(sess.ScreenTitle())))
		' Sold-to and ship-to parties are set only for a new order. A copied order keeps those of
		' its reference.
		If r.vbelnconsi = "" Then
			sess.SetField("KUAGV-KUNNR", kunn2)
			sess.SetField("KUWEV-KUNNR", kunnr)
		End If
		sess.SetField("VBKD-BSTKD", ic.MessageText("CONSI_BACK", aufnr_out))
		sess.SetField("RV45A-KETDAT", mys10cis.formatDate(CStr(Date.Today)))

		' When the item table already has a first row, as it can after copying, a fixed sequence
		' of function codes runs before the new items are entered.
		If sess.GetTableCell(0, "MABNR") <> "" Then
			enter("=MKAL")
			mys10cis.Skip_VA_PopUps("SAPMV45A.4001")
			enter("=POLO")
			enter("=YES")
		End If
		Dim i As Integer = 0
		' Each matching A2 component is written to the next table row, starting at row 0. If
		' components 1 and 3 share this vbelnconsi, they go to rows 0 and 1.
		For Each mycomponent As rs10 In components
			If mycomponent.action = "A2" AndAlso mycomponent.vbelnconsi = r.vbelnconsi Then
				sess.SetTableCell(i, "MABNR", mycomponent.matnr)
				sess.SetTableCell(i, "KWMENG", decformat(mycomponent.omeng))
				sess.SetTableCell(i, "VRKME", getMeasureUnit(mycomponent.meins))
				sess.SetTableCell(i, "SPART", spart)
				sess.SetTableCell(i, "WERKS", dictionary.GetItem("CONFIG_SERVICE_DELIVERYPLANT"))
				i += 1
			End If
		Next
		enter("")
		mys10cis.Skip_VA_PopUps("SAPMV45A.4001")
		enter("/11")
		' This confirmation popup can appear after saving and is answered with OPT1.
		If sess.ScreenId = "SAPLSPO2.0101" Then
			enter("=OPT1")
		End If

		If sess.MessageText <> "" Then
			ic.InfoMessage("", sess.MessageText)
		Else
			mysapdialog.check_element("VBAK-AUART")
		End If

		' Every component in the group is marked completed and gets a long text line, whether or
		' not the save showed a message.
		For Each mycomponent As rs10 In components
			If mycomponent.action = "A2" AndAlso mycomponent.vbelnconsi = r.vbelnconsi Then
				additional_longtext &= vbCrLf & ic.MessageText("CONSI_ORDER_LONGTEXT_ADD2", mycomponent.matnr_out, decformat(mycomponent.omeng), getMeasureUnit(mycomponent.meins))
				mycomponent.action_completed = True
			End If
		Next
	End Sub

	Sub perform_action_A3(ByRef additional_longtext As String)
		Dim materials As New List(Of String)			' Prepare the a3 mail action 
		Dim descriptions As New List(Of String)
		Dim quantities As New List(Of String)
		Dim units As New List(Of String)
		' The four lists are filled in parallel, so index i refers to the same component in each
		' list.
		For Each mycomponent As rs10 In components
			If mycomponent.action = "A3" Then
				materials.Add(mycomponent.matnr_out)
				descriptions.Add(mycomponent.maktx)
				quantities.Add(decformat(mycomponent.menge))
				units.Add(getMeasureUnit(mycomponent.meins))
			End If
		Next
		If materials.Count = 0 Then Exit Sub

		Dim myemailaddress As String = dictionary.GetItem("CONFIG_SERVICE_EMAILADDRESS")
		' With no configured address, no mail is sent, no long text is added and the A3 components
		' stay uncompleted.
		If myemailaddress <> "" Then
			Dim myfullname As String = dictionary.GetItem("MYFULLNAME")
			Dim custname As String = ""
			Dim custcity As String = ""
			' Customer name and city are used only when the kunnr slot is linked to a kna1 record.
			' Otherwise they stay empty.
			If Me.Slot.kunnr.Link IsNot Nothing Then
				custname = DirectCast(Me.Slot.kunnr.Link, kna1).name1
				custcity = DirectCast(Me.Slot.kunnr.Link, kna1).ort01
			End If
			Dim subject As String = ic.MessageText("CONSI_MATERIAL_LOST_SUBJECT", String.Join(", ", materials.ToArray))
			Dim body1 As String = ic.MessageText("CONSI_MATERIAL_LOST_BODY1", myfullname)
			Dim body2 As String = ic.MessageText("CONSI_MATERIAL_LOST_BODY2", aufnr_out, vornr)
			Dim body3 As String = ic.MessageText("CONSI_MATERIAL_LOST_BODY3", kunnr_out, custname, custcity)
			Dim body4 As String = ""
			For i As Integer = 0 To materials.Count - 1
				body4 &= ic.MessageText("CONSI_MATERIAL_LOST_BODY4", materials(i), descriptions(i), quantities(i), units(i))
				body4 &= vbCrLf
				additional_longtext &= vbCrLf & ic.MessageText("CONSI_ORDER_LONGTEXT_ADD3", materials(i), quantities(i), units(i))
			Next
			' The three header parts and the item lines are joined with blank lines between them.
			send_email(myemailaddress, subject, body1 & vbCrLf & vbCrLf & body2 & vbCrLf & vbCrLf & body3 & vbCrLf & vbCrLf & body4)

			ic.InfoMessage("CONSI_MATERIAL_EMAIL_SENT", subject, myemailaddress)
			For Each mycomponent As rs10 In components
				If mycomponent.action = "A3" Then
					mycomponent.action_completed = True
				End If
			Next
		End If
	End Sub

	Public Sub add_text_in_order(additional_longtext As String)
		Dim sess As guinet.sapguisession = saplogon()

		sess.Enter("/NIW32", True)
		mysapdialog.check_element("CAUFVD-AUFNR")

		sess.SetField("CAUFVD-AUFNR", aufnr)
		enter()

		mysapdialog.check_element("CAUFVD-EQUNR")
		ic.ShowWaitingInfo(HtmlEncode(title_first_part(sess.ScreenTitle())))

		' If the LONGTEXT field is not on the current tab, this function code is sent first so the
		' field can be read.
		If sess.FindField("LONGTEXT") Is Nothing Then
			enter("=LTHE")
		End If

		' The new block starts on its own line with today's date, the time as HH:mm and the
		' upper-cased SAP user. It is appended after the existing text.
		additional_longtext = vbCrLf & DateOutput(Date.Today) & " " & Date.Now.ToString("HH:mm") & "  -  " & ic.Session.SAPUser.ToUpper & ":" & additional_longtext
		Dim longtext As String = sess.GetField("LONGTEXT", False)
		sess.SetField("LONGTEXT", longtext & additional_longtext)
		enter("/11")
		Dim try_again As Boolean = True
		Dim i As Integer = 0
		' After saving, up to 12 follow-up screens in total are answered, across all three known
		' screen ids together. The loop ends as soon as a screen appears that is not one of them.
		While try_again AndAlso i < 12

			try_again = False
			If sess.ScreenId = "SAPLIPAR.0300" Then
				try_again = True
				i += 1
				sess.Enter("=AN_N", True)
			End If
			If sess.ScreenId = "SAPLIPAR.0320" Then
				try_again = True
				i += 1
				sess.Enter("/12", True)
			End If
			If sess.ScreenId = "SAPMSDYP.0010" Then
				try_again = True
				i += 1
				sess.Enter("", True)
			End If
		End While
		' A popup that is still open after the loop is treated as a failure. Its title becomes the
		' error text.
		If sess.ScreenId.StartsWith("SAPLSPO") Then
			Dim errText As String = sess.ScreenTitle
			QuitSapgui()
			ic.ErrorMessage("", errText)
		End If
		mysapdialog.check_element("CAUFVD-AUFNR")
	End Sub

	Public Sub save(myoperation As rs02)
		' The checks run before logon: a rapport is required unless complete_no_rapport is set,
		' every component needs an action, and the operation must not already be in category cls.
		If rapport_count = 0 AndAlso Not complete_no_rapport Then
			ic.ErrorMessage("COMPLETE_NO_RAPPORT")
		End If
		Me.check_actions()
		If myoperation.userstatcategory = "cls" Then
			ic.ErrorMessage("COMPLETE_ALREADY_DONE")
		End If
		Dim sess As guinet.sapguisession = saplogon()
		Dim additions_longtext As String = ""
		' A failed action has already posted its own message. Here the session is closed and the
		' confirmation is skipped.
		If Not perform_all_actions(additions_longtext) Then
			QuitSapgui()
			Exit Sub
		End If
		If additions_longtext <> "" Then
			add_text_in_order(additions_longtext)
		End If

		sess.Enter("/NIW41", True)
		mysapdialog.check_element("CORUF-AUFNR")

		sess.SetField("CORUF-AUFNR", aufnr)
		sess.SetField("CORUF-VORNR", vornr)
		enter()

		Dim try_again As Integer = 0
		' This popup may repeat, so it is answered with OPT2 up to 10 times.
		While sess.ScreenId = "SAPLCO01.0300" And try_again < 10
			enter("=OPT2")
			try_again += 1
		End While

		mysapdialog.check_element("AFRUD-AUERU")

		ic.ShowWaitingInfo(HtmlEncode(title_first_part(sess.ScreenTitle)))
		' The confirmation is recorded as final (AUERU) with LEKNW set and zero work (ISMNW_2).
		sess.SetField("AFRUD-AUERU", "X")

		sess.SetField("AFRUD-LEKNW", "X")
		sess.SetField("AFRUD-ISMNW_2", "0")
		' The actual start and end are both taken from the operation's actual end shown on screen
		' when present. Otherwise they come from date2out and time2out.
		If sess.GetField("AFVGD-IEDD", False).Trim <> "" Then
			sess.SetField("AFRUD-ISDD", sess.GetField("AFVGD-IEDD", False))
			sess.SetField("AFRUD-ISDZ", sess.GetField("AFVGD-IEDZ", False))
			sess.SetField("AFRUD-IEDD", sess.GetField("AFVGD-IEDD", False))
			sess.SetField("AFRUD-IEDZ", sess.GetField("AFVGD-IEDZ", False))
		Else
			sess.SetField("AFRUD-ISDD", DateOutput(myoperation.date2out))
			sess.SetField("AFRUD-ISDZ", myoperation.time2out)
			sess.SetField("AFRUD-IEDD", DateOutput(myoperation.date2out))
			sess.SetField("AFRUD-IEDZ", myoperation.time2out)
		End If

		sess.SetField("AFRUD-PERNR", mys10cis.myuser.mypernr)
		sess.SetField("AFRUD-LTXA1", ic.MessageText("COMPLETE_TEXT"))
		enter("/11")

		try_again = 0
		While sess.ScreenId = "SAPLCO01.0300" And try_again < 10
			enter("=OPT2")
			try_again += 1
		End While

		If sess.ScreenId.StartsWith("SAPLSPO") Then
			Dim errText As String = sess.ScreenTitle
			QuitSapgui()
			ic.ErrorMessage("", errText)
		End If

		' The message id is lower-cased and trimmed, and the number is trimmed and appended. For
		' example, id "RU " with number "163" gives "ru163".
		Dim sapmsgid As String = sess.MessageId.ToLower().Trim() & sess.MessageNumber.Trim()
		Select Case sapmsgid
			Case "ru163" : ic.InfoMessage("COMPLETION_DONE", aufnr_out, vornr)
			Case Else : ic.InfoMessage("", sess.MessageText)
		End Select

		save_set_status(myoperation)
		QuitSapgui()
	End Sub

	Sub save_set_status(myoperation As rs02)
		Dim newuserstat As String = ""
		Dim mystats() As String = dictionary.GetItem("CONFIG_SERVICE_APPSTAT_CLS").Split(",")
		' The config holds a comma-separated list of status codes. Normally the first is used; the
		' last is used if any component is A3. For "ABCD,EFGH", A3 gives EFGH. A single entry is
		' used in both cases.
		If mystats.Length = 0 OrElse mystats(0).Trim = "" Then Exit Sub
		Dim myuserstat As String = mystats(0).Trim
		For Each mycomponent As rs10 In components
			If mycomponent.action = "A3" Then myuserstat = mystats(mystats.Length - 1).Trim
		Next
		Dim screen_t003o As New t003o
		screen_t003o.auart = myoperation.auart
		' The order type gives the operation status profile. Its text code, together with the
		' configured language, is then looked up to find the internal status code.
		If Not screen_t003o.ic.DatabaseRead(True) Then ic.ErrorMessage("", "T003O: Operation scheme not found for order type " & myoperation.auart)
		If screen_t003o.vrg_stsma = "" Then ic.ErrorMessage("", "T003O: Operation scheme (VRG_STSMA) not found for order type " & myoperation.auart)
		Dim mysapspras As String = saplanguage(dictionary.GetItem("CONFIG_SERVICE_STATLANGUAGE"))
		Dim screen_tj30t As New tj30t
		screen_tj30t.ic.RfcDatabaseSelect("WHERE STSMA = '" & screen_t003o.vrg_stsma & "' AND SPRAS = '" & mysapspras & "' AND TXT04 = '" & myuserstat & "'")
		If screen_tj30t.estat.Trim = "" Then
			ic.ErrorMessage("", "Internal error, user status " & myuserstat & "not found in schema " & screen_t003o.vrg_stsma & " sap language code:" & mysapspras)
		Else
			newuserstat = screen_tj30t.estat
			rfc_input.Clear()
			rfc_output.Clear()
			CType(rfc_input.AddNew, simplestring).content = myoperation.objnrv
			CType(rfc_input.AddNew, simplestring).content = newuserstat
			ic.RfcRequest("CIS.SERVICE_SET_APPSTAT", "S", rfc_input, rfc_output, True)
			ic.RfcExecuteDeferredCalls(rfcmessages)
			For Each myresult As simplestring In rfc_output
				' Each result row is tab-separated. "ERR" in the first field raises the second
				' field as the error and stops before the refresh.
				Dim myvalues() As String = myresult.content.Split(vbTab)
				If myvalues(0).Trim = "ERR" Then
					ic.ErrorMessage("", myvalues(1).Trim)
					Exit Sub
				End If
			Next
			mys10cis.myservice.refresh_operations()
			rfc_input.Clear()
			rfc_output.Clear()
		End If
	End Sub

	Public Sub input(comp As complete_operation)
		complete_no_rapport = comp.complete_no_rapport
		' The copied list holds the same component objects as comp, so changes to one component
		' show up in both.
		components.Clear()
		For Each mycomponent As rs10 In comp.components
			components.Add(mycomponent)
		Next
	End Sub

	Sub check_actions()
		' build_component_count sets the count to zero when other operations are still open, and
		' that also turns off this check.
		If component_count = 0 Then Exit Sub
		For Each mycomponent As rs10 In components
			If mycomponent.action = "" Then
				ic.ErrorMessage("NO_ACTION_SPECIFIED", mycomponent.matnr_out)
			End If
		Next
	End Sub

	Sub build_salesunit()
		vkorg = dictionary.GetItem("VKORG")
		vtweg = dictionary.GetItem("VTWEG")
		spart = dictionary.GetItem("CONFIG_SERVICE_SPARTSPAREPARTS")
		' The spare parts division is used when configured, and the general SPART otherwise. TVKOS
		' can map it to a different division for the customer lookup.
		If spart.Trim() = "" Then spart = dictionary.GetItem("SPART")
		Dim screen_knvv_spart As String = spart
		Dim screen_tvkos As New tvkos
		screen_tvkos.vkorg = vkorg
		screen_tvkos.spart = spart
		If screen_tvkos.ic.DatabaseRead(True) Then screen_knvv_spart = screen_tvkos.spaku
		Dim screen_knvv As New knvv
		screen_knvv.kunnr = kunn2
		screen_knvv.vkorg = vkorg
		screen_knvv.vtweg = vtweg
		screen_knvv.spart = screen_knvv_spart
		' If the customer has the exact sales area, the values stay as they are. Otherwise the
		' first of the customer's areas with the mapped division is used. If there is none, the
		' first area of any division is used, and spart becomes the mapped division.
		If screen_knvv.ic.RfcDatabaseRead(True) Then Exit Sub
		kvs.RfcDatabaseSelect("KUNNR = @kunn2")
		For Each myknvv As knvv In kvs
			If screen_knvv_spart = myknvv.spart Then
				vkorg = myknvv.vkorg
				vtweg = myknvv.vtweg
				Exit Sub
			End If
		Next
		For Each myknvv As knvv In kvs
			vkorg = myknvv.vkorg
			vtweg = myknvv.vtweg
			spart = screen_knvv_spart
			Exit Sub
		Next
		ic.ErrorMessage("CUSTOMER_NO_SALES_UNIT", kunn2)
	End Sub

	Sub build_aufnr_out()
		' Leading zeros are removed: "000004711" becomes "4711".
		aufnr_out = aufnr.TrimStart("0"c)
	End Sub

	Sub build_kunnr_out()
		kunnr_out = kunnr.TrimStart("0"c)
	End Sub

	Sub build_alloperations()
		rfc_input.Clear()
		rfc_output.Clear()
		CType(rfc_input.AddNew, simplestring).content = aufnr
		CType(rfc_input.AddNew, simplestring).content = dictionary.GetItem("CONFIG_DEFAULT_KOKRS")

		ic.RfcRequest("CIS.SERVICE_ORDER_OPERATIONS", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(rfcmessages)
		alloperations.Clear()
		Dim dummy As New remoteservice
		' Each tab-separated output row becomes one rs02 through fill_rs02.
		For Each mymatnr As simplestring In rfc_output
			Dim myvalues() As String = mymatnr.content.Split(vbTab)
			Dim myoperation As rs02 = alloperations.AddNew
			mys10cis.myservice.fill_rs02(myoperation, myvalues)
		Next
		rfc_input.Clear()
		rfc_output.Clear()
	End Sub

	Sub build_components()
		rfc_input.Clear()
		rfc_output.Clear()
		Dim bwartord As String = dictionary.GetItem("CONFIG_SERVICE_BWARTORD")
		CType(rfc_input.AddNew, simplestring).content = aufnr
		CType(rfc_input.AddNew, simplestring).content = vornr

		CType(rfc_input.AddNew, simplestring).content = kunn2
		CType(rfc_input.AddNew, simplestring).content = bwartord
		ic.RfcRequest("CIS.SERVICE_ORDER_COMPONENTS", "S", rfc_input, rfc_output, True)
		ic.RfcExecuteDeferredCalls(mys10cis.rfcmessages)
		components.Clear()
		' Fields by position: material, text, batch, quantity, unit, then two further quantities.
		' omeng is not set here; only components with omeng above zero are kept.
		For Each mymatnr As simplestring In rfc_output
			Dim myvalues() As String = mymatnr.content.Split(vbTab)
			Dim myrs10 As New rs10
			myrs10.aufnr = aufnr
			myrs10.vornr = vornr
			myrs10.kunnr = kunn2
			myrs10.matnr = myvalues(0).Trim
			myrs10.maktx = myvalues(1).Trim
			myrs10.charg = myvalues(2).Trim
			myrs10.menge = decparse(myvalues(3).Trim)
			myrs10.meins = myvalues(4).Trim
			myrs10.bdmng = decparse(myvalues(5).Trim)
			myrs10.rmeng = decparse(myvalues(6).Trim)
			myrs10.action = ""
			If myrs10.omeng > 0 Then
				components.Add(myrs10)
			End If
		Next
		rfc_input.Clear()
		rfc_output.Clear()
	End Sub

	Sub build_component_count()
		Me.component_count = components.Count
		If component_count = 0 Then Exit Sub
		' If any other operation is not in category cls or sto, the count is forced to zero. For
		' example, one other released operation gives zero.
		For Each myoperation As rs02 In Me.alloperations
			If myoperation.vornr <> vornr AndAlso myoperation.userstatcategory <> "cls" AndAlso myoperation.userstatcategory <> "sto" Then
				component_count = 0
				Exit Sub
			End If
		Next
	End Sub

	Sub enter(Optional fcode As String = "")
		Dim sess As guinet.sapguisession = sapgui
		Dim errText As String = ""
		' If a step fails, the transaction currently running in the GUI session is restarted with
		' /N before the error text is raised.
		If Not sess.Enter(fcode, True, True, True, errText) Then
			Dim myTransaction As String = CType(CType(sess.guisession, SAPFEWSELib.ISapSessionTarget).Info, SAPFEWSELib.ISapSessionInfoTarget).Transaction
			sess.Enter("/N" & myTransaction, True)
			ic.ErrorMessage("", errText)
		End If
	End Sub

	Function title_first_part(title As String) As String
		' Returns the text before the first colon, or the whole title if it has no colon. "Change
		' Order 4711: Central" gives "Change Order 4711".
		If Not title.Contains(":") Then Return title
		Return title.Substring(0, title.IndexOf(":"))
	End Function

End Class
