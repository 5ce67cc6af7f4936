''' <summary>
''' Builds display helpers for one line: clickable icons for detail and distance rows, a summed km
''' value, the weekday, and person fields filled from employee lookups. The icon functions grade a
''' line as spdet1 (zero amount), spdet2 (complete) or spdet3 (something missing). Person slots 1 to
''' 8 are addressed through ByName by a numeric name suffix, so validation, compaction and search
''' all work on the same numbered fields. The search dialog hands its choice back through pernr1.
''' </summary>
Public Class spesen
 Inherits S10_spesen

  ''' <summary>
  ''' Only rows with rtype '31' get a link; all other rows leave betrg_link empty. The image comes
  ''' from detail_icon, so the completeness state is evaluated at the moment the link is built.
  ''' </summary>
  Sub build_betrg_link()
    betrg_link = ""
    If spesenzeile.rtype <> "31" Then
      Exit Sub
    End If
    betrg_link = "<img style='width: 22px; height: 22px; margin-left:4px;' " +
                     "src='../../../icons/" + Me.detail_icon + "'  onclick='toggle_spesen(this); return false;' ontouchstart='toggle_spesen(this); return false;'>"
  End Sub

  ''' <summary>
  ''' Follows the same pattern for rtype '21', using distance_icon and the toggle_distances handler.
  ''' </summary>
  Sub build_kmval_link()
    kmval_link = ""
    If spesenzeile.rtype <> "21" Then
      Exit Sub
    End If
    kmval_link = "<img style='width: 22px; height: 22px; margin-left:4px;' " +
                    "src='../../../icons/" + Me.distance_icon + "'  onclick='toggle_distances(this); return false;' ontouchstart='toggle_distances(this); return false;'>"
  End Sub

  ''' <summary>
  ''' Keeps kmval unless at least one of the six parts is positive. In that case kmval is replaced
  ''' by the sum of all six, so parts 12, 0, 8, 0, 0, 0 give 20 whatever kmval was.
  ''' </summary>
  Sub build_kmval_calculated()
    kmval_calculated = kmval
    If kmval_1 <= 0 AndAlso kmval_2 <= 0 AndAlso kmval_3 <= 0 AndAlso kmval_4 <= 0 AndAlso kmval_5 <= 0 AndAlso kmval_6 <= 0 Then
      Exit Sub
    End If
    kmval_calculated = kmval_1 + kmval_2 + kmval_3 + kmval_4 + kmval_5 + kmval_6
  End Sub

  Sub build_weekday()
    weekday = mys10cis.DayName(bldat)
  End Sub

  ''' <summary>
  ''' Returns spdet1 when betrg is zero. Otherwise the nesting checks labels 1 to 9 in turn and
  ''' returns spdet3 at the first label ending in '*' whose detail is empty. An empty
  ''' attachment_docid1 also gives spdet3, and only a line passing both checks gets spdet2.
  ''' </summary>
  Function detail_icon() As String
    detail_icon = "spdet1.png"
    If betrg = 0 Then
      Exit Function
    End If
    detail_icon = "spdet2.png"
    ' A label such as 'Receipt*' with an empty detail_1 is enough to give spdet3.
    If Not detail_label_1.EndsWith("*") OrElse detail_1 <> "" Then
      If Not detail_label_2.EndsWith("*") OrElse detail_2 <> "" Then
        If Not detail_label_3.EndsWith("*") OrElse detail_3 <> "" Then
          If Not detail_label_4.EndsWith("*") OrElse detail_4 <> "" Then
            If Not detail_label_5.EndsWith("*") OrElse detail_5 <> "" Then
              If Not detail_label_6.EndsWith("*") OrElse detail_6 <> "" Then
                If Not detail_label_7.EndsWith("*") OrElse detail_7 <> "" Then
                  If Not detail_label_8.EndsWith("*") OrElse detail_8 <> "" Then
                    If Not detail_label_9.EndsWith("*") OrElse detail_9 <> "" Then
                    Else
                      detail_icon = "spdet3.png"
                    End If
                  Else
                    detail_icon = "spdet3.png"
                  End If
                Else
                  detail_icon = "spdet3.png"
                End If
              Else

                detail_icon = "spdet3.png"
              End If
            Else
              detail_icon = "spdet3.png"
            End If
          Else
            detail_icon = "spdet3.png"
          End If
        Else
          detail_icon = "spdet3.png"
        End If
      Else
        detail_icon = "spdet3.png"
      End If
    Else
      detail_icon = "spdet3.png"
    End If
    If attachment_docid1 = "" Then
      detail_icon = "spdet3.png"
    End If
  End Function

  ''' <summary>
  ''' Returns spdet1 when kmval is zero. Otherwise it returns spdet2, unless leg 1 is zero or lacks
  ''' either endpoint, or check_distances fails; each of these gives spdet3.
  ''' </summary>
  Function distance_icon() As String
    distance_icon = "spdet1.png"
    If kmval = 0 Then
      Exit Function
    End If
    distance_icon = "spdet2.png"
    ' Leg 1 must be filled whenever kmval is nonzero, even though check_distances alone would
    ' accept an empty first leg.
    If kmval_1 = 0 OrElse (kmval_1 <> 0 AndAlso kmval_from_1 = "") OrElse kmval_to_1 = "" Then
      distance_icon = "spdet3.png"
    End If
    If Not check_distances() Then
      distance_icon = "spdet3.png"
    End If
  End Function

  ''' <summary>
  ''' Each of the six legs must be consistent: a positive value needs both endpoints, and a zero
  ''' value must have neither. For example, kmval_2 = 5 with an empty kmval_to_2 returns False, and
  ''' so does kmval_3 = 0 with kmval_from_3 set.
  ''' </summary>
  Function check_distances() As Boolean
    If kmval_1 > 0 AndAlso (kmval_from_1 = "" OrElse kmval_to_1 = "") Then
      Return False
    End If
    If kmval_2 > 0 AndAlso (kmval_from_2 = "" OrElse kmval_to_2 = "") Then
      Return False
    End If
    If kmval_3 > 0 AndAlso (kmval_from_3 = "" OrElse kmval_to_3 = "") Then
      Return False
    End If
    If kmval_4 > 0 AndAlso (kmval_from_4 = "" OrElse kmval_to_4 = "") Then
      Return False
    End If
    If kmval_5 > 0 AndAlso (kmval_from_5 = "" OrElse kmval_to_5 = "") Then
      Return False
    End If
    If kmval_6 > 0 AndAlso (kmval_from_6 = "" OrElse kmval_to_6 = "") Then
      Return False
    End If
    If kmval_1 = 0 AndAlso (kmval_from_1 <> "" OrElse kmval_to_1 <> "") Then
      Return False
    End If
    If kmval_2 = 0 AndAlso (kmval_from_2 <> "" OrElse kmval_to_2 <> "") Then
      Return False
    End If
    If kmval_3 = 0 AndAlso (kmval_from_3 <> "" OrElse kmval_to_3 <> "") Then
      Return False
    End If
    If kmval_4 = 0 AndAlso (kmval_from_4 <> "" OrElse kmval_to_4 <> "") Then
      Return False
    End If
    If kmval_5 = 0 AndAlso (kmval_from_5 <> "" OrElse kmval_to_5 <> "") Then
      Return False
    End If
    If kmval_6 = 0 AndAlso (kmval_from_6 <> "" OrElse kmval_to_6 <> "") Then
      Return False
    End If
    Return True
  End Function

  ''' <summary>
  ''' The parameter no is the slot suffix, '1' to '8'. The lookup is skipped when the slot reports
  ''' InSync, or when the number is blank or only zeros. The first output row fills nachn, vorna and
  ''' title and clears company. If no row comes back, INVALID_PERNR is raised with the entered
  ''' value.
  ''' </summary>
  Sub validate_pernr(no As String)
    If ic.SlotByName("pernr" + no).InSync Then
      Exit Sub
    End If
    Dim pernr1 As String = CStr(ByName.Value("pernr" + no))
    If pernr1.Trim.TrimStart("0"c) = "" Then
      Exit Sub
    End If
    rfc_input.Clear()
    rfc_output.Clear()
    Dim inp As simplestring
    inp = rfc_input.AddNew
    inp.content = pernr1
    ic.RfcRequest("CIS.EMPLOYEE_INFO", "S", rfc_input, rfc_output, True)
    ic.RfcExecuteDeferredCalls(rfcmessages)
    For Each esl As simplestring In rfc_output
      ' Columns 1 to 3 are read; column 0 is not used here.
      Dim l() As String = esl.content.Split(vbTab)
      ByName.Value("nachn" + no) = l(1).Trim
      ByName.Value("vorna" + no) = l(2).Trim
      ByName.Value("title" + no) = l(3).Trim
      ByName.Value("company" + no) = ""
      Exit Sub
    Next
    ic.ErrorMessage("INVALID_PERNR", pernr1)
  End Sub

  Sub validate_pernr1()
    validate_pernr("1")
  End Sub

  Sub validate_pernr2()
    validate_pernr("2")
  End Sub

  Sub validate_pernr3()
    validate_pernr("3")
  End Sub

  Sub validate_pernr4()
    validate_pernr("4")
  End Sub

  Sub validate_pernr5()
    validate_pernr("5")
  End Sub

  Sub validate_pernr6()
    validate_pernr("6")
  End Sub

  Sub validate_pernr7()
    validate_pernr("7")
  End Sub

  Sub validate_pernr8()
    validate_pernr("8")
  End Sub

  ''' <summary>
  ''' Resets the sort order and pernr1 before opening search_pernr. Afterwards it returns whatever
  ''' pernr1 holds, which select_pernr sets from the chosen row.
  ''' </summary>
  Public Function search_help_pernr() As String
    persons_sort = "nachn,vorna,pernr"
    pernr1 = ""
    ic.Dialog("search_pernr", "", 640, 480, ic.MessageText("SELECT_PERNR"), RGB(7, 99, 153))
    Return pernr1
  End Function

  ''' <summary>
  ''' Compacts the eight person slots so filled ones move to the front in their original order and
  ''' the rest are cleared. The array holds the source index of each filled slot, with -1 after the
  ''' last one. With slots 2 and 5 filled it becomes {1, 4, -1, ...}: slot 1 takes slot 2, slot 2
  ''' takes slot 5, and slots 3 to 8 are cleared. Copying front to back never overwrites an unread
  ''' source, because each source index is at least its target index.
  ''' </summary>
  Sub arrange_persons()
    Dim lpernr() As Integer = {-1, -1, -1, -1, -1, -1, -1, -1}
    Dim ix As Integer = 0
    For a = 0 To 7
      If ByName.Value("pernr" + (a + 1).ToString) <> "" OrElse ByName.Value("nachn" + (a + 1).ToString) <> "" Then
        lpernr(ix) = a
        ix += 1
      End If
    Next
    For a = 0 To 7
      If lpernr(a) > a Then
        ByName.Value("pernr" + (a + 1).ToString) = ByName.Value("pernr" + (lpernr(a) + 1).ToString)
        ByName.Value("nachn" + (a + 1).ToString) = ByName.Value("nachn" + (lpernr(a) + 1).ToString)
        ByName.Value("vorna" + (a + 1).ToString) = ByName.Value("vorna" + (lpernr(a) + 1).ToString)
        ByName.Value("title" + (a + 1).ToString) = ByName.Value("title" + (lpernr(a) + 1).ToString)
        ByName.Value("company" + (a + 1).ToString) = ByName.Value("company" + (lpernr(a) + 1).ToString)
      End If
      If lpernr(a) = -1 Then
        ByName.Value("pernr" + (a + 1).ToString) = ""
        ByName.Value("nachn" + (a + 1).ToString) = ""
        ByName.Value("vorna" + (a + 1).ToString) = ""
        ByName.Value("title" + (a + 1).ToString) = ""
        ByName.Value("company" + (a + 1).ToString) = ""
      End If
    Next
  End Sub

  Public Sub on_enter_search_pernr()
    do_search()
  End Sub

  ''' <summary>
  ''' Sends an empty number, both name fields with '*' turned into '%', and a result limit of 400.
  ''' Each result keeps its number without leading zeros. The count message is set before sorting by
  ''' persons_sort.
  ''' </summary>
  Public Sub do_search()
    persons.Clear()
    rfc_input.Clear()
    rfc_output.Clear()
    Dim inp As simplestring
    inp = rfc_input.AddNew
    inp.content = ""
    inp = rfc_input.AddNew
    inp.content = nachn1.Replace("*", "%")
    inp = rfc_input.AddNew
    inp.content = vorna1.Replace("*", "%")
    inp = rfc_input.AddNew
    inp.content = "400" 'msgrfc.max

    ic.RfcRequest("CIS.EMPLOYEE_INFO", "S", rfc_input, rfc_output, True)
    ic.RfcExecuteDeferredCalls(rfcmessages)
    For Each esl As simplestring In rfc_output
      Dim l() As String = esl.content.Split(vbTab)
      Dim person As personsearch = persons.AddNew
      person.pernr = l(0).Trim.TrimStart("0"c)
      person.nachn = l(1).Trim
      person.vorna = l(2).Trim
      person.title = l(3).Trim
    Next
    persons_found_text = ic.MessageText("PERSONS_FOUND", persons.Count)
    sort_persons()
    rfc_input.Clear()
    rfc_output.Clear()
  End Sub

  Sub sort_persons()
    persons.Sort(persons_sort)
  End Sub

  Public Sub select_pernr()
    ' Leading zeros are stripped from the chosen number before it is handed back through pernr1.
    pernr1 = ic.ActionParameter.Trim.TrimStart("0"c)
    ic.ExitDialog(Nothing)
  End Sub

End Class
