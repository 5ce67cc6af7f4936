Imports NormeLor
Public Class S10_campaign : Inherits NormeLor.Any
    Friend Shared slotindex_clint As Integer
    Friend Shared slotindex_klart As Integer
    Friend Shared slotindex_class As Integer
    Friend Shared slotindex_statu As Integer
    Friend Shared slotindex_klagr As Integer
    Friend Shared slotindex_vondt As Integer
    Friend Shared slotindex_bisdt As Integer
    Friend Shared slotindex_kschl As Integer
    Friend Shared slotindex_icon As Integer
    Friend Shared slotindex_kunnr As Integer
    Friend Shared slotindex_clistid As Integer
    Friend Shared slotindex_clisttitle As Integer
    Friend Shared slotindex_clistcount As Integer
    Friend Shared slotindex_clistcompleted As Integer
    Friend Shared slotindex_clistpercentage As Integer
    Friend Shared slotindex_allcustomerlist As Integer
    Friend Shared slotindex_campaigncustomerlist As Integer
    Friend Shared slotindex_classification_html As Integer
    Friend Shared slotindex_classification_input_html As Integer
    Friend Shared slotindex_classification_print_html As Integer
    Friend Shared slotindex_atnamlist As Integer
    Friend Shared slotindex_classification_total_html As Integer
    Friend Shared slotindex_longtext_html As Integer
    Friend Shared slotindex_myiclass As Integer
    Friend Shared slotindex_classification_values As Integer
    Friend Shared slotindex_rfc_input As Integer
    Friend Shared slotindex_rfc_output As Integer
    Sub New()
        MyBase.new()
        S10classname = "campaign"
    End Sub

#Region "S10_methods methods"
    Sub Initialize_slotindex()
        slotindex_clint = ic.IndexByName("clint")
        slotindex_klart = ic.IndexByName("klart")
        slotindex_class = ic.IndexByName("class")
        slotindex_statu = ic.IndexByName("statu")
        slotindex_klagr = ic.IndexByName("klagr")
        slotindex_vondt = ic.IndexByName("vondt")
        slotindex_bisdt = ic.IndexByName("bisdt")
        slotindex_kschl = ic.IndexByName("kschl")
        slotindex_icon = ic.IndexByName("icon")
        slotindex_kunnr = ic.IndexByName("kunnr")
        slotindex_clistid = ic.IndexByName("clistid")
        slotindex_clisttitle = ic.IndexByName("clisttitle")
        slotindex_clistcount = ic.IndexByName("clistcount")
        slotindex_clistcompleted = ic.IndexByName("clistcompleted")
        slotindex_clistpercentage = ic.IndexByName("clistpercentage")
        slotindex_allcustomerlist = ic.IndexByName("allcustomerlist")
        slotindex_campaigncustomerlist = ic.IndexByName("campaigncustomerlist")
        slotindex_classification_html = ic.IndexByName("classification_html")
        slotindex_classification_input_html = ic.IndexByName("classification_input_html")
        slotindex_classification_print_html = ic.IndexByName("classification_print_html")
        slotindex_atnamlist = ic.IndexByName("atnamlist")
        slotindex_classification_total_html = ic.IndexByName("classification_total_html")
        slotindex_longtext_html = ic.IndexByName("longtext_html")
        slotindex_myiclass = ic.IndexByName("myiclass")
        slotindex_classification_values = ic.IndexByName("classification_values")
        slotindex_rfc_input = ic.IndexByName("rfc_input")
        slotindex_rfc_output = ic.IndexByName("rfc_output")
        'DO NOT EDIT BELOW THIS LINE
    End Sub
#End Region

