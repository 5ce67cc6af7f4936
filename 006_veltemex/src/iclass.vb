''' <summary>
''' Classification of one object (objek) in a class: its attributes and the values entered
''' (values, one dropdownitem per value: keyfield the attribute name, textfield the value,
''' selected "X" when set). Attributes of the attribute group atkla_longtext hold long texts.
''' </summary>
Public Class iclass
    Inherits S10_iclass

    ''' <summary>
    ''' True when attribute atnam belongs to the long-text attribute group atkla_longtext.
    ''' </summary>
    Public Function is_attr_longtext(ByVal atnam As String) As Boolean
        If atkla_longtext = "" Then Return False
        For Each attr As iclassattr In mymeta.attributes
            If attr.atnam = atnam Then Return attr.atkla = atkla_longtext
        Next
        Return False
    End Function

    ''' <summary>
    ''' Stages the values for saving: rfc_input gets object, class type and class, then one
    ''' "attribute TAB value" line per set value; ascii_values gets the same lines as plain text.
    ''' </summary>
    Public Sub prepare_save_values()
        rfc_input.Clear()
        rfc_output.Clear()
        CType(rfc_input.AddNew, simplestring).content = objek
        CType(rfc_input.AddNew, simplestring).content = klart
        CType(rfc_input.AddNew, simplestring).content = [class]
        Dim lines As New List(Of String)
        For Each v As dropdownitem In values
            If v.selected <> "X" OrElse v.keyfield.Trim = "" Then Continue For
            Dim line As String = v.keyfield.Trim & vbTab & v.textfield
            CType(rfc_input.AddNew, simplestring).content = line
            lines.Add(line)
        Next
        ascii_values = String.Join(vbNewLine, lines.ToArray)
    End Sub

End Class
