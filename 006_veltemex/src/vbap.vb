' Fills item-level addon strings and buttons for orders, inquiries and offers. Each builder reads
' one fixed key from veltemex and writes it to one field. The item rows also share the header's
' mys10cis instance. The only shared state is veltemex.
Imports NormeLor
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class vbap
    Inherits S10_vbap


    ''' <summary>
    ''' Takes the shared instance from veltemex so that item rows use the same formatting helpers as
    ''' the header.
    ''' </summary>
    Public Sub build_mys10cis()
        mys10cis = veltemex.mys10cis
    End Sub

    ''' <summary>
    ''' The addon keys combine the document type, PositionAddon and a number from 1 to 4. Each field
    ''' is named after its key in lower case.
    ''' </summary>
    Public Sub build_OrderPositionAddon1()
        orderpositionaddon1 = veltemex.RequestAddonString("OrderPositionAddon1")
    End Sub

    Public Sub build_OrderPositionAddon2()
        orderpositionaddon2 = veltemex.RequestAddonString("OrderPositionAddon2")
    End Sub

    Public Sub build_OrderPositionAddon3()
        orderpositionaddon3 = veltemex.RequestAddonString("OrderPositionAddon3")
    End Sub

    Public Sub build_OrderPositionAddon4()
        orderpositionaddon4 = veltemex.RequestAddonString("OrderPositionAddon4")
    End Sub

    Public Sub build_InquiryPositionAddon1()
        inquirypositionaddon1 = veltemex.RequestAddonString("InquiryPositionAddon1")
    End Sub

    Public Sub build_InquiryPositionAddon2()
        inquirypositionaddon2 = veltemex.RequestAddonString("InquiryPositionAddon2")
    End Sub

    Public Sub build_InquiryPositionAddon3()
        inquirypositionaddon3 = veltemex.RequestAddonString("InquiryPositionAddon3")
    End Sub

    Public Sub build_InquiryPositionAddon4()
        inquirypositionaddon4 = veltemex.RequestAddonString("InquiryPositionAddon4")
    End Sub

    Public Sub build_OfferPositionAddon1()
        offerpositionaddon1 = veltemex.RequestAddonString("OfferPositionAddon1")
    End Sub

    Public Sub build_OfferPositionAddon2()
        offerpositionaddon2 = veltemex.RequestAddonString("OfferPositionAddon2")
    End Sub

    Public Sub build_OfferPositionAddon3()
        offerpositionaddon3 = veltemex.RequestAddonString("OfferPositionAddon3")
    End Sub

    Public Sub build_OfferPositionAddon4()
        offerpositionaddon4 = veltemex.RequestAddonString("OfferPositionAddon4")
    End Sub

    ''' <summary>
    ''' Button keys use PositionButtons with the numbers 1 and 2 for each document type, and their
    ''' values come from RequestAddonButtons.
    ''' </summary>
    Public Sub build_OrderPositionButtons1()
        orderpositionbuttons1 = veltemex.RequestAddonButtons("OrderPositionButtons1")
    End Sub

    Public Sub build_OrderPositionButtons2()
        orderpositionbuttons2 = veltemex.RequestAddonButtons("OrderPositionButtons2")
    End Sub

    Public Sub build_InquiryPositionButtons1()
        inquirypositionbuttons1 = veltemex.RequestAddonButtons("InquiryPositionButtons1")
    End Sub

    Public Sub build_InquiryPositionButtons2()
        inquirypositionbuttons2 = veltemex.RequestAddonButtons("InquiryPositionButtons2")
    End Sub

    Public Sub build_OfferPositionButtons1()
        offerpositionbuttons1 = veltemex.RequestAddonButtons("OfferPositionButtons1")
    End Sub

    Public Sub build_OfferPositionButtons2()
        offerpositionbuttons2 = veltemex.RequestAddonButtons("OfferPositionButtons2")
    End Sub

End Class
