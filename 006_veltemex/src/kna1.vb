Imports System.Web

''' <summary>
''' Customer master record (KNA1) of the current customer. The read is split in two steps so that
''' the table read can run with the other deferred RFC calls of a screen: init_read_sapdata queues
''' it, the caller runs ic.RfcExecuteDeferredCalls, and read_sapdata builds the display fields.
''' read_sapdata_immediate does both at once.
''' </summary>
Public Class kna1
    Inherits S10_kna1

    ''' <summary>
    ''' Clears the record and reads the customer by number. With deferred True the read is only
    ''' queued and the fields are filled by the caller's next RfcExecuteDeferredCalls.
    ''' </summary>
    Public Sub init_read_sapdata(ByVal par_kunnr As String, ByVal deferred As Boolean)
        ic.Clear()
        kunnr = par_kunnr
        ' Without a customer number there is nothing to read; the record stays empty.
        If par_kunnr = "" Then Exit Sub
        ic.RfcDatabaseRead(True, deferred, "")
    End Sub

    ''' <summary>
    ''' Builds the display fields from the record read by init_read_sapdata. When the record holds
    ''' another customer (init_read_sapdata was not called for par_kunnr), it is read first.
    ''' </summary>
    Public Sub read_sapdata(ByVal par_kunnr As String)
        If kunnr <> par_kunnr Then
            init_read_sapdata(par_kunnr, False)
        End If
        build_name_html()
        build_telf1_out()
        build_telfx_out()
    End Sub

    ''' <summary>
    ''' Loads the customer (key kunnr) through the generic RFC read.
    ''' </summary>
    Public Sub DatabaseRead_kna1()
        ic.RfcDatabaseRead(True, False, "")
    End Sub

    ''' <summary>
    ''' Reads the customer at once, without waiting for other deferred calls.
    ''' </summary>
    Public Sub read_sapdata_immediate(ByVal par_kunnr As String)
        init_read_sapdata(par_kunnr, False)
        read_sapdata(par_kunnr)
    End Sub

    ''' <summary>
    ''' The customer's name lines 1 and 2, HTML encoded and joined by a line break when both are
    ''' set.
    ''' </summary>
    Public Sub build_name_html()
        name_html = HttpUtility.HtmlEncode(name1.Trim)
        If name2.Trim <> "" Then
            name_html &= "<br>" & HttpUtility.HtmlEncode(name2.Trim)
        End If
    End Sub

    Public Sub build_telf1_out()
        telf1_out = contact.full_phone_number_out(telf1)
    End Sub

    Public Sub build_telfx_out()
        telfx_out = contact.full_phone_number_out(telfx)
    End Sub

End Class
