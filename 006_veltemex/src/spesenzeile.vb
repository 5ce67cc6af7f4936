''' <summary>
''' Sets up how one expense row and its seven receipt objects (spesenbeleg_1 to spesenbeleg_7) are
''' shown, based on the row type code in rtype. set_style and set_disabled hide or lock the same
''' named slots on every receipt through set_slot_style and set_slot_input, and give heading and
''' total rows a bold caption in sptxt. build_details does work only for rtype "31". It reads the
''' pipe-separated detail string into up to nine labelled detail fields, a long-text editor and a
''' participants label, and it sets the editor and persons flags. For a "31" row, set_style hides
''' slots based on those flags, so build_details has to run first for them to match the detail
''' string.
''' </summary>
Public Class spesenzeile
    Inherits S10_spesenzeile

    Sub New()

    End Sub
    ''' <summary>
    ''' Any is_readonly value other than "0" counts as read-only, so "1" or "" lock inputs. Row
    ''' codes not listed below leave every slot unchanged. Codes "10", "30" and "90" take their
    ''' caption from message texts.
    ''' </summary>
    Public Sub set_style(ByVal is_readonly As String)
        Select Case rtype
            ' Codes "10", "20", "22" and "30" hide the amount, link, check, km and receipt-sum
            ' slots on all receipts. Only "10" and "30" also set a caption.
            Case "10"
                set_slot_style("betrg", "display:none;")
                set_slot_style("betrg_link", "display:none;")
                set_slot_style("betrg_check", "display:none;")
                set_slot_style("kmval", "display:none;")
                Slot.spesenbeleg_summe.Style = "display:none;"
                sptxt = ic.MessageText("EXPENSES_STANDARD")
                Slot.sptxt.Style = "font-weight:bold; font-size:12pt;"
            ' Code "11" hides amount, link and km in both modes. Read-only mode also makes the
            ' check slot non-editable instead of hiding it.
            Case "11"
                If Not is_readonly = "0" Then
                    set_slot_style("kmval", "display:none;")
                    set_slot_style("betrg", "display:none;")
                    set_slot_style("betrg_link", "display:none;")
                    set_slot_input("betrg_check", False)
                Else
                    set_slot_style("betrg", "display:none;")
                    set_slot_style("betrg_link", "display:none;")
                    set_slot_style("kmval", "display:none;")
                End If
            Case "20"
                set_slot_style("betrg", "display:none;")
                set_slot_style("betrg_link", "display:none;")
                set_slot_style("betrg_check", "display:none;")
                set_slot_style("kmval", "display:none;")
                Slot.spesenbeleg_summe.Style = "display:none;"
            ' Code "21" leaves only the km slot visible. In read-only mode that slot is made
            ' non-editable and greyed.
            Case "21"
                set_slot_style("betrg", "display:none;")
                set_slot_style("betrg_check", "display:none;")
                set_slot_style("betrg_link", "display:none;")
                If Not is_readonly = "0" Then
                    set_slot_input("kmval", False)
                    set_slot_style("kmval", "background-color:#f0f0f0;")

                End If
                sptxt = ic.MessageText("EXPENSES_DISTANCE")
                Slot.sptxt.Style = "font-weight:bold;  font-size:12pt;"
            Case "22"
                set_slot_style("betrg", "display:none;")
                set_slot_style("betrg_link", "display:none;")
                set_slot_style("betrg_check", "display:none;")
                set_slot_style("kmval", "display:none;")
                Slot.spesenbeleg_summe.Style = "display:none;"
            Case "30"
                set_slot_style("betrg", "display:none;")
                set_slot_style("betrg_link", "display:none;")
                set_slot_style("betrg_check", "display:none;")
                set_slot_style("kmval", "display:none;")
                Slot.spesenbeleg_summe.Style = "display:none;"
                sptxt = ic.MessageText("EXPENSES_VARIOUS")
                Slot.sptxt.Style = "font-weight:bold;   font-size:12pt;"
            ' Code "31" is the amount row. In read-only mode, a receipt whose amount is 0 loses
            ' its link, and all amounts become non-editable and grey.
            Case "31"
                set_slot_style("betrg_check", "display:none;")
                set_slot_style("kmval", "display:none;")
                If Not is_readonly = "0" Then
                    For Each o As spesen In New spesen() {spesenbeleg_1, spesenbeleg_2, spesenbeleg_3, spesenbeleg_4, spesenbeleg_5, spesenbeleg_6, spesenbeleg_7}
                        If o.betrg = 0 Then
                            o.ic.SlotByName("betrg_link").Style = "display:none;"
                        End If
                    Next
                    set_slot_input("betrg", False)
                    set_slot_style("betrg", "background-color:#f0f0f0;")
                End If
                ' editor and persons are set by build_details from the detail string. If it has
                ' not run, whatever values they already hold decide this.
                If Not editor Then
                    set_slot_style("label_editor", "display:none;")
                    set_slot_style("text", "display:none;")
                End If

                If Not persons Then
                    set_slot_style("label_persons", "display:none;")
                End If

            ' Here the amount is hidden with visibility:hidden rather than display:none, so in CSS
            ' its slot still takes up its space.
            Case "90"
                set_slot_style("betrg", "visibility:hidden;")
                set_slot_style("betrg_link", "display:none;")
                set_slot_style("betrg_check", "display:none;")
                set_slot_style("kmval", "display:none;")
                sptxt = ic.MessageText("EXPENSES_TOTAL")
                Slot.sptxt.Style = "font-weight:bold;   font-size:12pt;"
        End Select
    End Sub
    ''' <summary>
    ''' Hides every value slot, including wbetr, which set_style never touches. Codes "10", "21",
    ''' "30" and "90" get fixed literal captions rather than message texts. Other codes keep their
    ''' caption.
    ''' </summary>
    Public Sub set_disabled()
        set_slot_style("betrg", "display:none;")
        set_slot_style("wbetr", "display:none;")
        set_slot_style("betrg_link", "display:none;")
        set_slot_style("betrg_check", "display:none;")
        set_slot_style("kmval", "display:none;")
        Slot.spesenbeleg_summe.Style = "display:none;"

        Select Case rtype
            Case "10"
                sptxt = "Pauschalen"
                Slot.sptxt.Style = "font-weight:bold; font-size:12pt;"
            Case "21"
                sptxt = "Privat km"
                Slot.sptxt.Style = "font-weight:bold;  font-size:12pt;"
            Case "30"
                sptxt = "Spesen"
                Slot.sptxt.Style = "font-weight:bold;   font-size:12pt;"
            Case "90"
                sptxt = "Gesamt"
                Slot.sptxt.Style = "font-weight:bold;   font-size:12pt;"

        End Select

    End Sub

    ''' <summary>
    ''' Writes the same style to the named slot on all seven receipts, in order 1 to 7.
    ''' </summary>
    Sub set_slot_style(ByVal slotname As String, ByVal newstyle As String)
        For Each o As spesen In New spesen() {spesenbeleg_1, spesenbeleg_2, spesenbeleg_3, spesenbeleg_4, spesenbeleg_5, spesenbeleg_6, spesenbeleg_7}
            o.ic.SlotByName(slotname).Style = newstyle
        Next

    End Sub

    ''' <summary>
    ''' Passing input = True clears NoInput on all seven receipts. Passing False sets it, making the
    ''' slot read-only.
    ''' </summary>
    Sub set_slot_input(ByVal slotname As String, ByVal input As Boolean)
        For Each o As spesen In New spesen() {spesenbeleg_1, spesenbeleg_2, spesenbeleg_3, spesenbeleg_4, spesenbeleg_5, spesenbeleg_6, spesenbeleg_7}
            o.ic.SlotByName(slotname).NoInput = Not input
        Next

    End Sub
    Public Sub build_details()
        If rtype <> "31" Then
            Return
        End If

        Dim spesen() As spesen
        spesen = New spesen() {spesenbeleg_1, spesenbeleg_2, spesenbeleg_3, spesenbeleg_4, spesenbeleg_5, spesenbeleg_6, spesenbeleg_7}

        ' All nine detail fields and labels are hidden first. Only positions filled from the
        ' detail string are later given a visible style, so unused positions stay hidden.
        For i As Integer = 1 To 9
            set_slot_style("detail_" & i.ToString, "display:none;")
            set_slot_style("detail_label_" & i.ToString, "display:none;")
        Next

        Dim i2 As Integer = 1
        Dim label_style As String = "display:inline-block;width:150px; vertical-align:bottom; margin-top:4px;"

        Dim spesen_count As Integer = 0

        ' spesen_count runs from 1 to 7 alongside the receipts. The third receipt therefore gets a
        ' file input with id "spesenbeleg_3.<spkzl>.attachment_filename".
        For Each s As spesen In spesen
            spesen_count += 1
            s.uploadhtml = "<form action=''  method='post'  name='formupload' enctype='multipart/form-data'>"
            s.uploadhtml += "  <input type='file'  id='spesenbeleg_" & spesen_count.ToString & "." & spkzl & ".attachment_filename' style='width:450px; background-color:transparent;border-width:0px; color: #404040; padding: 0px;' >"
            s.uploadhtml += "</form>"

        Next


        ' Each entry is split on ";" into name, length, edit flag and an optional label. Entries
        ' with fewer than three parts are skipped and do not use up a position. For example,
        ' "F1;10;+;Amount" becomes a field labelled "Amount*".
        For Each d In detail.Split("|")
            Dim ds() As String
            ds = d.Split(";")

            If ds.Length >= 3 Then

                Dim fname As String = ds(0).Trim
                Dim flen As String = ds(1).Trim
                Dim canedit As String = ds(2).Trim
                Dim flabel As String = If(ds.Length > 3, ds(3).Trim, "")

                ' Only "+" adds the asterisk. For the editor and participant entries below, any
                ' non-empty flag turns the feature on.
                If canedit = "+" Then
                    flabel = flabel & "*"
                End If

                ' The long-text and participant entries are not numbered detail fields, so they do
                ' not advance i2.
                If fname = "T706B1-SCEDT" Then
                    ' lang-text
                    editor = (canedit <> "")
                    If editor Then
                        For Each s As spesen In spesen

                            s.label_editor = ic.MessageText("LONGTEXT")
                            s.text = dtext
                        Next
                    End If
                Else
                    If fname = "T706B1-SCENT" Then
                        persons = (canedit <> "")
                        If persons Then
                            For Each s As spesen In spesen
                                s.label_persons = ic.MessageText("PARTICIPANTS")
                            Next
                        End If

                    Else
                        ' felder
                        Select Case i2

                            Case 1
                                For Each s As spesen In spesen
                                    s.detail_fname_1 = fname
                                    s.detail_label_1 = flabel
                                    s.Slot.detail_label_1.Style = label_style
                                Next
                            Case 2
                                For Each s As spesen In spesen
                                    s.detail_fname_2 = fname
                                    s.detail_label_2 = flabel
                                    s.Slot.detail_label_2.Style = label_style
                                Next
                            Case 3
                                For Each s As spesen In spesen
                                    s.detail_fname_3 = fname
                                    s.detail_label_3 = flabel
                                    s.Slot.detail_label_3.Style = label_style
                                Next
                            Case 4
                                For Each s As spesen In spesen
                                    s.detail_fname_4 = fname
                                    s.detail_label_4 = flabel
                                    s.Slot.detail_label_4.Style = label_style
                                Next

                            Case 5
                                For Each s As spesen In spesen
                                    s.detail_fname_5 = fname
                                    s.detail_label_5 = flabel
                                    s.Slot.detail_label_5.Style = label_style
                                Next
                            Case 6
                                For Each s As spesen In spesen
                                    s.detail_fname_6 = fname
                                    s.detail_label_6 = flabel
                                    s.Slot.detail_label_6.Style = label_style
                                Next
                            Case 7
                                For Each s As spesen In spesen
                                    s.detail_fname_7 = fname
                                    s.detail_label_7 = flabel
                                    s.Slot.detail_label_7.Style = label_style
                                Next
                            Case 8
                                For Each s As spesen In spesen
                                    s.detail_fname_8 = fname
                                    s.detail_label_8 = flabel
                                    s.Slot.detail_label_8.Style = label_style
                                Next
                            Case 9
                                For Each s As spesen In spesen
                                    s.detail_fname_9 = fname
                                    s.detail_label_9 = flabel
                                    s.Slot.detail_label_9.Style = label_style
                                Next

                        End Select
                        ' The width is the length times 10 px, and the margin fills up to 500 px.
                        ' A length of 20 gives 200 px width and 300 px margin; 60 gives 600 px and
                        ' margin 0. A non-numeric length makes CInt throw, even past position
                        ' nine.
                        Dim pixel As Integer = CInt(flen) * 10
                        Dim padding As Integer = 500 - pixel
                        If padding < 0 Then padding = 0

                        ' Entries after the ninth match no case and get no style, so they are
                        ' dropped.
                        If i2 <= 9 Then set_slot_style("detail_" & i2.ToString, "font-size:13px; font-weight:bold; width:" & pixel.ToString & "px;margin-right:" & padding.ToString & "px;display:inline-block;")
                    End If
                    ' i2 advances once per regular field, so the nth regular field fills position
                    ' n.
                    i2 += 1
                End If
            End If
        Next


    End Sub


End Class
