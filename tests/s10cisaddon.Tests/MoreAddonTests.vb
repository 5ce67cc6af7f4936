Imports System.IO
Imports System.Reflection
Imports System.Web
Imports s10cisaddon
Imports Xunit

''' <summary>
''' The add-on's jobs that reach the ERP or the SAP GUI, run from the start and joined as 006 joins
''' them: slots built through 006's RequestAddonButtons/RequestAddonString, panels asked for by the
''' page (RequestAddonInfo with "INCLUDE:name|KEY:value"), saves sent from the page's forms as JSON
''' (AddonCallMethod), and 006's own calls of MyEquipments and RequestTicket. The ERP answers
''' nothing here and the SAP GUI is not reached: the tests look at what the add-on asked for.
''' </summary>
Public Class MoreAddonTests

    <Fact>
    Sub Ticket_request_falls_back_to_the_applications_mail_to_the_ticket_users_address()
        Using r As New App()
            File.AppendAllText(r.Disk("config/config.ini"), vbLf & "smtp_host 127.0.0.1" & vbLf & "smtp_port 1" & vbLf & "smtp_username cis" & vbLf)
            r.IssueTicket()
            Dim tickets As String = File.ReadAllText(r.Disk("config/tickets/tickets.cis"))
            ' The new ticket goes to the ticket user's address: someone without one gets none.
            r.Run("guest", logonoptions:="requestNewLogonTicket")
            Assert.False(r.Host.Call("user.on_logon"))
            Assert.True(r.Said("error", "ERROR_TICKET_NOVALIDEMAIL"))

            ' No mail server answers here: the mail fails, and no ticket is kept that was not sent.
            r.Run("demo", logonoptions:="requestNewLogonTicket")
            Assert.False(r.Host.Call("user.on_logon"))
            Assert.Equal("demo@example.com", r.Host.Slot("user.email"))
            Assert.Single(r.Host.Messages, Function(m) m.Kind = "error")
            Assert.False(r.Said("error", "_TICKET_REQUEST_SUCCESS"))
            Assert.Equal(tickets, File.ReadAllText(r.Disk("config/tickets/tickets.cis")))
            Assert.Equal(tickets, File.ReadAllText(Directory.GetFiles(r.Disk("config/tickets/backup_tickets")).Single()))
        End Using
    End Sub

    <Fact>
    Sub Equipments_of_a_service_operation_come_from_the_addons_function()
        ' Without the add-on in programs\ the application's own function lists them.
        For Each withAddon As Boolean In {True, False}
            Using r As New App()
                r.IssueTicket()
                If Not withAddon Then File.Delete(r.Disk("programs/s10cisaddon.dll"))
                Dim v As veltemex.veltemex = r.Start()
                Dim e0 As Integer = r.Host.Events.Count
                Dim op As veltemex.rs02 = CType(v.myservice.operations.AddNew(), veltemex.rs02)
                op.aufnr = "4000123"
                op.vornr = "0010"
                op.kunn2 = "0000012345"
                Assert.True(r.Host.Call("veltemex.myservice.prepare_equipment_change", "4000123:0010"))
                Assert.Equal({"0000012345"}, v.myservice.rfc_input.Cast(Of veltemex.simplestring).Select(Function(s) s.content))
                Assert.Equal({"CIS.SERVICEORDER_CONFIRMATIONS", If(withAddon, "CISADDON.MYEQUIPMENTS", "CIS.EQUIPMENTS")}, ErpCalls(r, e0))
            End Using
        Next
    End Sub

    <Fact>
    Sub New_customer_button_opens_the_form_and_saving_checks_the_fields_before_XD01()
        Using r As New App()
            Dim v As veltemex.veltemex = r.Start()
            Assert.True(r.Host.Call("veltemex.build_mycustomersbuttons2"))
            Assert.Contains("select_addon_object(this,""NewCustomer"")", v.mycustomersbuttons2)
            Assert.Contains("TEXT_CUSTOMER_CREATE", v.mycustomersbuttons2)
            Assert.True(r.Host.Call("veltemex.RequestAddonInfo", "INCLUDE:NewCustomer"))
            Assert.Contains("src='../../../config/myaddons/views.de/KundenAnlegen.html'", v.addonhtml)

            Assert.True(Save(r, "SaveNewCustomer", "NAME1", " ", "COUNTRY", "DE", "SORT1", "", "CITY", "Berlin"))
            Assert.Equal({"SAVE_CUSTOMERDATA_MISSING_NAME1", "SAVE_CUSTOMERDATA_MISSING_SORT1"}, r.Host.Messages.Where(Function(m) m.Kind = "info").Select(Function(m) m.Text))
            Assert.Null(addon.sapgui)

            Assert.True(Save(r, "SaveNewCustomer", "NAME1", "Adler", "COUNTRY", "DE", "SORT1", "ADLER", "CITY", "Berlin", "KTOKD", "0001"))
            Assert.Equal({"0001", "1000", "10", "00"}, {"RF02D-KTOKD", "RF02D-VKORG", "RF02D-VTWEG", "RF02D-SPART"}.Select(Function(f) addon.sapgui.GetField(f)))
            Assert.False(r.Said("info", "SAVE_NEW_CUSTOMER_SUCCESS"))
        End Using
    End Sub

    <Fact>
    Sub Customer_classification_panel_asks_the_erp_and_saving_writes_each_class_once()
        Using r As New App()
            Dim v As veltemex.veltemex = r.Start()
            Dim e0 As Integer = r.Host.Events.Count
            Assert.True(r.Host.Call("veltemex.build_customerinfobuttons3", "KUNNR:12345|VTWEG:20"))
            Assert.Equal({"CIS.CLASSTYPE_OF_OBJECT"}.Concat(Enumerable.Repeat("CIS.CHARACTERISTICS_READ", 6)).Concat({"CIS.OBJECT_CLASSIFICATION_READ", "CISADDON.CUSTOMER_DATA"}), ErpCalls(r, e0))
            Assert.Equal({"0000012345", "1000", "20", "00"}, Rows(Addon().rfc_input))
            Dim html As String = v.customerinfobuttons3
            Assert.Contains("data-dictionaryoptions='{""ZUFRIEDEN"":[],""AKZEPTANZ"":[],""SONDEROEFFUNG"":[],""BONUSPROGRAMM"":[],""WP_TEILNEHMER_01"":[],""BENZINMARKE"":[],""objectKey"":""0000012345""}'", html)
            Assert.Contains("data-dictionarycustomerdata='{""objectKey"":""12345""}' src='../../../config/myaddons/views.de/Kundendaten.html'", html)

            ' Three characteristics of two classes: one write per class, in the order the page sent them.
            e0 = r.Host.Events.Count
            Assert.True(Save(r, "SaveObjectClassification", "keys", "200|FARBE;100|DURCHFLUSS;100|C002", "values", "rot;5;7", "del", ";4;6",
                             "classType", "011", "objectKey", "12345", "objectTable", "KNA1"))
            Assert.Equal({"CIS.OBJECT_CLASSIFICATION_WRITE", "CIS.OBJECT_CLASSIFICATION_WRITE"}, ErpCalls(r, e0))
            Assert.Equal({"100", "011", "de", "12345", "KNA1", "DURCHFLUSS", "5", "4", "C002", "7", "6"}, Rows(Addon().rfc_input))
            Assert.True(r.Said("info", "SAVE_SUCCESS"))

            ' Customer data unchanged on the page: no SAP GUI session; changed: it opens VD02.
            Assert.True(Save(r, "SaveCustomerData", "inputChanged", "0", "objectKey", "12345"))
            Assert.Null(addon.sapgui)
            Assert.True(Save(r, "SaveCustomerData", "inputChanged", "1", "objectKey", "12345"))
            Assert.NotNull(addon.sapgui)
        End Using
    End Sub

    <Fact>
    Sub Material_panels_offer_stock_complaints_and_classification_and_ask_the_erp_for_each()
        Using r As New App()
            r.Start()
            Dim e0 As Integer = r.Host.Events.Count
            Assert.True(r.Host.Call("veltemex.material.build_MaterialButtons2", "MATNR:4711"))
            Dim buttons As String = CStr(r.Host.Slot("veltemex.material.materialbuttons2"))
            For Each b As String In {"MaterialStock", "MaterialComplaints", "MaterialClassification"}
                Assert.Contains("select_addon_object(this,""" & b & """)", buttons)
            Next
            Assert.True(r.Host.Call("veltemex.material.build_MaterialAddon3", "MATNR:4711|KUNNR:12345"))
            Assert.Equal("", CStr(r.Host.Slot("veltemex.material.materialaddon3")))
            Assert.Contains("ERP table read addonknmt (no connection)", r.Host.Events.Skip(e0))

            Assert.Contains("NO_STOCK", Panel(r, "MaterialStock|MATNR:4711"))
            Assert.Contains("NO_COMPLAINTS", Panel(r, "MaterialComplaints|MATNR:4711|VKORG:O'Neil"))
            Assert.Contains("VKORG = 'O''Neil' AND VTWEG = '10' AND SPART = '00' AND MATNR = '000000000000004711'", Selects(r, e0))
            Assert.Contains("CLASS_NONE", Panel(r, "MaterialClassification|MATNR:4711"))
            Assert.Equal({"000000000000004711", "MARA", "001"}, Rows(Addon().rfc_input))
            Assert.Equal({"CISADDON.MATERIALSTOCK", "CIS.CLASSTYPE_OF_OBJECT"}, ErpCalls(r, e0))
        End Using
    End Sub

    <Fact>
    Sub Production_order_of_an_order_position_is_read_by_number_from_the_erp_and_CO03()
        Using r As New App()
            r.Start()
            Dim e0 As Integer = r.Host.Events.Count
            Assert.True(r.Host.Call("vbap.build_OrderPositionButtons2", "VBELN:4711|POSNR:10"))
            Assert.Equal("", CStr(r.Host.Slot("vbap.orderpositionbuttons2")))
            Assert.Equal({" KDAUF = '0000004711' AND KDPOS = '000010'"}, Selects(r, e0))

            ' The order as the ERP would have found it for the position.
            Addon().productionorder.aufnr = "000001000123"
            Dim order As String = Panel(r, "ProductionOrder|VBELN:4711|POSNR:10")
            Assert.Equal("000001000123", addon.sapgui.GetField("CAUFVD-AUFNR"))
            Assert.Equal("000001000123", Addon().rfc_prodorder.number)
            For Each b As String In {"ProductionOrderOperations", "ProductionOrderComponents", "ProductionOrderLongtext"}
                Assert.Contains("select_addon_object(this,""" & b & """)", order)
            Next
            Dim operations As String = Panel(r, "ProductionOrderOperations|VBELN:4711|POSNR:10")
            Assert.Contains("Error", operations)
            Assert.Contains("select_addon_object(this,""ProductionOrderOperationsDiagram"")", operations)
            Assert.Contains("PORD_ACOMP", Panel(r, "ProductionOrderComponents|VBELN:4711|POSNR:10"))
            Assert.Contains("AUFNR = '000001000123'", Selects(r, e0))
            Assert.Contains("TEXTSTRING_TEXTS_EMPTY", Panel(r, "ProductionOrderLongtext|VBELN:4711|POSNR:10"))
            Assert.Equal({"000001000123", "1000", "10"}, Rows(Addon().rfc_input))
            Assert.Equal("", Panel(r, "ProductionOrderOperationsDiagram|VBELN:4711|POSNR:10"))
            Assert.Empty(Directory.GetFiles(r.Disk("temp/charts/demo")))
        End Using
    End Sub

    ''' <summary>The add-on object that 006's loader made and calls.</summary>
    Private Shared Function Addon() As addon
        Return CType(GetType(veltemex.veltemex).GetField("addoncis", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), addon)
    End Function

    ''' <summary>A panel the page asks for: RequestAddonInfo with "INCLUDE:name|KEY:value..."; its HTML.</summary>
    Private Shared Function Panel(r As App, includeAndKeys As String) As String
        Assert.True(r.Host.Call("veltemex.RequestAddonInfo", "INCLUDE:" & includeAndKeys))
        Return CType(r.Host.ClassRep("veltemex"), veltemex.veltemex).addonhtml
    End Function

    ''' <summary>A form of the page sent to the add-on: AddonCallMethod with the JSON of its fields.</summary>
    Private Shared Function Save(r As App, method As String, ParamArray fields() As String) As Boolean
        Dim json As String = "{""methodName"":""" & method & """"
        For i As Integer = 0 To fields.Length - 1 Step 2
            json &= ",""" & fields(i) & """:""" & fields(i + 1) & """"
        Next
        Return r.Host.Call("veltemex.AddonCallMethod", HttpUtility.UrlEncode(json & "}"))
    End Function

    Private Shared Function Rows(f As NormeLor.Folder) As IEnumerable(Of String)
        Return f.Cast(Of addonsimplestring).Select(Function(s) s.content).ToList()
    End Function

    ''' <summary>The ERP functions asked for since event e0 (the stand-in host answers none).</summary>
    Private Shared Function ErpCalls(r As App, e0 As Integer) As IEnumerable(Of String)
        Return r.Host.Events.Skip(e0).Where(Function(e) e.StartsWith("ERP call ")).Select(Function(e) e.Split(" "c)(2)).ToList()
    End Function

    ''' <summary>The where clauses of the ERP table selects since event e0.</summary>
    Private Shared Function Selects(r As App, e0 As Integer) As IEnumerable(Of String)
        Const p As String = "ERP table select (no connection): "
        Return r.Host.Events.Skip(e0).Where(Function(e) e.StartsWith(p)).Select(Function(e) e.Substring(p.Length)).ToList()
    End Function

End Class