#Region "S10_campaign methods"
    'DO NOT EDIT ABOVE THIS LINE


    Public Property clint As String
        Get
            Return ic.StringByIndex(slotindex_clint)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clint) = value
        End Set
    End Property
    Public Property klart As String
        Get
            Return ic.StringByIndex(slotindex_klart)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_klart) = value
        End Set
    End Property
    Public Property [class] As String
        Get
            Return ic.StringByIndex(slotindex_class)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_class) = value
        End Set
    End Property
    Public Property statu As String
        Get
            Return ic.StringByIndex(slotindex_statu)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_statu) = value
        End Set
    End Property
    Public Property klagr As String
        Get
            Return ic.StringByIndex(slotindex_klagr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_klagr) = value
        End Set
    End Property
    Public Property vondt As Date
        Get
            Return ic.DateByIndex(slotindex_vondt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_vondt) = value
        End Set
    End Property
    Public Property bisdt As Date
        Get
            Return ic.DateByIndex(slotindex_bisdt)
        End Get
        Set(value As Date)
            ic.DateByIndex(slotindex_bisdt) = value
        End Set
    End Property
    Public Property kschl As String
        Get
            Return ic.StringByIndex(slotindex_kschl)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kschl) = value
        End Set
    End Property
    Public Property icon As String
        Get
            Return ic.StringByIndex(slotindex_icon)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_icon) = value
        End Set
    End Property
    Public Property kunnr As String
        Get
            Return ic.StringByIndex(slotindex_kunnr)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_kunnr) = value
        End Set
    End Property
    Public Property clistid As String
        Get
            Return ic.StringByIndex(slotindex_clistid)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clistid) = value
        End Set
    End Property
    Public Property clisttitle As String
        Get
            Return ic.StringByIndex(slotindex_clisttitle)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clisttitle) = value
        End Set
    End Property
    Public Property clistcount As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clistcount)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_clistcount) = value
        End Set
    End Property
    Public Property clistcompleted As Integer
        Get
            Return ic.IntegerByIndex(slotindex_clistcompleted)
        End Get
        Set(value As Integer)
            ic.IntegerByIndex(slotindex_clistcompleted) = value
        End Set
    End Property
    Public Property clistpercentage As String
        Get
            Return ic.StringByIndex(slotindex_clistpercentage)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_clistpercentage) = value
        End Set
    End Property
    Public ReadOnly Property allcustomerlist As Folder
        Get
            Return ic.FolderByIndex(slotindex_allcustomerlist)
        End Get
    End Property
    Public ReadOnly Property campaigncustomerlist As Folder
        Get
            Return ic.FolderByIndex(slotindex_campaigncustomerlist)
        End Get
    End Property
    Public Property classification_html As String
        Get
            Return ic.StringByIndex(slotindex_classification_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_classification_html) = value
        End Set
    End Property
    Public Property classification_input_html As String
        Get
            Return ic.StringByIndex(slotindex_classification_input_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_classification_input_html) = value
        End Set
    End Property
    Public Property classification_print_html As String
        Get
            Return ic.StringByIndex(slotindex_classification_print_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_classification_print_html) = value
        End Set
    End Property
    Public Property atnamlist As String
        Get
            Return ic.StringByIndex(slotindex_atnamlist)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_atnamlist) = value
        End Set
    End Property
    Public Property classification_total_html As String
        Get
            Return ic.StringByIndex(slotindex_classification_total_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_classification_total_html) = value
        End Set
    End Property
    Public Property longtext_html As String
        Get
            Return ic.StringByIndex(slotindex_longtext_html)
        End Get
        Set(value As String)
            ic.StringByIndex(slotindex_longtext_html) = value
        End Set
    End Property
    Public Property myiclass As iclass
        Get
            Return ic.ObjectByIndex(slotindex_myiclass)
        End Get
        Set(value As iclass)
            ic.ObjectByIndex(slotindex_myiclass) = value
        End Set
    End Property
    Public ReadOnly Property classification_values As Folder
        Get
            Return ic.FolderByIndex(slotindex_classification_values)
        End Get
    End Property
    Public ReadOnly Property rfc_input As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As Folder
        Get
            Return ic.FolderByIndex(slotindex_rfc_output)
        End Get
    End Property

#End Region

    Function Slot() As S10_Slots_campaign
        Slot = New S10_Slots_campaign(ic)
    End Function

End Class
Public Class S10_Slots_campaign
    Public ic As NormeLor.SmaragdObject
    Sub New(myic As NormeLor.SmaragdObject)
        ic = myic
    End Sub

    Public ReadOnly Property clint As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_clint)
        End Get
    End Property
    Public ReadOnly Property klart As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_klart)
        End Get
    End Property
    Public ReadOnly Property [class] As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_class)
        End Get
    End Property
    Public ReadOnly Property statu As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_statu)
        End Get
    End Property
    Public ReadOnly Property klagr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_klagr)
        End Get
    End Property
    Public ReadOnly Property vondt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_vondt)
        End Get
    End Property
    Public ReadOnly Property bisdt As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_bisdt)
        End Get
    End Property
    Public ReadOnly Property kschl As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_kschl)
        End Get
    End Property
    Public ReadOnly Property icon As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_icon)
        End Get
    End Property
    Public ReadOnly Property kunnr As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_kunnr)
        End Get
    End Property
    Public ReadOnly Property clistid As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_clistid)
        End Get
    End Property
    Public ReadOnly Property clisttitle As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_clisttitle)
        End Get
    End Property
    Public ReadOnly Property clistcount As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_clistcount)
        End Get
    End Property
    Public ReadOnly Property clistcompleted As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_clistcompleted)
        End Get
    End Property
    Public ReadOnly Property clistpercentage As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_clistpercentage)
        End Get
    End Property
    Public ReadOnly Property allcustomerlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_allcustomerlist)
        End Get
    End Property
    Public ReadOnly Property campaigncustomerlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_campaigncustomerlist)
        End Get
    End Property
    Public ReadOnly Property classification_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_classification_html)
        End Get
    End Property
    Public ReadOnly Property classification_input_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_classification_input_html)
        End Get
    End Property
    Public ReadOnly Property classification_print_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_classification_print_html)
        End Get
    End Property
    Public ReadOnly Property atnamlist As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_atnamlist)
        End Get
    End Property
    Public ReadOnly Property classification_total_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_classification_total_html)
        End Get
    End Property
    Public ReadOnly Property longtext_html As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_longtext_html)
        End Get
    End Property
    Public ReadOnly Property myiclass As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_myiclass)
        End Get
    End Property
    Public ReadOnly Property classification_values As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_classification_values)
        End Get
    End Property
    Public ReadOnly Property rfc_input As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_rfc_input)
        End Get
    End Property
    Public ReadOnly Property rfc_output As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_campaign.slotindex_rfc_output)
        End Get
    End Property

End Class
