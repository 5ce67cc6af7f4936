''' <summary>
''' Short material record of the material searches (material with its text in one sales area).
''' </summary>
Public Class matmini
    Inherits S10_matmini

    ''' <summary>
    ''' Fills result with the materials the customer ordered in the sales area (up to 500, by
    ''' CIS.CUSTOMER_MATERIALS over the last three years), each with its text.
    ''' </summary>
    Public Sub materials_from_orders(ByVal par_kunnr As String, ByVal par_vkorg As String, ByVal par_vtweg As String, ByVal result As NormeLor.Folder)
        result.Clear()
        materials_input.Clear()
        materials_output.Clear()
        ' Same input rows as veltemex.build_materials: customer, sales organisation, channel,
        ' start period yyyyMM, row count, material selection.
        CType(materials_input.AddNew, simplestring).content = par_kunnr
        CType(materials_input.AddNew, simplestring).content = par_vkorg
        CType(materials_input.AddNew, simplestring).content = par_vtweg
        CType(materials_input.AddNew, simplestring).content = (Date.Today.Year - 3).ToString & Date.Today.Month.ToString("00")
        CType(materials_input.AddNew, simplestring).content = "500"
        CType(materials_input.AddNew, simplestring).content = dictionary.GetItem("VISS001MATERIAL")
        ic.RfcRequest("CIS.CUSTOMER_MATERIALS", "S", materials_input, materials_output)
        For Each row As simplestring In materials_output
            Dim parts() As String = row.content.Split(vbTab)
            Dim m As matmini = CType(result.AddNew, matmini)
            m.matnr = parts(0).Trim
            m.materialnumber = FormatMaterialnumber(m.matnr)
            If parts.Length > 1 Then m.maktg = parts(1).Trim
            m.vkorg = par_vkorg
            m.vtweg = par_vtweg
        Next
        materials_input.Clear()
        materials_output.Clear()
    End Sub

End Class
