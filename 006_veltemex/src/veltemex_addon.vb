' Extends the S10_ base classes with behavior written by hand. The ticket type decides whether a
' user's ticket can be used and turns that into markup and mail. The path runs through
' load_ticketsettings, which applies defaults and then the file values. Then build_valid or
' build_valid_old sets valid and the reason strings, build_valid_html and build_select_html render
' that state, and send_email mails the key and expiry. Many lookup types skip the read when their
' key field is empty and just blank their text. tvc1t, tvc2t, tvc3t and tvkkt instead search
' tables kept in memory on veltemex.mys10cis.
Imports NormeLor
Imports System.IO
Imports NormeLor.Any
Public Class ticket
  Inherits S10_ticket
  ''' <summary>
  ''' Fills td with six defaults first, so callers can index any of those keys even when no settings
  ''' file exists; lines from the file then override or add entries. Every path shown returns True,
  ''' so the result carries no success information, and a file that cannot be read throws from
  ''' ReadAllLines instead.
  ''' </summary>
  Public Shared Function load_ticketsettings(ByRef td As Dictionary(Of String, String), ByVal rootPath As String) As Boolean
    'get filename
    Dim ticketsettingsFilename As String = rootPath & "/config/tickets/ticketsettings.ini"
    ' Creates the tickets directory if it is absent; the settings file itself is never created
    ' here, so a fresh setup runs on the defaults below.
    If System.IO.Directory.Exists(rootPath & "\config\tickets") = False Then System.IO.Directory.CreateDirectory(rootPath & "\config\tickets")

    'set default values
    Dim validindays As String = "180"
    Dim onlynewestvalid As String = "yes"
    Dim usecapital As String = "no"
    Dim usedigits As String = "no"
    Dim minlength As String = "5"
    Dim maxlength As String = "10"

    'write default values to dict
    td("validindays") = validindays
    td("onlynewestvalid") = onlynewestvalid
    td("usecapital") = usecapital
    td("usedigits") = usedigits
    td("minlength") = minlength
    td("maxlength") = maxlength

    'abort if file not found
    If IO.File.Exists(ticketsettingsFilename) = False Then Return True

    'load values from file
    Dim fileaslines() As String = IO.File.ReadAllLines(ticketsettingsFilename)
    For Each line As String In fileaslines
      'skip comment lines
      Dim tempLine As String = line.Trim
      If tempLine.StartsWith("//") = True Then Continue For
      ' Splitting on any run of whitespace gives a key and a value, e.g. "validindays   90" yields
      ' two words and sets td("validindays") to "90". A value containing spaces, or a line ending
      ' in a trailing comment, gives more than two words and is ignored entirely.
      Dim words() As String = System.Text.RegularExpressions.Regex.Split(tempLine, "\s+")
      If words.Length <> 2 Then Continue For
      ' Keys are not checked against the defaults, so unknown keys are added, and a key that
      ' appears twice takes the value from its last line.
      td(words(0)) = words(1)
    Next
    Return True
  End Function

  ''' <summary>
  ''' Instance overload that takes the root from ic.Session.RootPath and hands it to the shared
  ''' version.
  ''' </summary>
  Public Function load_ticketsettings(ByRef td As Dictionary(Of String, String)) As Boolean
    Dim rootpath As String = ic.Session.RootPath
    Return load_ticketsettings(td, rootpath)
  End Function
  ''' <summary>
  ''' Validity check that reads the files: it decrypts each line of tickets.cis, finds the line
  ''' whose username and key equal this ticket's, and combines four conditions into valid. Unlike
  ''' build_valid, it reads both stores from disk on every call.
  ''' </summary>
  Public Sub build_valid_old()
    'get filenames
    Dim ticketsDirectory As String = ic.Session.RootPath & "\config\tickets"
    Dim ticketsFilename As String = ticketsDirectory & "\tickets.cis"
    Dim ticketusersFilename As String = ticketsDirectory & "\ticketusers.cis"
    Dim ticketsettingsFilename As String = ticketsDirectory & "\ticketsettings.ini"
    ' A missing directory or tickets file makes the ticket invalid without touching either reason
    ' string, so unvalid_reason_html keeps whatever value it had.
    If Directory.Exists(ticketsDirectory) = False Then
      'no tickets directory
      Me.valid = False
    Else
      If File.Exists(ticketsFilename) = False Then
        'no tickets file
        Me.valid = False
      Else
        'get additional info from ticketsettings.ini
        Dim ticketdetails As New Dictionary(Of String, String)
        load_ticketsettings(ticketdetails)

        Dim onlynewestvalid As Boolean = False
        ' Only the exact text "yes" turns the newest ticket rule on; "Yes" or "true" leave it off.
        If ticketdetails("onlynewestvalid") = "yes" Then onlynewestvalid = True

        ' Time and email start False and must be proven by a matching record; the newest flag
        ' starts True and can only be cleared, so with onlynewestvalid off it never blocks
        ' validity.
        Dim ticket_valid_by_time As Boolean = False
        Dim ticket_valid_by_email As Boolean = False
        Dim ticket_valid_by_newest As Boolean = True

        'check valid by date
        Dim fileaslines() As String = System.IO.File.ReadAllLines(ticketsFilename)
        Dim decstring As String
        For Each line As String In fileaslines
          Dim seed As String = "s10"
          seed = seed.PadRight(8, "X")
          ' Each line is decrypted on its own, so the file holds one record per line; a record
          ' with fewer than six semicolon fields makes the indexing below throw.
          decstring = veltemex.Decrypt(line, seed)
          Dim words() As String = decstring.Split(";")
          Dim w_key As String = words(0)
          Dim w_username As String = words(1)
          Dim w_email As String = words(2)
          ' The parse is exact, so any other layout throws FormatException and aborts the whole
          ' check; passing Nothing as provider uses the current culture.
          Dim w_valid_until As Date = Date.ParseExact(words(5).Trim, "yyyyMMdd HH:mm:ss", Nothing)
          If w_username = username And w_key = key Then
            'this matches my ticket
            If Date.Today <= w_valid_until Then
              ticket_valid_by_time = True
            End If
            ' The email flag needs the username and email pair to appear in ticketusers.cis;
            ' without that file the flag stays False and the ticket is invalid.
            If File.Exists(ticketusersFilename) = True Then
              Dim userlines() As String = System.IO.File.ReadAllLines(ticketusersFilename)
              For Each line2 As String In userlines
                Dim userseed As String = "s10"
                userseed = userseed.PadRight(8, "X")
                Dim userdecstring As String = veltemex.Decrypt(line2, userseed)
                Dim userwords() As String = userdecstring.Split(";")
                ' The key of this ticket plays no part here, so any registered pair that matches
                ' the ticket's username and email passes.
                Dim cus_username As String = userwords(0)
                Dim cus_email As String = userwords(1)
                Dim skipthisone As Boolean = False

                'valid if username/email-combination is registered
                If username = cus_username And email = cus_email And skipthisone = False Then ticket_valid_by_email = True

              Next
            End If
            ' Newest rule: any ticket for the same username and email whose field 3 time is later
            ' than this ticket's created makes this one invalid. For example, a ticket created at
            ' 10:00 loses to one for the same pair created at 11:00, while equal times leave both
            ' valid.
            If onlynewestvalid = True Then
              Dim ticketlines() As String = System.IO.File.ReadAllLines(ticketsFilename)
              For Each line2 As String In ticketlines
                Dim newestdecstring As String = veltemex.Decrypt(line2, seed)
                Dim newestwords() As String = newestdecstring.Split(";")
                Dim w_key_tomy As String = newestwords(0)
                Dim w_username_tomy As String = newestwords(1)
                Dim w_email_tomy As String = newestwords(2)
                Dim w_datetime_tomy As Date = Date.ParseExact(newestwords(3).Trim, "yyyyMMdd HH:mm:ss", Nothing)
                If w_username_tomy = username And w_email_tomy = email Then
                  If created < w_datetime_tomy Then
                    ticket_valid_by_newest = False
                  End If
                End If
              Next
            End If
          End If
        Next

        ' All three flags must hold and the ticket must not be locked; if no line matched, time
        ' and email stay False and the ticket is invalid.
        Me.valid = ticket_valid_by_time And ticket_valid_by_email And ticket_valid_by_newest And Not (locked)
        ' The green span is set first and replaced when the ticket is invalid, so only one opening
        ' tag ends up in the string, and the closing tag is appended on both paths.
        unvalid_reason_html = "<span style='color:green'>" & ic.MessageText("TEXTSTRING_TICKET_ISVALID")
        If Not valid Then
          ' Each failed condition appends its own text and a line break, so several reasons can
          ' show at once. unvalid_reason keeps only the last one set, checked in the order locked,
          ' expired, email, newest.
          unvalid_reason_html = "<span style='color:red'>"
          If locked Then
            unvalid_reason = ic.MessageText("TEXTSTRING_TICKET_LOCKED")
            unvalid_reason_html &= unvalid_reason & "<br>"
          End If
          If Not ticket_valid_by_time Then
            unvalid_reason = ic.MessageText("TEXTSTRING_TICKET_EXPIRED")
            unvalid_reason_html &= unvalid_reason & "<br>"
          End If
          If Not ticket_valid_by_email Then
            unvalid_reason = ic.MessageText("TEXTSTRING_TICKET_NOVALIDEMAIL")
            unvalid_reason_html &= unvalid_reason & "<br>"
          End If
          If Not ticket_valid_by_newest Then
            unvalid_reason = ic.MessageText("TEXTSTRING_TICKET_NOTNEWEST")
            unvalid_reason_html &= unvalid_reason & "<br>"
          End If
        End If
        unvalid_reason_html &= "</span>"
      End If
    End If
  End Sub
  ''' <summary>
  ''' Applies the same rules as build_valid_old, but reads tickets and registered users from
  ''' myuser.tickets and myuser.ticketusers, so myuser must be set, e.g. by build_myuser, before
  ''' this runs.
  ''' </summary>
  Public Sub build_valid()
    'get additional info from ticketsettings.ini
    Dim ticketdetails As New Dictionary(Of String, String)
    ' The defaults guarantee that the onlynewestvalid key exists, so the lookup below cannot fail
    ' with a missing key.
    load_ticketsettings(ticketdetails)

    Dim onlynewestvalid As Boolean = False
    If ticketdetails("onlynewestvalid") = "yes" Then onlynewestvalid = True

    Dim ticket_valid_by_time As Boolean = False
    Dim ticket_valid_by_email As Boolean = False
    Dim ticket_valid_by_newest As Boolean = True

    'check valid by date
    For Each iticket As ticket In myuser.tickets
      Dim w_key As String = iticket.key
      Dim w_username As String = iticket.username
      Dim w_email As String = iticket.email
      Dim w_valid_until As Date = iticket.valid_until
      ' Only the entry with the same username and key as this instance sets the time and email
      ' flags; with no such entry both stay False.
      If w_username = username And w_key = key Then
        'this matches my ticket
        If Date.Today <= w_valid_until Then
          ticket_valid_by_time = True
        End If
        ' The whole ticketusers list is scanned without stopping at the first match.
        For Each icustomer As cisuser In myuser.ticketusers
          Dim cus_username As String = icustomer.username
          Dim cus_email As String = icustomer.email
          Dim skipthisone As Boolean = False

          'valid if username/email-combination is registered
          If username = cus_username And email = cus_email And skipthisone = False Then ticket_valid_by_email = True

        Next
      End If
      ' Unlike the time and email checks, this block runs for every entry in tickets, not only the
      ' matching one; since it can only clear the flag, repeating it gives the same result as a
      ' single pass.
      If onlynewestvalid = True Then
        For Each iticket2 As ticket In myuser.tickets
          Dim w_key_tomy As String = iticket2.key
          Dim w_username_tomy As String = iticket2.username
          Dim w_email_tomy As String = iticket2.email
          Dim w_datetime_tomy As Date = iticket2.created
          If w_username_tomy = username And w_email_tomy = email Then
            ' The comparison uses full date and time, so two tickets created on the same day still
            ' rank by clock time.
            If created < w_datetime_tomy Then
              ticket_valid_by_newest = False
            End If
          End If
        Next
      End If
    Next

    ' An empty tickets list leaves time and email False, so valid ends False.
    Me.valid = ticket_valid_by_time And ticket_valid_by_email And ticket_valid_by_newest And Not (locked)
    unvalid_reason_html = "<span style='color:green'>" & ic.MessageText("TEXTSTRING_TICKET_ISVALID")
    If Not valid Then
      unvalid_reason_html = "<span style='color:red'>"
      If locked Then
        unvalid_reason = ic.MessageText("TEXTSTRING_TICKET_LOCKED")
        unvalid_reason_html &= unvalid_reason & "<br>"
      End If
      If Not ticket_valid_by_time Then
        unvalid_reason = ic.MessageText("TEXTSTRING_TICKET_EXPIRED")
        unvalid_reason_html &= unvalid_reason & "<br>"
      End If
      If Not ticket_valid_by_email Then
        unvalid_reason = ic.MessageText("TEXTSTRING_TICKET_NOVALIDEMAIL")
        unvalid_reason_html &= unvalid_reason & "<br>"
      End If
      If Not ticket_valid_by_newest Then
        unvalid_reason = ic.MessageText("TEXTSTRING_TICKET_NOTNEWEST")
        unvalid_reason_html &= unvalid_reason & "<br>"
      End If
    End If
    unvalid_reason_html &= "</span>"
  End Sub
  ''' <summary>
  ''' Reads valid as last set by build_valid or build_valid_old, so one of those has to run first;
  ''' the icon paths are relative, three levels up from the page that shows them.
  ''' </summary>
  Public Sub build_valid_html()
    'valid_html building
    If valid Then
      valid_html = "<img src='../../../icons/icon_available.png' style='width:16px;height:16px;'>"
    Else
      valid_html = "<img src='../../../icons/icon_notavailable.png' style='width:16px;height:16px;'>"
    End If
  End Sub
  Public Sub build_select_html()
    'select_html building
    If selected Then
      ' A doubled quote inside a VB literal yields one quote, so with key K1 and username u1 the
      ' handler renders as S10Apply("ticket_unselect","K1u1"): key and username joined with no
      ' separator, naming the action the click will perform.
      select_html = "<input type='checkbox' class='checkbox' checked onchange='S10Apply(""ticket_unselect"",""" & key & username & """)'>"
    Else
      select_html = "<input  type='checkbox' class='checkbox' unchecked onchange='S10Apply(""ticket_select"",""" & key & username & """)'>"
    End If
  End Sub
  ''' <summary>
  ''' Sets the myuser field that build_valid takes its ticket and user lists from.
  ''' </summary>
  Public Sub build_myuser()
    myuser = ic.ClassRep("user")
  End Sub
  Public Sub send_email(mys10cis As veltemex)
    ' The local myuser hides the field, so the SMTP settings come from the passed object's myuser,
    ' not from build_myuser.
    Dim myuser As user = mys10cis.myuser
    ' Subject and body templates are looked up per session language under config/tickets; a
    ' missing file leaves the built-in English text in place.
    Dim text_dir As String = ic.Session.RootPath & "/config/tickets/views." & NormeLor.Any.UserSession.Language
    Dim text_subject As String = "email_subject.txt"
    Dim text_body As String = "email_body.txt"
    Dim Message = New System.Net.Mail.MailMessage()
    Dim Ncd As System.Net.NetworkCredential = New Net.NetworkCredential()
    Dim Smtp As System.Net.Mail.SmtpClient = New Net.Mail.SmtpClient(myuser.mycisconfig.smtp_host, myuser.mycisconfig.smtp_port)
    Message.From = New System.Net.Mail.MailAddress(myuser.mycisconfig.smtp_sender_email, myuser.mycisconfig.smtp_sender_name)
    Message.To.Add(New System.Net.Mail.MailAddress(email))
    Message.Subject = "Ticket for CIS mobile"
    If File.Exists(text_dir & "/" & text_subject) Then Message.Subject = File.ReadAllText(text_dir & "/" & text_subject)
    Dim body As String = "Ticket: @ticket@, valid until: @validuntil@"
    If File.Exists(text_dir & "/" & text_body) Then body = File.ReadAllText(text_dir & "/" & text_body)
    ' Replace substitutes every occurrence, so a template may use each placeholder any number of
    ' times; valid_until appears in the current culture's short date form.
    body = body.Replace("@ticket@", key)
    body = body.Replace("@validuntil@", valid_until.ToShortDateString)
    Message.Body = body
    Message.IsBodyHtml = False

    Ncd.UserName = myuser.mycisconfig.smtp_username
    Ncd.Password = myuser.mycisconfig.smtp_password
    ' An empty configured user name switches to the process's default credentials, and the
    ' configured password is not used in that case.
    If Ncd.UserName = "" Then
      Smtp.UseDefaultCredentials = True
    Else
      Smtp.UseDefaultCredentials = False
      Smtp.Credentials = Ncd
    End If
    Smtp.EnableSsl = myuser.mycisconfig.smtp_ssl_enabled
    ' SmtpClient.Timeout is in milliseconds, so a synchronous send waits at most ten seconds.
    Smtp.Timeout = 10000
    Smtp.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.Network
    ' Errors of both kinds are passed to ic.ErrorMessage with the exception text; Finally disposes
    ' the message and the client whether or not sending worked.
    Try
      Smtp.Send(Message)
    Catch stex As Net.Mail.SmtpException
      ic.ErrorMessage("", stex.Message)
    Catch ex As Exception
      ic.ErrorMessage("", ex.Message)
    Finally
      Message.Dispose()
      Smtp.Dispose()
    End Try
    ' The log entry is written only when Send succeeded, because ErrorMessage ends the call on
    ' a send error.
    mys10cis.ticket_add_logevent("LOG_TICKET_EMAILSENT", username, key, email)
  End Sub

End Class
Public Class tile
  Inherits S10_tile
End Class
Public Class tinct
  Inherits S10_tinct
  Public Sub DatabaseRead_tinct()
    ' When inco1 is empty, bezei is blanked without a read; unlike tpart and similar types, this
    ' branch makes no SetInSync call.
    If inco1 = "" Then
      bezei = ""
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tj02tsap
  Inherits S10_tj02tsap
  Public Sub DatabaseRead_tj02tsap()
    ' No shortcut for an empty key: the read is always delegated, and its result is not used.
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tj30t
  Inherits S10_tj30t
  Public Sub DatabaseRead_tj30t()
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tka02
  Inherits S10_tka02
  Public Sub DatabaseRead_tka02()
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tpart
  Inherits S10_tpart
  Public Sub DatabaseRead_tpart()
    ' An empty parvw needs no lookup: vtext is cleared and SetInSync is called, so no read is
    ' attempted.
    If parvw = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tpaum
  Inherits S10_tpaum
  Public Sub DatabaseRead_tpaum()
    If parvw = "" Then
      pabez = ""
      ic.SetInSync()
    Else
      ' If the read reports failure, the raw parvw code becomes pabez and SetInSync is still
      ' called, so callers get the code as a fallback text rather than an empty one.
      If Not ic.RfcDatabaseRead() Then
        pabez = parvw
        ic.SetInSync()
      End If
    End If
  End Sub
  ''' <summary>
  ''' Shared helper returning pabez for a code; an empty code returns "" at once, and any other code
  ''' returns whatever pabez holds after DatabaseRead on a fresh tpaum.
  ''' </summary>
  Public Shared Function parvw_ext(ByVal parparvw As String) As String
    If parparvw = "" Then
      Return ""
    End If
    Dim t As New tpaum
    t.parvw = parparvw
    t.ic.DatabaseRead()
    Return t.pabez
  End Function

End Class
Public Class tpfkt
  Inherits S10_tpfkt
  Public Sub DatabaseRead_tpfkt()
    If pafkt = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tprit
  Inherits S10_tprit
  Public Sub DatabaseRead_tprit()
    If lprio = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tq80
  Inherits S10_tq80
  Public Sub DatabaseRead_tq80()
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tq80_t
  Inherits S10_tq80_t
  Public Sub DatabaseRead_tq80_t()
    ' Blanks qmartx for an empty qmart without calling SetInSync, as tinct does.
    If qmart = "" Then
      qmartx = ""
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tsabt
  Inherits S10_tsabt
  Public Sub DatabaseRead_tsabt()
    If abtnr = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tsad3t
  Inherits S10_tsad3t
  Public Sub DatabaseRead_tsad3t()
    ' A failed first read is retried once with langu set to "E"; the retry's result is ignored,
    ' and langu stays "E" afterwards.
    If Not ic.RfcDatabaseRead Then
      langu = "E"
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tspat
  Inherits S10_tspat
  Public Sub DatabaseRead_tspat()
    If spart = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tstct
  Inherits S10_tstct
  Public Sub DatabaseRead_tstct()
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class ttxit
  Inherits S10_ttxit
  Public Sub DatabaseRead_ttxit()
    If tdid = "" Then
      tdtext = ""
      ic.SetInSync()
    Else
      ' tdobject is forced to "KNVK" before every read with a non-empty tdid, overwriting any
      ' value the caller set.
      tdobject = "KNVK"
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvagt
  Inherits S10_tvagt
  Public Sub DatabaseRead_tvagt()
    If abgru = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvak
  Inherits S10_tvak
End Class
Public Class tvakt
  Inherits S10_tvakt
  Public Sub DatabaseRead_tvakt()
    If auart = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvast
  Inherits S10_tvast
  Public Sub DatabaseRead_tvast()
    If aufsp = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvaut
  Inherits S10_tvaut
  Public Sub DatabaseRead_tvaut()
    If augru = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvavt
  Inherits S10_tvavt
  Public Sub DatabaseRead_tvavt()
    If akver = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvbrt
  Inherits S10_tvbrt
  Public Sub DatabaseRead_tvbrt()
    If bryth = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvc1t
  Inherits S10_tvc1t
  Public Sub DatabaseRead_tvc1t()
    ' Looks up the key in visits_ktaer_tab instead of reading: the first row with an equal ktaer
    ' is copied into this object and SetInSync is called; with no match, nothing is copied and
    ' SetInSync(False) is called.
    For Each x As tvc1t In veltemex.mys10cis.visits_ktaer_tab
      If x.ktaer = ktaer Then
        ic.Copy(x)
        ic.SetInSync()
        Return
      End If
    Next
    ic.SetInSync(False)
  End Sub

End Class
Public Class tvc2t
  Inherits S10_tvc2t
  Public Sub DatabaseRead_tvc2t()
    ' Same table lookup as tvc1t, keyed on ktagr in visits_ktagr_tab; an empty ktagr matches only
    ' a row whose ktagr is also empty.
    For Each x As tvc2t In veltemex.mys10cis.visits_ktagr_tab
      If x.ktagr = ktagr Then
        ic.Copy(x)
        ic.SetInSync()
        Return
      End If
    Next
    ic.SetInSync(False)
  End Sub

End Class
Public Class tvc3t
  Inherits S10_tvc3t
  Public Sub DatabaseRead_tvc3t()
    ' Same first-match lookup, on ktast in visits_ktast_tab; later rows with the same ktast are
    ' never reached.
    For Each x As tvc3t In veltemex.mys10cis.visits_ktast_tab
      If x.ktast = ktast Then
        ic.Copy(x)
        ic.SetInSync()
        Return
      End If
    Next
    ic.SetInSync(False)
  End Sub

End Class
Public Class tvept
  Inherits S10_tvept
  Public Sub DatabaseRead_tvept()
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tvfst
  Inherits S10_tvfst
  Public Sub DatabaseRead_tvfst()
    If faksp = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvip
  Inherits S10_tvip
End Class
Public Class tvipt
  Inherits S10_tvipt
  Public Sub DatabaseRead_tvipt()
    If pavip = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvkbt
  Inherits S10_tvkbt
  Public Sub DatabaseRead_tvkbt()
    ' The read always runs, even when the key is blank.
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tvkdt
  Inherits S10_tvkdt
  Public Sub DatabaseRead_tvkdt()
    If kalks = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvkkt
  Inherits S10_tvkkt
  Public Sub DatabaseRead_tvkkt()
    ' Same first-match lookup, on ktaar in visits_ktaar_tab.
    For Each x As tvkkt In veltemex.mys10cis.visits_ktaar_tab
      If x.ktaar = ktaar Then
        ic.Copy(x)
        ic.SetInSync()
        Return
      End If
    Next
    ic.SetInSync(False)
  End Sub

End Class
Public Class tvkos
  Inherits S10_tvkos
  Public Sub DatabaseRead_tvkos()
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tvkov
  Inherits S10_tvkov
  Public Sub DatabaseRead_tvkov()
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tvlst
  Inherits S10_tvlst
  Public Sub DatabaseRead_tvlst()
    If lifsp = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp0t
  Inherits S10_tvp0t
  ''' <summary>
  ''' Empty key rule keyed on paat0; tvp2t through tvp9t below repeat it, each with its own paat
  ''' field and bezei.
  ''' </summary>
  Public Sub DatabaseRead_tvp0t()
    If paat0 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp2t
  Inherits S10_tvp2t
  Public Sub DatabaseRead_tvp2()
    If paat2 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp3t
  Inherits S10_tvp3t
  Public Sub DatabaseRead_tvp3t()
    If paat3 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp4t
  Inherits S10_tvp4t
  Public Sub DatabaseRead_tvp4t()
    If paat4 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp5t
  Inherits S10_tvp5t
  Public Sub DatabaseRead_tvp5t()
    If paat5 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp6t
  Inherits S10_tvp6t
  Public Sub DatabaseRead_tvp6()
    If paat6 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp7t
  Inherits S10_tvp7t
  Public Sub DatabaseRead_tvp7t()
    If paat7 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp8t
  Inherits S10_tvp8t
  Public Sub DatabaseRead_tvp8t()
    If paat8 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvp9t
  Inherits S10_tvp9t
  Public Sub DatabaseRead_tvp9t()
    If paat9 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvpht
  Inherits S10_tvpht
  Public Sub DatabaseRead_tvpht()
    If parho = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvpvt
  Inherits S10_tvpvt
  Public Sub DatabaseRead_tvpvt()
    If parvo = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvsbt
  Inherits S10_tvsbt
  Public Sub DatabaseRead_tvsbt()
    ic.RfcDatabaseRead()
  End Sub

End Class
Public Class tvstt
  Inherits S10_tvstt
  Public Sub DatabaseRead_tvstt()
    ' An empty vstel clears vtext and calls SetInSync instead of reading.
    If vstel = "" Then
      vtext = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
Public Class tvv1
  Inherits S10_tvv1
End Class
Public Class tvv1t
  Inherits S10_tvv1t
  Public Sub DatabaseRead_tvv1t()
    ' An empty kvgr1 clears bezei and calls SetInSync; any other value is read.
    If kvgr1 = "" Then
      bezei = ""
      ic.SetInSync()
    Else
      ic.RfcDatabaseRead()
    End If
  End Sub

End Class
