' Derives output fields for a material row: material number without leading zeros, unit texts for
' screen and PDF, a material description in the PDF language, the open quantity, and a consignment
' order number fetched by RFC. The RFC lookup fills the rfc_input and rfc_output lists held on
' mys10cis and clears them afterwards.
Imports S10CISaddon
Imports System.Math
Imports guinet
Imports guisess = guinet.sapguisession
Public Class rs10
    Inherits S10_rs10
    Sub New()

    End Sub
    Public Sub build_matnr_out()
        Me.matnr_out = Me.matnr.TrimStart("0")
    End Sub

    Public Sub build_meins_out()
        Me.meins_out = getMeasureUnit(Me.meins, "")
    End Sub

    Public Sub build_meins_pdf_out()

        ' Without a current operation, the raw unit code is used for the PDF.
        If IsNothing(mys10cis.myoperation) = False Then
            Me.meins_pdf_out = getMeasureUnit(Me.meins, mys10cis.myoperation.pdf_language)
        Else
            Me.meins_pdf_out = Me.meins
        End If

    End Sub

    ''' <summary>
    ''' Stays empty when there is no material or no consignment order type is configured.
    ''' </summary>
    Public Sub build_vbelnconsi()

        Me.vbelnconsi = ""

        If Me.matnr = "" Then
            Exit Sub
        End If

        Dim consi As String = dictionary.GetItem("CONFIG_SERVICE_AUARTCONSI")

        If consi = "" Then
            Exit Sub
        End If


        ' Both lists are shared through mys10cis, so they are cleared before use and again
        ' afterwards.
        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()

        Dim mystring As simplestring

        ' The RFC receives four strings in this order: order, customer, configured order type,
        ' material.
        mystring = mys10cis.rfc_input.AddNew()
        mystring.content = Me.aufnr()

        mystring = mys10cis.rfc_input.AddNew()
        mystring.content = Me.kunnr

        mystring = mys10cis.rfc_input.AddNew()
        mystring.content = consi

        mystring = mys10cis.rfc_input.AddNew()
        mystring.content = Me.matnr

        Me.ic.RfcRequest("CIS.SERVICE_CONSI_ORDER_NUMBER", "S", mys10cis.rfc_input, mys10cis.rfc_output, True, "")
        Me.ic.RfcExecuteDeferredCalls(mys10cis.rfcmessages)

        ' Each output row is tab-separated and its first column is taken. With several rows the
        ' last one wins.
        For Each mystring In mys10cis.rfc_output

            Dim data() As String = mystring.content.Split(vbTab)
            Me.vbelnconsi = data(0).Trim

        Next

        mys10cis.rfc_input.Clear()
        mys10cis.rfc_output.Clear()

    End Sub

    Public Sub build_maktx_pdf_out()
        Me.maktx_pdf_out = Me.maktx
        If IsNothing(mys10cis.myoperation) = False Then
            ' The description is read again only when the PDF language differs from the session
            ' language. If it is still blank, the German text (language key "D") is tried.
            If Me.ic.Session().Language <> mys10cis.myoperation.pdf_language Then
                Dim mymt As New makt()
                mymt.matnr = Me.matnr
                mymt.spras = saplanguage(mys10cis.myoperation.pdf_language)
                If mymt.ic.DatabaseRead(True) = True Then
                    Me.maktx_pdf_out = mymt.maktx
                End If
            End If

        End If
        If Me.maktx_pdf_out.Trim = "" Then
            Dim mymt As New makt()
            mymt.matnr = Me.matnr
            mymt.spras = "D"
            If mymt.ic.DatabaseRead(True) = True Then
                Me.maktx_pdf_out = mymt.maktx
            End If
        End If
    End Sub

    Public Sub build_omeng()

        ' For example, menge 5, bdmng 10 and rmeng 8 give 2. With rmeng 12 the result would be -2,
        ' so it is raised to 0.
        Me.omeng = Min(Me.menge, Me.bdmng - Me.rmeng)
        If Me.omeng < 0 Then
            Me.omeng = 0
        End If

    End Sub


End Class
