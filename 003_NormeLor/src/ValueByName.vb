''' <summary>
''' Gives name-based access to the slots of the SmaragdObject in Record, which must be set before
''' use. Reading an unknown name returns Nothing, and writing to one is ignored. Writes convert the
''' value with the VB conversion matching the slot's Type string, for example CInt for "Integer" or
''' CDate for "Date". A Type outside the listed eight leaves the slot unchanged.
''' </summary>
Public Class ValueByName

    Friend Record As SmaragdObject

    ' Create indexed property
    Default Public Property Value(ByVal name As String) As Object
        Get
            Dim slot As Slot = Record.SlotByName(name)
            If slot Is Nothing Then
                Return Nothing
            End If
            Return slot.Value
        End Get
        Set(ByVal value As Object)
            Dim slot As Slot = Record.SlotByName(name)
            If slot Is Nothing Then
                Return
            End If 'slot doesn´t exist

            Select Case slot.Type
                Case "String"
                    slot.Value = CType(value, String)
                Case "Integer"
                    slot.Value = CInt(value)
                Case "Decimal"
                    slot.Value = CDec(value)
                Case "Double"
                    slot.Value = CDbl(value)
                Case "Date"
                    slot.Value = CDate(value)
                Case "Boolean"
                    slot.Value = CBool(value)
                Case "Object"
                    slot.Value = CType(value, Any)
                Case "Folder"
                    slot.Value = CType(value, Folder)
            End Select
        End Set
    End Property

End Class
