''' <summary>
''' One file of a delta transport, as transport.compare_directories and do_import_show fill it in.
''' Adds nothing to its base type.
''' </summary>
Public Class filecompareinfo
    Inherits S10_filecompareinfo

End Class
