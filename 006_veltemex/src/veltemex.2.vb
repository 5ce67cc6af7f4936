Imports System.Xml
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Web

Imports NormeLor
Imports Newtonsoft.Json


''' <summary>
''' Hauptklasse des Systems CIS für ein S10in pro Sales System.  Übergabeobjekt für alle fachlichen Daten  und Engine für die Control .ascx Objekte. Ein Objekt dieser Klasse wird pro Serversystem instanziert und liegt im Application Bereich.
''' </summary>
''' <remarks></remarks>
Partial Public Class veltemex
    Inherits S10_veltemex

#Region "Declarations"
#End Region
#Region "Methods"

#Region "Ticketuser"
    ''' <summary>
    ''' Dialogmethode. Löscht den ticketuser.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ticketuser_delete()
        ' The entry is removed from the list and the list is saved before logging, but the log
        ' call still reads the removed ticketuser object, which stays referenced in the field.
        myuser.ticketusers.Remove(ticketuser)
        myuser.saveticketusers()
        ' Only the screen to show next is set here, so the log entry and info message that follow
        ' still belong to this same action.
        ic.NextScreen("menu_ticketusers")
        'Notizen:
        ticket_add_logevent("LOG_TICKETUSER_DELETE", ticketuser.username, ticketuser.email)
        ' An empty first argument together with a resolved text shows a plain info message;
        ' compare ticket_extenddate, which passes a message ID and a parameter instead.
        ic.InfoMessage("", ic.MessageText("INFO_TICKETUSER_DELETE"))
    End Sub
    ''' <summary>
    ''' Dialogmethode. Einstiegspunkt zum Editieren oder Neuanlegen eines TicketUsers. Bewirkt den Screenwechsel auf das Menu "menu_editTicketuser"
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ticketuser_edit()

        Dim identifier = ic.ActionParameter
        ' Search stops at the first match. If nothing matches, ticketuser keeps whatever it held
        ' before, so the edit screen opens on the previous or empty object.
        For Each tu As cisuser In myuser.ticketusers
            Dim key = tu.username & tu.email
            If identifier = key Then
                ticketuser = tu
                Exit For
            End If
        Next
        ' The screen switch happens whether or not a match was found.
        ic.NextScreen("menu_editTicketuser")

    End Sub
#End Region

