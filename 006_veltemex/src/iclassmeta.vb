''' <summary>
''' Metadata of a classification class: its attributes (iclassattr) with their allowed values
''' (iclassattrval in char_values).
''' </summary>
Public Class iclassmeta
    Inherits S10_iclassmeta

    ''' <summary>
    ''' Text of value atwrt of attribute atnam; the value itself when the attribute or value is
    ''' unknown or has no text.
    ''' </summary>
    Public Function valuename(ByVal atnam As String, ByVal atwrt As String) As String
        For Each attr As iclassattr In attributes
            If attr.atnam <> atnam Then Continue For
            For Each v As iclassattrval In attr.char_values
                If v.atwrt = atwrt AndAlso v.atwtb <> "" Then Return v.atwtb
            Next
        Next
        Return atwrt
    End Function

End Class
