''' <summary>
''' Loads a project's s10.ini into a sorted key/value list, lets callers read and change entries by
''' key without regard to case, and writes the list back to the same file. read has to succeed
''' first, because it sets filename, the path that save writes to. read skips reloading when it is
''' asked for the project already loaded.
''' </summary>
Public Class profile
  Inherits S10_profile

  Private arguments As New SortedList
  Private currentproject As String

  Public Function read(ByVal project As String) As Boolean

    ' A repeat call for the loaded project returns at once, which keeps any unsaved setparameter
    ' changes.
    If (project = currentproject) Then Return True
    currentproject = project

    filename = project & "\programs\s10.ini"
    arguments.Clear()
    Try
      Using reader As New System.IO.StreamReader(filename)
        Dim line As String
        Dim cnt As Integer = 0
        Do
          line = reader.ReadLine
          If line Is Nothing Then Exit Do
          line = line.Trim()
          If line = "" Then Continue Do
          ' Comment lines get the key of a space plus a ten-digit counter; for example, the third
          ' one becomes " 0000000003". The padding keeps comments unique and in their relative
          ' order, and save recognises them by the leading space.
          If line.StartsWith("//") Then
            cnt += 1
            arguments(" " & cnt.ToString("D10")) = line
          Else
            Dim key As String
            Dim value As String
            ' Splits at the first space, so "Mode fast run" gives key "mode" and value "fast run".
            ' A line without a space gives an empty value, and a repeated key keeps its last
            ' value.
            Dim p = line.IndexOf(" "c)
            If p > 0 Then
              key = line.Substring(0, p).ToLower()
              value = line.Substring(p + 1)
            Else
              key = line.ToLower
              value = ""
            End If
            arguments(key) = value
          End If
        Loop
        reader.Close()
      End Using
    Catch ex As Exception
      ' Forgets the project so the next read retries. The list may still hold part of the file.
      currentproject = Nothing
      Return False
    End Try
    Return True

  End Function

  Public Function getparameter(ByVal key As String) As String
    ' A missing key yields Nothing from the SortedList, which is returned as an empty string.
    Dim response = arguments(key.ToLower())
    If response Is Nothing Then Return ""
    Return response.ToString
  End Function

  Public Sub setparameter(ByVal key As String, value As String)
    arguments(key.ToLower()) = value
  End Sub

  Public Function save() As String
    Dim bld As New Text.StringBuilder(64000)
    For Each entry As DictionaryEntry In arguments
      ' Lines are written in sorted key order, not in their original file order. Entries with an
      ' empty value are left out, including ones set to "" by setparameter.
      If entry.Key.ToString.Substring(0, 1) = " " Then
        bld.AppendLine(entry.Value.ToString)
      Else
        If entry.Value.ToString() <> "" Then
          bld.AppendLine(entry.Key.ToString & " " & entry.Value.ToString)
        End If
      End If
    Next
    Try
      My.Computer.FileSystem.WriteAllText(filename, bld.ToString, False)
    Catch ex As Exception
      ' Returns the error text instead of throwing; an empty string means the write succeeded.
      Return ex.Message
    End Try
    Return ""
  End Function

End Class