#Region "Ticketverkauf"
    'Methoden zur Manipulation der Liste der Tickets
    '--------------------------------------------------------------------------------
    Public Sub ticket_select()
        ' The identifier is the ticket key directly followed by the username, e.g. key "K1" and
        ' user "u1" give "K1u1".
        Dim identifier As String = ic.ActionParameter

        ' There is no Exit For, so every ticket whose concatenation matches is marked, not just
        ' the first one.
        For Each tic As ticket In myuser.tickets
            If tic.key & tic.username = identifier Then
                ' Selection only sets a flag in memory; nothing is saved here. The lock, unlock,
                ' delete and extend methods act on the flagged set later.
                tic.selected = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Mirror of ticket_select: clears the flag on every ticket whose key plus username equals the
    ''' action parameter.
    ''' </summary>
    Public Sub ticket_unselect()
        Dim identifier As String = ic.ActionParameter
        For Each tic As ticket In myuser.tickets
            If tic.key & tic.username = identifier Then
                tic.selected = False
            End If
        Next
    End Sub


    'Manipulationsbefehle
    '======================================================================================
    Public Sub ticket_lock()
        ' First pass only counts selected tickets. The count picks between the no-selection error,
        ' the singular message and the plural message.
        Dim i As Integer = 0
        For Each t As ticket In myuser.tickets
            If t.selected = True Then
                i = i + 1
            End If
        Next

        ' Whether processing stops after this error depends on ic.ErrorMessage. With no selection,
        ' the loop below changes nothing, and the save and the count checks that follow still run.
        If i = 0 Then
            ic.ErrorMessage("", ic.MessageText("ERROR_TICKET_NOSELECTION"))
        End If

        ' Walks the list from last to first, the same pattern as ticket_delete. Here no item is
        ' removed, so the direction has no effect on the result.
        For index As Integer = myuser.tickets.Count - 1 To 0 Step -1
            Dim tickets As ticket = CType(ic.Create("ticket"), ticket)
            ' The object from ic.Create is replaced at once. Only the list element at index is
            ' changed, and the change is in place.
            tickets = CType(myuser.tickets(index), ticket)
            If tickets.selected = True Then
                tickets.locked = True
                ' build_valid is called after locked changes so that whatever it derives from the
                ' lock state matches the new flag.
                tickets.build_valid()
                'Notizen
                ticket_add_logevent("LOG_TICKET_LOCKED", tickets.username, tickets.key)
            End If
        Next
        ' A single save writes all changed tickets at once, after the loop has finished.
        myuser.savetickets()
        ' Exactly one selected ticket gives the singular text, two or more give the plural text,
        ' and zero gives neither.
        If i = 1 Then
            ic.InfoMessage("", ic.MessageText("INFO_TICKET_LOCKED"))
        End If
        If i > 1 Then
            ic.InfoMessage("", ic.MessageText("INFO_TICKETS_LOCKED"))
        End If
    End Sub

    ''' <summary>
    ''' Same steps as ticket_lock with locked set to False: count, report an empty selection, update
    ''' and log each selected ticket, save once, then report in singular or plural.
    ''' </summary>
    Public Sub ticket_unlock()
        ' Count of selected tickets, used only to choose the message at the end.
        Dim i As Integer = 0
        For Each t As ticket In myuser.tickets
            If t.selected = True Then
                i = i + 1
            End If
        Next
        ' Here too the loop and the save below follow the error call.
        If i = 0 Then
            ic.ErrorMessage("", ic.MessageText("ERROR_TICKET_NOSELECTION"))
        End If

        ' Reverse loop over the indices. No removal happens here.
        For index As Integer = myuser.tickets.Count - 1 To 0 Step -1
            Dim tickets As ticket = CType(ic.Create("ticket"), ticket)
            tickets = CType(myuser.tickets(index), ticket)
            If tickets.selected = True Then
                tickets.locked = False
                ' Recomputes the ticket's derived validity state after unlocking.
                tickets.build_valid()
                'Notizen
                ticket_add_logevent("LOG_TICKET_UNLOCKED", tickets.username, tickets.key)
            End If
        Next
        ' Persists the whole ticket list once.
        myuser.savetickets()
        If i = 1 Then
            ic.InfoMessage("", ic.MessageText("INFO_TICKET_UNLOCKED"))
        End If
        ' Plural message when more than one ticket was unlocked.
        If i > 1 Then
            ic.InfoMessage("", ic.MessageText("INFO_TICKETS_UNLOCKED"))
        End If

    End Sub


    ''' <summary>
    ''' Removes every selected ticket, logging each one before it is taken out of the list, then
    ''' saves the list once.
    ''' </summary>
    Public Sub ticket_delete()
        ' Number of selected tickets, counted before any removal, so the message reflects how many
        ' were deleted.
        Dim i As Integer = 0
        For Each t As ticket In myuser.tickets
            If t.selected = True Then
                i = i + 1
            End If
        Next
        ' With nothing selected the loop removes nothing, and the save still writes the unchanged
        ' list.
        If i = 0 Then
            ic.ErrorMessage("", ic.MessageText("ERROR_TICKET_NOSELECTION"))
        End If
        ' Iterating backwards is required here: RemoveAt shifts every later element down by one.
        ' With a forward loop over indices 0..2 and item 0 removed, the old item 1 would move to
        ' index 0 and be skipped.
        For index As Integer = myuser.tickets.Count - 1 To 0 Step -1
            Dim tickets As ticket = CType(ic.Create("ticket"), ticket)
            ' The ticket at index is read before removal so that its username and key can still be
            ' logged.
            tickets = CType(myuser.tickets(index), ticket)
            If tickets.selected = True Then
                'Notizen
                ticket_add_logevent("LOG_TICKET_DELETED", tickets.username, tickets.key)
                ' Removal happens after the log call, so the entry records the ticket that was
                ' deleted.
                myuser.tickets.RemoveAt(index)
            End If
        Next
        ' Saving after the loop writes the list without the deleted tickets.
        myuser.savetickets()

        ' One deleted ticket gives the singular text, more give the plural text.
        If i = 1 Then
            ic.InfoMessage("", ic.MessageText("INFO_TICKET_DELETED"))
        End If
        If i > 1 Then
            ic.InfoMessage("", ic.MessageText("INFO_TICKETS_DELETED"))
        End If

    End Sub


    ''' <summary>
    ''' The number of days comes from the action parameter. Each selected ticket's valid_until is
    ''' moved by that many days, e.g. parameter "30" turns an end date at the start of a month into
    ''' one 30 days later.
    ''' </summary>
    Public Sub ticket_extenddate()
        Dim i As Integer = 0
        ' A non-numeric parameter ends the method silently: no error message, no change and no
        ' save.
        If IsNumeric(ic.ActionParameter) = False Then
            Return
        End If
        ' CType rounds a fractional value to the nearest integer, with halves going to the even
        ' neighbour, so "2.5" gives 2. A negative value moves the end date earlier.
        Dim days As Integer = CType(ic.ActionParameter, Integer)

        For Each t As ticket In myuser.tickets
            If t.selected = True Then
                i = i + 1
            End If
        Next
        If i = 0 Then
            ic.ErrorMessage("", ic.MessageText("ERROR_TICKET_NOSELECTION"))
        End If
        ' Reverse index loop, kept for the same pattern as the other commands. No element is
        ' removed.
        For index As Integer = myuser.tickets.Count - 1 To 0 Step -1
            Dim tickets As ticket = CType(ic.Create("ticket"), ticket)
            tickets = CType(myuser.tickets(index), ticket)
            If tickets.selected = True Then
                'Notizen
                ticket_add_logevent("LOG_TICKET_EXTENDED", tickets.username, tickets.key)
                ' DateTime is a value type, so AddDays returns a new date that must be assigned
                ' back to take effect.
                tickets.valid_until = tickets.valid_until.AddDays(days)
            End If
        Next
        ' One save covers all extended tickets.
        myuser.savetickets()
        If i = 1 Then
            ' Unlike the other commands, the message ID is passed as the first argument and the
            ' day count as the second.
            ic.InfoMessage("INFO_TICKET_EXTENDED", days.ToString)
        End If
        If i > 1 Then
            ic.InfoMessage("INFO_TICKETS_EXTENDED", days.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Loggt Events im Zusammenhang mit cis Tickets
    ''' Log Format 
    ''' Event;User;DateTime;IPAdress 
    ''' </summary>
    ''' <param name="ticketeventspath">Pfad zur Datei, die die Ticketevents aufnimmt</param>
    ''' <param name="filename">Der Dateiname der Ticketeventsdatei</param>
    ''' <param name="msg">Eventbeschreibung im CIS Meldungsformat</param>
    ''' <param name="username">CIS Username</param>
    ''' <param name="timestamp">Zeitstempel des Events</param>
    ''' <param name="ipaddress">Herkunft Ipadresse des aufrufenden Webbrowsers</param>
    ''' <remarks></remarks>
    Shared Sub ticket_logevent(ticketeventspath As String, filename As String, msg As String, username As String, timestamp As DateTime, ipaddress As String)
        ' The log folder is created on demand, so the first event on a new installation does not
        ' fail on a missing directory.
        If Directory.Exists(ticketeventspath) = False Then
            Directory.CreateDirectory(ticketeventspath)
        End If
        'Log Format 
        ' Event;User;DateTime;IpAdress 

        Dim logsatz As String = msg & ";" & username & ";" & timestamp.ToString("yyyyMMdd HH:mm:ss") & ";" & ipaddress

        'Verschlüsseln
        '#########################################################################
        Dim encryptKey As String = "s10"
        ' The key literal is extended with the character X until it is eight characters long, the
        ' length Encrypt is given here.
        encryptKey = encryptKey.PadRight(8, CType("X", Char))

        ' Each record is encrypted on its own and written as one line, so the file can be read
        ' back one line at a time.
        Dim cryptsatz As String = Encrypt(logsatz, encryptKey)
        '#########################################################################

        System.IO.File.AppendAllText(ticketeventspath & "\" & filename, cryptsatz & vbCrLf)

    End Sub

    ''' <summary>
    ''' Loggt Ereignisse zu den CISTickets
    ''' </summary>
    ''' <param name="msgid">Meldungs ID der schon angelegten Meldung</param>
    ''' <param name="par1">Meldungsparameter 1</param>
    ''' <param name="par2">Meldungsparameter 2</param>
    ''' <param name="par3">Meldungsparameter 3</param>
    ''' <param name="par4">Meldungsparameter 4</param>
    ''' <remarks></remarks>
    Public Sub ticket_add_logevent(msgid As String, Optional par1 As String = "", Optional par2 As String = "", Optional par3 As String = "", Optional par4 As String = "")
        ' Fields are joined with tabs; unused optional parameters still add their tab, so a
        ' message with two parameters ends in two empty fields, e.g.
        ' "LOG_TICKET_LOCKED<tab>user<tab>key<tab><tab>".
        Dim msgtext As String = msgid & vbTab & par1 & vbTab & par2 & vbTab & par3 & vbTab & par4
        ' Events go to ticketlogs.cis under config\tickets in the session root. The user, current
        ' time and client IP come from the session, so this must run inside an active session.
        ticket_logevent(ic.Session.RootPath & "\config\tickets\", "ticketlogs.cis", msgtext, ic.Session.User, Date.Now, ic.Session.ClientIPAddress)


    End Sub

    ''' <summary>
    ''' Entfernt alle alten Events aus der Datei Tickets_lastsync.cis und läd den Dateiinhalt in das XML Objekt der aktuellen User Session.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ticket_deleteoldevents()
        ' Delegates to the user object. The in-memory event data lives on myuser, not on this
        ' class.
        myuser.ticket_deleteoldevents()
    End Sub

    Public Sub ticket_loadloggedevents()
        ' Rebuilds the user's ticket event data from storage.
        myuser.build_ticketevents()
    End Sub

    Public Sub ticket_saveloggedevents()
        ' Writes the user's current ticket event data back to storage.
        myuser.ticket_saveloggedevents()


    End Sub


    Public Sub ticket_generateRandom()
        ' All four generation rules come from the current user's configuration, so the key follows
        ' that user's settings.
        Dim minLength As Integer = myuser.mycisconfig.tickets_generate_minlength
        Dim maxLength As Integer = myuser.mycisconfig.tickets_generate_maxlength
        Dim useCapital As Boolean = myuser.mycisconfig.tickets_generate_usecapital
        Dim useDigits As Boolean = myuser.mycisconfig.tickets_generate_usedigits

        ' The generated key overwrites the key of the ticket currently being edited. It is not
        ' saved here.
        Me.ticket.key = ticket_generateRandom(minLength, maxLength, useCapital, useDigits)
    End Sub

    Public Shared Function ticket_generateRandom(minLength As Integer, maxLength As Integer, usecapital As Boolean, usedigits As Boolean) As String
        Dim s As String = ""
        ' The addon receives its arguments as an object array in a fixed order: minimum length,
        ' maximum length, capitals flag, digits flag. Reordering breaks the call.
        Dim p As Object() = {minLength, maxLength, usecapital, usedigits}
        ' The key text comes entirely from AddonGenerateTicketKey; this wrapper only packs the
        ' arguments.
        s = AddonGenerateTicketKey(p)
        Return s
    End Function


#End Region

#Region "Tickets & Ticketuser"

    Public Sub sort_tickets()
        ' Sorting is done by the user object, on its own ticket list.
        myuser.sort_tickets()
    End Sub
    Public Sub sort_ticketusers_view()
        ' Sorts the user's ticket user list for display.
        myuser.sort_ticketusers_view()
    End Sub
    Public Shared Sub ticket_doBackup()
        ' Shared method, so it reads the root path from NormeLor.Any.UserSession instead of the
        ' instance's ic.
        Dim Quellpfad As String = NormeLor.Any.UserSession.RootPath & "/config/tickets/"
        Dim Pfad As String = NormeLor.Any.UserSession.RootPath & "/config/tickets/backup_tickets/"
        Dim SourceFilename As String = "tickets.cis"
        ' Date.Now.Ticks gives each backup a name that differs from any earlier one.
        Dim DestFilename As String = "tickets_" & Date.Now.Ticks.ToString & ".cis"
        If Directory.Exists(Pfad) = False Then
            Directory.CreateDirectory(Pfad)
        End If
        ' Without a tickets.cis there is nothing to back up. The backup folder may already have
        ' been created at this point.
        If File.Exists(Quellpfad & SourceFilename) = False Then
            Return
        End If
        'Welche Backups liegen in dem Verzeichnis
        Dim files As String() = Directory.GetFiles(Pfad)
        'Gibt es schon ein Backup vom heutigen Datum
        Dim BackupFromTodayExists As Boolean = False
        ' Every file in the backup folder counts, not only tickets_*.cis files. Any file created
        ' today stops a new backup.
        For Each f As String In files
            Dim creationtime As DateTime = File.GetCreationTime(f)
            ' The check uses the file's creation time, not the date in its name, so at most one
            ' copy is made per calendar day, however often this runs.
            If creationtime.Date = Date.Today Then
                BackupFromTodayExists = True
            End If
        Next
        'Wenn es ein heutiges Backup gibt, dann tue nichts
        'sonst, mache ein Backup
        If BackupFromTodayExists = False Then
            ' File.Copy without overwrite. Ticks in the name keep the target from existing
            ' already.
            File.Copy(Quellpfad & SourceFilename, Pfad & DestFilename)
        End If

    End Sub
#End Region


    Public Sub logout()
        ' Ends the session through the session object.
        ic.Session.Logoff()

    End Sub

    Public Sub load_pdfsettings()
        ' If the user has no settings file yet, one is written from the current field values
        ' first, so the reader below always has a file to open.
        If My.Computer.FileSystem.FileExists(ic.Session.RootPath & "/users/" & ic.Session.User & "/pdfsettings.xml") = False Then
            save_pdfsettings()
        End If


        Dim settingsreader As New XmlTextReader(ic.Session.RootPath & "/users/" & ic.Session.User & "/pdfsettings.xml")
        ' Clearing XmlResolver stops the reader from fetching external entities or DTDs referenced
        ' by the file.
        settingsreader.XmlResolver = Nothing
        Dim reader As XmlReader = settingsreader
        With reader
            While .Read()
                Select Case .NodeType
                    Case XmlNodeType.Element
                        ' All settings are attributes of an element. Elements without attributes,
                        ' text and comments are passed over.
                        If .AttributeCount > 0 Then
                            ' MoveToNextAttribute walks the current element's attributes one by
                            ' one, and reader.Name and .Value refer to the current attribute.
                            Do While .MoveToNextAttribute()
                                Dim attributname As String = reader.Name

                                Select Case attributname
                                    Case "username"
                                        ' The stored username is compared with the session user,
                                        ' but no branch acts on a mismatch.
                                        If ic.Session.User <> reader.Value Then
                                        End If
                                    Case "pdf_select_suche"
                                        ' A section counts as selected only if the file says True
                                        ' and the user's configuration enables the matching tab.
                                        ' E.g. a stored "True" with tab_suche off gives False.
                                        pdf_select_suche = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_suche
                                    Case "pdf_select_monitor"
                                        pdf_select_monitor = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_monitor
                                    Case "pdf_select_visits"
                                        pdf_select_visits = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_visits
                                    Case "pdf_select_inquiries"
                                        pdf_select_inquiries = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_inquiries
                                    Case "pdf_select_offers"
                                        pdf_select_offers = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_offers
                                    Case "pdf_select_orders"
                                        pdf_select_orders = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_orders
                                    Case "pdf_select_basic"
                                        ' basic and artikel both depend on tab_material, so
                                        ' switching that tab off clears both.
                                        pdf_select_basic = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_material 'basic hat material als Berechtigung
                                    Case "pdf_select_artikel"
                                        pdf_select_artikel = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_material 'artikel hat material als Berechtigung
                                    Case "pdf_select_faktura"
                                        pdf_select_faktura = Convert.ToBoolean(.Value) AndAlso myuser.mycisconfig.tab_faktura
                                    Case "pdf_use_vkbur"
                                        ' These flags are taken from the file as they are, without
                                        ' a tab check.
                                        pdf_use_vkbur = Convert.ToBoolean(.Value)
                                    Case "pdf_with_diagrams"
                                        pdf_with_diagrams = Convert.ToBoolean(.Value)
                                    Case "pdf_select_contacts_withtexts"
                                        pdf_select_contacts_withtexts = Convert.ToBoolean(.Value)
                                    Case "visits_years"
                                        ' CInt throws on a non-numeric attribute, so a damaged
                                        ' value for visits_years, materials_years, materials_count
                                        ' or openitems_selection aborts loading.
                                        pdf_visits_years = CInt(.Value)
                                    Case "inquiries_years"
                                        ' The years and sort values for inquiries, offers and
                                        ' orders are kept as strings, unlike visits and materials.
                                        pdf_inquiries_years = .Value
                                    Case "offers_years"
                                        pdf_offers_years = .Value
                                    Case "inquiries_sort"
                                        pdf_inquiries_sort = .Value
                                    Case "offers_sort"
                                        pdf_offers_sort = .Value
                                    Case "orders_years"
                                        pdf_orders_years = .Value
                                    Case "orders_sort"
                                        pdf_orders_sort = .Value
                                    Case "materials_years"
                                        pdf_materials_years = CInt(.Value)
                                    Case "materials_count"
                                        pdf_materials_count = CInt(.Value)
                                    Case "materials_sort"
                                        pdf_materials_sort = .Value
                                    Case "openitems_selection"
                                        pdf_openitems_selection = CInt(.Value)
                                End Select
                            Loop
                        End If
                    Case XmlNodeType.Text
                    Case XmlNodeType.Comment
                End Select
            End While
            ' Closing the reader releases the file, so save_pdfsettings can rewrite it later.
            .Close()
        End With
    End Sub
    Public Sub save_pdfsettings()
        ' The file path is built the same way as in load_pdfsettings, so the two methods always
        ' use the same file.
        Dim settingsXML As String = ic.Session.RootPath & "/users/" & ic.Session.User & "/pdfsettings.xml"

        ' The user folder may not exist yet, e.g. when load_pdfsettings calls this for a user with
        ' no saved settings.
        If Directory.Exists(ic.Session.RootPath & "/users/" & ic.Session.User) = False Then
            Directory.CreateDirectory(ic.Session.RootPath & "/users/" & ic.Session.User)
        End If

        Dim CisSettings As XmlWriterSettings = New XmlWriterSettings

        ' The file is written as UTF-16. XmlTextReader picks the encoding up from the declaration
        ' and byte order mark when loading.
        CisSettings.Encoding = System.Text.Encoding.Unicode

        Dim CisXML As XmlWriter = XmlWriter.Create(settingsXML, CisSettings)

        With CisXML

            ' All values go into attributes of one root element, named exactly as load_pdfsettings
            ' expects. Boolean.ToString writes "True"/"False", which Convert.ToBoolean reads back.
            .WriteStartElement("pdfsettings")
            ' The attribute is written from myuser.username, while the file path uses
            ' ic.Session.User.
            .WriteAttributeString("username", myuser.username)
            .WriteAttributeString("pdf_select_suche", pdf_select_suche.ToString)
            .WriteAttributeString("pdf_select_monitor", pdf_select_monitor.ToString)
            .WriteAttributeString("pdf_select_visits", pdf_select_visits.ToString)
            .WriteAttributeString("pdf_select_inquiries", pdf_select_inquiries.ToString)
            .WriteAttributeString("pdf_select_offers", pdf_select_offers.ToString)
            .WriteAttributeString("pdf_select_orders", pdf_select_orders.ToString)
            .WriteAttributeString("pdf_select_basic", pdf_select_basic.ToString)
            .WriteAttributeString("pdf_select_artikel", pdf_select_artikel.ToString)
            .WriteAttributeString("pdf_select_faktura", pdf_select_faktura.ToString)
            .WriteAttributeString("pdf_select_contacts_withtexts", pdf_select_contacts_withtexts.ToString)
            .WriteAttributeString("pdf_with_diagrams", pdf_with_diagrams.ToString)
            .WriteAttributeString("pdf_use_vkbur", pdf_use_vkbur.ToString)
            .WriteAttributeString("visits_years", pdf_visits_years.ToString)
            ' The string-typed settings are written unchanged. Each must hold a value when this
            ' runs, because a missing value leaves no attribute to read back.
            .WriteAttributeString("inquiries_years", pdf_inquiries_years)
            .WriteAttributeString("inquiries_sort", pdf_inquiries_sort)
            .WriteAttributeString("offers_years", pdf_offers_years)
            .WriteAttributeString("offers_sort", pdf_offers_sort)
            .WriteAttributeString("orders_years", pdf_orders_years)
            .WriteAttributeString("orders_sort", pdf_orders_sort)
            .WriteAttributeString("materials_years", pdf_materials_years.ToString)
            .WriteAttributeString("materials_count", pdf_materials_count.ToString)
            .WriteAttributeString("materials_sort", pdf_materials_sort.ToString)
            .WriteAttributeString("openitems_selection", pdf_openitems_selection.ToString)
            .WriteEndElement()

        End With
        ' Close flushes the buffered XML to disk and ends the document. Before that call the file
        ' may be incomplete.
        CisXML.Close()

    End Sub

#Region "Fachmodell"

#Region "Menu Settings"


    ''' <summary>
    ''' Dialogmethode. Setzt das Hintergrundbild des Users
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub change_backgroundimage()
        ' The action parameter is stored as the image value as it stands, with no check.
        Dim bgimage As String = ic.ActionParameter
        myuser.backgroundimage = bgimage
        ' Saving right away makes the choice last beyond this session.
        myuser.save_usersettings()
    End Sub


    ''' <summary>
    ''' Dialogmethode. Setzt Layout1 der Entries und Schaltet auf den Screenwechsel auf menu_settings2 um.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub set_layout1()
        ' Only saves the current user settings and moves on. No layout value is set in this
        ' method.
        myuser.save_usersettings()
        ic.NextScreen("menu_settings2")
    End Sub

    ''' <summary>
    ''' Dialogmethode. Setzt Layout2 der Entries und Schaltet auf den Screenwechsel auf menu_settings um.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub set_layout2()
        ' Saves the user settings and moves to menu_settings.
        myuser.save_usersettings()
        ic.NextScreen("menu_settings")
    End Sub

    ''' <summary>
    ''' Dialogmethode. Setzt die Lautsärke der Audio Aussteuerung.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub set_audio_volume()


        ' Nothing is read from the action parameter here; this persists whatever the user settings
        ' currently hold.
        myuser.save_usersettings()
    End Sub


    ''' <summary>
    ''' Dialogmethode. Setzt die Einstellung, ob Icons im Header angezeigt werden sollen.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub set_headericons()
        ' Persists the current user settings.
        myuser.save_usersettings()

    End Sub


    ''' <summary>
    ''' Dialogmethode. Setzt ob der Telefonicons angezeigt werden soll.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub set_phoneicon()
        ' Persists the current user settings.
        myuser.save_usersettings()

    End Sub

    Public Sub set_navigationmode()
        ' Persists the current user settings.
        myuser.save_usersettings()

    End Sub

    ''' <summary>
    ''' Dialogmethode. Setzt die Parameter und baut die Addon Elemente.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub do_set_addoncontrol()

        ' Settings are saved before the addon elements are rebuilt, so the rebuild runs on the
        ' stored values.
        myuser.save_usersettings()
        build_addoncontrol()
    End Sub


#End Region


#Region "Menu Startpage"
    ''' <summary>
    ''' Dialogmethode. Dient der Suchauswahl des Benutzervertriebsbereichs.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub change_salesarea()
        ' Expects "vkorg/vtweg/spart", e.g. "1000/10/00" gives vkorg "1000", vtweg "10", spart
        ' "00", with whitespace around each part trimmed. Fewer than three parts makes the index
        ' access throw.
        Dim newsalesarea As String = ic.ActionParameter
        Dim vkorg As String = newsalesarea.Split("/"c)(0).Trim
        Dim vtweg As String = newsalesarea.Split("/"c)(1).Trim
        Dim spart As String = newsalesarea.Split("/"c)(2).Trim
        Dim bcc_vkorg As String = myuser.vkorg
        Dim bcc_vtweg As String = myuser.vtweg
        Dim bcc_spart As String = myuser.spart

        ' Choosing the current area again changes nothing, saves nothing and shows no message.
        If vkorg = bcc_vkorg AndAlso vtweg = bcc_vtweg AndAlso spart = bcc_spart Then
            Return
        End If

        myuser.vkorg = vkorg
        myuser.vtweg = vtweg
        myuser.spart = spart
        ' Only the stored settings change. The message below states that the new area applies from
        ' the next login.
        myuser.save_usersettings()
        ic.InfoMessage("", "Vertriebsbereich " & newsalesarea & " ab nächster Anmeldung gesetzt")

    End Sub

 
#End Region

#End Region


#Region "Manage Request Actions (Info-Methods) - names must start with 'Request'"


    ''' <summary>
    ''' Referenziert eine Methode in veltemex_Requests oder in einem Addon und returned einen String an die CIS Control. Der Name der Methode wird als Parameter übergeben und beginnt
    ''' in der veltemex_Request Klasse immer mit dem Wort Request. (z.B. RequestShowEnditems, RequestOfferMessage). 
    ''' In der addoncontrol ist hinterlegt, ob die Reference nach veltemex_requests.aspx oder den für die Region des Users gültigen Addons zeigen muss.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RequestInfo()
        ' The action parameter is parsed into the shared dictionary. Its INCLUDE entry names the
        ' request method without the "Request" prefix.
        dictionary.keydictionary(ic.ActionParameter)
        Dim method As String = dictionary.GetItem("INCLUDE")
        If method = "" Then
            Return
        End If

        Dim myassembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
        Dim methodexists As Boolean = False
        Dim myresponseclass As Type = Nothing
        ' Looks among the public types of the running assembly for one named veltemex.
        ' methodexists really means that class was found.
        For Each expt As Type In myassembly.GetExportedTypes()
            If expt.Name = "veltemex" Then
                myresponseclass = expt
                methodexists = True
                Exit For
            End If
        Next
        If methodexists = False Then Return
        ' Lookup ignores case, so INCLUDE "showenditems" finds RequestShowEnditems. Only public
        ' instance methods qualify.
        Dim mymethod = myresponseclass.GetMethod("Request" & method, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
        If mymethod Is Nothing Then
            ic.ErrorMessage("", "Methode 'Request" & method & "' nicht in VB.NET Klasse 'veltemex' gefunden.")
        End If
        ' An empty argument array means only parameterless Request methods can be invoked.
        Dim parameters = New Object() {}
        Try
            ' Reflection wraps any exception thrown by the invoked method in a
            ' TargetInvocationException, so the real exception is its InnerException.
            mymethod.Invoke(Me, parameters)
        Catch ex As Exception
            ' An ErrorMessageException from the request method is shown as an info block instead
            ' of failing the request. Any other exception is rethrown.
            Dim ermex As ErrorMessageException = TryCast(ex.InnerException, ErrorMessageException)
            If Not ermex Is Nothing Then
                ' The message text is HTML-encoded before it is put into the markup.
                ic.InfoMessageInt("<br><div style='font-size:12pt; font-weight:normal;'>" & HttpUtility.HtmlEncode(ermex.msgtext) & "</div><br>")
            Else
                Throw ex
            End If

        End Try
    End Sub

    Public Sub RequestAddonInfo()

        ' Same INCLUDE lookup as RequestInfo, but the result is rendered through the addon path.
        dictionary.keydictionary(ic.ActionParameter)
        Dim method As String = dictionary.GetItem("INCLUDE")
        If method = "" Then
            Return
        End If

        ' The resulting HTML is kept in addonhtml for later output rather than returned.
        addonhtml = RequestAddonString(method)


        ' The counter goes up on every call that reaches this line, even when the new HTML is the
        ' same as before.
        addonhtml_changelevel = addonhtml_changelevel + 1
    End Sub

    ''' <summary>
    ''' Führt die Build Methode eines Addons aus und liefert das HTML inklusive der Buttons zurück.
    ''' </summary>
    ''' <param name="methodname">Name der Addon Methode ohne das Präfix Build</param>
    ''' <remarks></remarks>
    Public Shared Function RequestAddonString(methodname As String) As String
        ' addoncontrol selects the mode: "0" turns addons off, "T" shows only a button with the
        ' method name, "M" runs the addon and wraps it with a timing, and any other value runs it
        ' plainly.
        Dim controlmode As String = mys10cis.addoncontrol
        Dim watch As System.Diagnostics.Stopwatch = New System.Diagnostics.Stopwatch()
        If controlmode = "0" Then
            Return ""
        Else
            Dim keys As String
            Dim html As String
            Dim buttons As String
            If controlmode = "T" Then
                Dim s As String = ""
                s &= "<button type='button' "
                s &= " style='background-color:#FF7c00; padding:6px;color:#ffffff; height:32px;"
                s &= " font-size:12px;  cursor:pointer;' "
                ' The button calls the client-side function display_addon_keys with the method
                ' name, e.g. methodname "Info" gives display_addon_keys(this,"Info").
                s = s & " onclick='display_addon_keys(this,""" & methodname & """);'>"
                s &= methodname
                s &= "</button>"
                Return s
            Else
                ' The current action parameter is parsed into the shared dictionary before the
                ' Build method runs.
                dictionary.keydictionary(NormeLor.Any.UserSession.ic.ActionParameter())
                ' keys starts empty, is passed to ExecuteAddonRequest and is then used to build
                ' the buttons.
                keys = ""
                If controlmode = "M" Then
                    watch.Reset()
                    watch.Start()
                End If
                ' The addon method name is "Build" plus the given name, e.g. "Info" calls
                ' BuildInfo.
                html = ExecuteAddonRequest("Build" & methodname, keys)
                buttons = BuildHTMLButtons(keys, controlmode)
                ' Timing is shown only when the addon produced HTML. With empty HTML, mode "M"
                ' falls through to the plain result.
                If controlmode = "M" And html <> "" Then
                    watch.Stop()
                    ' The elapsed time is shown in an alert when the wrapping div is clicked.
                    Dim elapsed As Integer = CInt(watch.ElapsedMilliseconds)
                    Dim s As String = ""
                    s = s & "<div onclick='alert(""Elapsed time in ms: " & elapsed.ToString() & """)' style='background-color:#FF7c00; color:#ffffff; padding:6px;'>"
                    s = s & html & buttons
                    s &= "</div>"
                    Return s
                Else
                    Return html & buttons
                End If
            End If
        End If
    End Function
#End Region

#End Region

End Class
