''' <summary>
''' Equipment of a customer. The list rows come from CIS.EQUIPMENTS; read_equipment_details loads
''' the full record with its long text for the equipment view and history.
''' </summary>
Public Class equipment
    Inherits S10_equipment

    ''' <summary>
    ''' Reads the equipment by equnr and its long text (object EQUI, text id LTXT, session
    ''' language). parentaufnr, the order the view was opened from, is kept.
    ''' </summary>
    Public Sub read_equipment_details()
        Dim myparentaufnr As String = parentaufnr
        ic.RfcDatabaseRead(True, False, "")
        parentaufnr = myparentaufnr
        longtext_language = ic.Session().SAPLanguageInt
        longtexthtml = ""
        If equnr <> "" Then
            longtexthtml = veltemex.mys10cis.read_saptext_as_html("EQUI", equnr, "LTXT", longtext_language)
        End If
        sort_serviceorders()
    End Sub

    Public Sub sort_serviceorders()
        serviceorders.Sort(serviceorders_sort)
    End Sub

End Class
