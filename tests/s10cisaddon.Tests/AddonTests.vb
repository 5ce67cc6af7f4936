Imports System.IO
Imports System.Web
Imports Xunit

''' <summary>
''' The add-on as the application joins it: 006's loader (veltemex.AddonMethodInfo and the
''' wrappers around it) loads programs\s10cisaddon.dll, makes one addon and calls its methods by
''' name; where the add-on has no method of the name, 006's standard path runs. The add-on's report
''' catalogue and reports are tested with the application's report job (veltemex.Tests,
''' ServiceMarketing), its ticket check with the logon (veltemex.Tests, RuleTests), its ticket key
''' with the ticket job (veltemex.Tests, JobTests).
''' </summary>
Public Class AddonTests

    <Fact>
    Sub Addon_panels_come_from_the_addon_and_a_name_it_lacks_leaves_the_standard_page()
        Using r As New App()
            Dim v As veltemex.veltemex = r.Start()
            Assert.True(r.Host.Call("veltemex.RequestAddonInfo", "INCLUDE:CustomerAddon1Details|TESTKEY:details of 1000"))
            Assert.Equal("details of 1000", v.addonhtml)

            Assert.True(r.Host.Call("veltemex.RequestAddonInfo", "INCLUDE:OrderAddon1"))
            Assert.Equal("", v.addonhtml)
            Assert.Null(veltemex.veltemex.AddonMethodInfo("BuildOrderAddon1"))
        End Using
    End Sub

    <Fact>
    Sub The_product_image_is_the_materials_own_or_the_default_picture()
        Using r As New App()
            r.Start()
            Dim root As String = r.Host.Session.RootPath
            Assert.Equal(root & "\productimages\no_image_available.png", veltemex.veltemex.AddonStringRequest("ProductImagePath", "000000000000004711"))
            Directory.CreateDirectory(r.Disk("productimages"))
            File.WriteAllBytes(r.Disk("productimages/4711.png"), {0})
            Assert.Equal(root & "\productimages\4711.png", veltemex.veltemex.AddonStringRequest("ProductImagePath", "000000000000004711"))
        End Using
    End Sub

    <Fact>
    Sub The_addon_keeps_every_price_condition()
        Using r As New App()
            r.Start()
            Dim tab As NormeLor.Folder = New veltemex.mara().conditions
            For Each c As String() In {({"PR00", "Price"}), ({"K007", "Customer discount"})}
                Dim k As New veltemex.komv()
                k.kschl = c(0)
                k.vtext = c(1)
                tab.Add(k)
            Next
            Assert.NotNull(veltemex.veltemex.AddonMethodInfo("FilterConditions"))
            veltemex.veltemex.AddonFilterConditions(tab)
            Assert.Equal({"PR00", "K007"}, tab.Cast(Of veltemex.komv).Select(Function(x) x.kschl).ToArray())
        End Using
    End Sub

    <Fact>
    Sub Ticket_keys_with_capitals_and_digits_begin_with_a_capital_and_end_with_a_digit()
        Using r As New App()
            r.Run("admin")
            Assert.True(r.Host.Run({"veltemex.ticket_goto_createnew", "user.mycisconfig.tickets_generate_minlength=6", "user.mycisconfig.tickets_generate_maxlength=9",
                                    "user.mycisconfig.tickets_generate_usecapital=true", "user.mycisconfig.tickets_generate_usedigits=true"}))
            For n As Integer = 1 To 20
                Assert.True(r.Host.Call("veltemex.ticket_generateRandom"))
                Dim key As String = CStr(r.Host.Slot("veltemex.ticket.key"))
                Assert.InRange(key.Length, 6, 9)
                Assert.True(Char.IsUpper(key(0)) AndAlso Char.IsDigit(key(key.Length - 1)), key)
            Next
        End Using
    End Sub

    <Fact>
    Sub An_error_message_of_the_addon_reaches_the_user_as_info()
        Using r As New App()
            r.Start()
            Dim json As String = HttpUtility.UrlEncode("{""methodName"":""customervisit_save_addon"",""VISITID"":""""}")
            Assert.True(r.Host.Call("veltemex.AddonCallMethod", json))
            Assert.Contains(r.Host.Messages, Function(m) m.Kind = "info" AndAlso m.Text.Contains("Transaction VC01N not callable"))
        End Using
    End Sub

End Class
