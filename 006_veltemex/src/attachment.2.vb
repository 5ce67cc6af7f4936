''' <summary>
''' The behaviour of the fields comes from S10_attachment; the upload screens (goto_upload_*attachment)
''' add the upload.
''' </summary>
Public Class attachment
    Inherits S10_attachment

    ''' <summary>
    ''' Sends the file uploaded through ufilename to the ERP in the rows CIS.READ_ATTACHMENT gives
    ''' back, after the object type and key and the title: file name, size, "X" and the bytes as
    ''' decimal triplets. Then the object's attachment list is read again.
    ''' </summary>
    Sub save_uploaded_file()
        filename = ic.UploadedFile(ufilename)
        Dim content() As Byte = IO.File.ReadAllBytes(ic.Session.RootPath + "\" + filename)
        size = content.Length

        rfc_input.Clear()
        rfc_output.Clear()
        ' goto_upload_*attachment cleared the attachment and set only its object's key.
        For Each row As String In {objecttype, kunnr & matnr & equnr & visit & qmnum & vbeln & knuma & clint, title, IO.Path.GetFileName(filename), size.ToString, "X"}
            DirectCast(rfc_input.AddNew, simplestring).content = row
        Next
        For i As Integer = 0 To content.Length - 1 Step 85
            DirectCast(rfc_input.AddNew, simplestring).content = String.Concat(content.Skip(i).Take(85).Select(Function(b) b.ToString("000")))
        Next
        ic.RfcRequest("CIS.WRITE_ATTACHMENT", "S", rfc_input, rfc_output, False, "write_attachment")

        ufilename = ""
        CallByName(mys10cis, "build_" & objecttype & "attachments", CallType.Method)
        mys10cis.ic.NextScreen(objecttype & "attachment")
    End Sub
End Class
