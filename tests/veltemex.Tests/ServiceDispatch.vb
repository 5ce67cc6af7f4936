Imports veltemex
Imports Xunit

''' <summary>Jobs of group G (service), run from the start with input made here.</summary>
Public Class ServiceDispatch

    <Fact>
    Sub EquipmentAsksForMeasuringsAndReadsTheHistory()
        Using r As New JobRun()
            ' EQUNR is padded to 18 digits both in the equipment number and in the input row of
            ' the measurings call.
            Assert.True(r.Request("EquipmentMeasurings", "EQUNR:10000123"))
            Assert.Equal("000000000010000123", r.Main.equnr)
            Assert.Equal(0, r.Main.equipmentmeasurings.Count)
            Assert.Equal({"000000000010000123"}, JobRun.Rows(r.Main.rfc_input))
            Assert.True(r.Request("EquipmentHistory", "EQUNR:10000123", "AUFNR:4000123"))
            Assert.Equal("000000000010000123", r.Main.equipment_detail.equnr)
            ' AUFNR is kept exactly as given, unlike the equipment number.
            Assert.Equal("4000123", r.Main.equipment_detail.parentaufnr)
            Assert.Equal({"CIS.EQUIPMENT_MEASURING", "CIS.READ_TEXT_AS_HTML"}, r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub ComplaintOpensWithTheConfiguredTypeAndChecksTheInput()
        ' The "default QMART Q3" line sets the type of a new complaint, and init_complaint keeps
        ' it: it clears the text but not the type.
        Using r As New JobRun("default QMART Q3")
            r.Host.Input("veltemex.kunnr", "0000004711")
            Assert.True(r.Call("veltemex.create_customer_complaint"))
            Assert.Contains("veltemex.complaint", r.Host.Screens)
            Assert.Equal("Q3", r.Main.complaint.qmart)
            Assert.Equal("0000004711", r.Main.complaint.mykunnr)
            r.Host.Run({"veltemex.complaint.qmtxt=Kratzer im Lack", "veltemex.complaint.priok=1"})
            ' With a text and a priority but no contact, the check fails. It reports the missing
            ' contact as info, and the SAP GUI failure is also reported as an error.
            Assert.False(r.Call("veltemex.complaint.check_complaint"))
            Assert.True(r.Said("info", "TEXTSTRING_INPUT_MISSING: TEXTSTRING_CONTACT"))
            Assert.True(r.Said("error", "SAP GUI is not available"))
            Assert.True(r.Call("veltemex.complaint.init_complaint"))
            Assert.Equal({"Q3", ""}, {r.Main.complaint.qmart, r.Main.complaint.qmtxt})
            Assert.True(r.Request("Complaint", "QMNUM:300012"))
            ' QMNUM is padded to 12 digits in the detail input.
            Assert.Equal({"000000300012"}, JobRun.Rows(r.Main.complaint.viqmel_input3))
            ' Skip keeps only the last three calls, so calls made by the earlier steps do not
            ' matter. The detail, long text and partners are read in that order.
            Assert.Equal({"CIS.COMPLAINT_DETAILS", "CIS.QMEL_LONGTEXT", "CIS.COMPLAINT_PARTNERS"}, r.ErpCalls().Skip(r.ErpCalls().Count - 3))
        End Using
    End Sub

    <Fact>
    Sub DispatchListSelectsTheOperationsAndSendsAnEvent()
        Using r As New JobRun("service_werks 1100")
            Assert.True(r.Call("veltemex.on_init_menu_serviceorder"))
            Assert.Equal("CD", r.Main.myservice.opsinterval)
            Assert.Equal(0, r.Main.myservice.operations.Count)
            Dim p As String = "veltemex.myservice.myoperation."
            ' Dates are entered as dd.MM.yyyy and sent as yyyyMMdd; times are sent unchanged. The
            ' two-line long text reaches the input as two rows, split at its line break.
            r.Host.Run({p & "auart=SM02", p & "arbid=10000042", p & "ntanf=03.03.2027", p & "ntanz=080000", p & "ntend=03.03.2027", p & "ntenz=120000",
                        p & "longtextv=Termin beim Kunden" & vbCrLf & "Zufahrt Tor 2"})
            Assert.True(r.Call("veltemex.myservice.create_event"))
            ' 1100 is the plant from the service_werks line. The field before it is sent empty.
            Assert.Equal({"SM02", "10000042", "20270303", "080000", "20270303", "120000", "", "1100", "2", "Termin beim Kunden", "Zufahrt Tor 2"},
                         JobRun.Rows(r.Main.myservice.rfc_input))
            Assert.Equal({"CIS.SERVICE_SELECT_OPERATIONS", "CIS.SERVICE_CREATE_EVENT"}, r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub ServiceOrderDetailReadsTheLongTextsAndStartsAConfirmation()
        Using r As New JobRun()
            ' The operation belongs to order 4000123 with operation number 0010. The confirm
            ' argument "order:operation" refers to it.
            Dim op As rs02 = r.Operation("4000123", "0010")
            op.aufpl = "1000456"
            op.aplzl = "00000002"
            op.equnr = "10000123"
            Assert.True(r.Call("veltemex.myservice.confirm_operation", "4000123:0010"))
            Assert.Equal("4000123", r.Main.myserviceorder.aufnr)
            Assert.Equal("<div></div>", r.Main.myserviceorder.longtext)
            ' Single also proves that exactly one confirmation is started. It carries the order
            ' number and today's date.
            Dim c As rs09 = op.new_confirmation.Cast(Of rs09).Single()
            Assert.Equal("4000123", c.aufnr)
            Assert.Equal(Date.Today, c.isdd)
            Assert.Equal({"CIS.READ_TEXT_AS_HTML", "CIS.AUFK_LONGTEXT", "CIS.AUFK_OPERATION_LONGTEXT", "CIS.SERVICEORDER_CONFIRMATIONS"}, r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub CompletingAnOperationNeedsARapportThenTheSapGui()
        Using r As New JobRun()
            Dim op As rs02 = r.Operation("4000123", "0010")
            op.kunn2 = ""
            op.ltxa1 = "Wartung Pumpe"
            ' Opening the complete step copies the operation text into the component. It counts 0
            ' rapports.
            Assert.True(r.Call("veltemex.myservice.complete_operation", "4000123:0010"))
            Assert.Equal("Wartung Pumpe", r.Main.component_complete_operation.ltxa1)
            Assert.Equal(0, r.Main.component_complete_operation.rapport_count)
            ' With no rapport and no "X" in complete_no_rapport, the call fails at the rapport
            ' check. After the flag is set, the same call gets past that check and fails at SAP
            ' GUI instead.
            Assert.False(r.Call("veltemex.myservice.do_complete_operation", "4000123:0010:"))
            Assert.True(r.Said("error", "COMPLETE_NO_RAPPORT"))
            r.Host.Input("veltemex.component_complete_operation.complete_no_rapport", "X")
            Assert.False(r.Call("veltemex.myservice.do_complete_operation", "4000123:0010:"))
            Assert.True(r.Said("error", "SAP GUI is not available"))
            Assert.Contains("CIS.SERVICE_ORDER_COMPONENTS", r.ErpCalls())
        End Using
    End Sub

    <Fact>
    Sub AcceptingAnOperationReadsTheStatusSchemeOfItsOrderType()
        Using r As New JobRun()
            r.Host.Run({"veltemex.myservice.myoperation.auart=SM02", "veltemex.myservice.myoperation.userstatcategory=new"})
            Assert.False(r.Call("veltemex.myservice.accept_operation", "4000123:0010"))
            ' With no connection, the table read is logged with its auart filter on an indented
            ' line below. The error then names the order type whose status scheme was looked for.
            Assert.Contains("(ERP table read t003o (no connection))" & Environment.NewLine & "     | auart=""SM02""", r.Log.ToString())
            Assert.True(r.Said("error", "T003O: Operation scheme not found for order type SM02"))
        End Using
    End Sub

    <Fact>
    Sub AbsenceIsCheckedAgainstTheConfirmedTimes()
        Using r As New JobRun("default /GUIXT/SIS002 8" & vbLf & "default MYPERNR 00001234" & vbLf & "service_lstarholiday URL")
            ' clear_absences leaves four empty input rows. Only the first one is filled below.
            Assert.True(r.Call("veltemex.myservice.clear_absences"))
            Assert.Equal(4, r.Main.myservice.absencesinp.Count)
            r.Host.Run({"veltemex.myservice.absencesinp[0].isddymd=2027-03-01", "veltemex.myservice.absencesinp[0].isdz_sel=A1", "veltemex.myservice.absencesinp[0].learr=KRANK"})
            Assert.True(r.Call("veltemex.myservice.check_absences"))
            Dim a As rs09 = r.Main.myservice.absencesinp.Cast(Of rs09).First()
            Assert.Equal("0730", a.isdz)
            Assert.Equal("1145", a.iedz)
            ' With no end date given, the end date is the start date. Selection A1 fills the times
            ' 0730 to 1145.
            Assert.Equal(New Date(2027, 3, 1), a.iedd)
            Dim run As rs09 = r.Main.myservice.absencessplit.Cast(Of rs09).Single()
            ' CObj makes the second array infer Object elements like the first, so Assert.Equal
            ' compares the two element by element.
            Assert.Equal({4D, "STD"}, {run.ismnw, CObj(run.ismne)})
            Assert.Equal({"CISADDON.CHECK_CONFIRMATION_TIME", "CIS.GET_HOLIDAYS"}, r.ErpCalls())
            ' The report text is checked with the spelling the code produces.
            Assert.Contains("ABSCENCE_CONFIRMATIONS", r.Main.myservice.absences_report_html)
            Assert.False(r.Call("veltemex.myservice.save_absences"))
            Assert.True(r.Said("error", "SAP GUI is not available"))
        End Using
    End Sub

End Class
