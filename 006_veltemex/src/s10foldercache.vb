''' <summary>
''' Saves a NormeLor.Folder under a string key as a serialized stream and loads it back. Export sets
''' the key and stream, updates, then re-reads to report success. Import sets only the key and
''' reads; on failure it clears the folder. DatabaseRead_s10foldercache succeeds only when folderkey
''' matches thisfolderkey.
''' </summary>
Public Class s10foldercache
    Inherits S10_s10foldercache

    Public Sub New()

    End Sub
    Public Sub DatabaseRead_s10foldercache()
        If folderkey <> thisfolderkey Then
            ic.SetInSync(False)
            Return
        End If
        folderstream = thisfolderstream
        ic.SetInSync(True)
    End Sub

    Public Sub DatabaseUpdate_s10foldercache()
        thisfolderkey = folderkey
        thisfolderstream = folderstream
        ic.SetInSync(True)
    End Sub

    Public Shared Function Import(f As NormeLor.Folder, key As String) As Boolean
        Dim s10f As New s10foldercache
        s10f.folderkey = key
        If Not s10f.ic.DatabaseRead(True) Then
            f.Clear()
            Return False
        End If
        Return f.FromString(s10f.folderstream)
    End Function

    Public Shared Function Export(f As NormeLor.Folder, key As String) As Boolean
        Dim s10f As New s10foldercache
        s10f.folderkey = key
        s10f.folderstream = f.ToString
        s10f.ic.DatabaseUpdate()
        Return s10f.ic.DatabaseRead(True)
    End Function

End Class
