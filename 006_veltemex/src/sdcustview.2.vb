''' <summary>
''' Loads the tvlst entries for the session language, caching them per language, and turns them into
''' a pipe-separated dropdown of filter options, each written as label-&gt;value.
''' </summary>
Public Class sdcustview
  Inherits S10_sdcustview

    ''' <summary>
    ''' Reads all_tvlst as it stands, so build_all_tvlst must run first. The three wildcard options
    ''' come first, then every exclude entry, then every include entry; an entry with lifsp 'A'
    ''' yields '&lt;exclude text&gt; A &lt;vtext&gt;-&gt;-A' and later '&lt;include text&gt; A
    ''' &lt;vtext&gt;-&gt;+A'.
    ''' </summary>
    Public Sub build_dropdown_lifsd()
        Dim excl As String = ic.MessageText("LIFSD_EXCLUDE") + " "
        Dim incl As String = ic.MessageText("LIFSD_INCLUDE") + " "
        Dim all As String = ic.MessageText("LIFSD_ALL")
        Dim mylist As New List(Of String)
        Dim value As String = "*"
        mylist.Add(all + "->" + value)
        value = "-*"
        mylist.Add(excl + "->" + value)
        value = "+*"
        mylist.Add(incl + "->" + value)
        For Each tv As tvlst In all_tvlst
            value = "-" + tv.lifsp.Trim
            mylist.Add(excl + tv.lifsp.Trim + " " + tv.vtext.Trim + "->" + value)
        Next
        For Each tv As tvlst In all_tvlst
            value = "+" + tv.lifsp.Trim
            mylist.Add(incl + tv.lifsp.Trim + " " + tv.vtext.Trim + "->" + value)
        Next

        dropdown_lifsd = String.Join("|", mylist.ToArray)
    End Sub

    Public Sub build_all_tvlst()
        ' The key carries the language, so each language keeps its own cached list. On a cache
        ' miss the list is read with a SPRAS filter on the numeric language and then exported for
        ' later calls.
        Dim key As String = "all_tvlst" + ic.Session.Language
        Dim imported As Boolean = s10foldercache.Import(all_tvlst, key)
        If Not imported Then
            all_tvlst.RfcDatabaseSelect("SPRAS = '" + CStr(ic.Session.SAPLanguageInt) + "'")
            s10foldercache.Export(all_tvlst, key)
        End If
    End Sub

End Class
