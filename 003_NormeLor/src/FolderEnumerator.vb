''' <summary>
''' For Each over a Folder: items are read by index through Folder.Item, and Count is read again
''' at every step, so the loop follows the folder as it is now.
''' </summary>
Public Class folderEnumerator
    Implements IEnumerator

    Protected folder As Folder
    Protected position As Integer = -1

    Public Sub New(f As Folder)
        folder = f
    End Sub

    Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
        position += 1
        Return position < folder.Count
    End Function

    Public Sub Reset() Implements IEnumerator.Reset
        position = -1
    End Sub

    Public ReadOnly Property Current As Object Implements IEnumerator.Current
        Get
            Return folder.Item(position)
        End Get
    End Property
End Class

Public Class folderEnumeratorAny
    Inherits folderEnumerator
    Implements IEnumerator(Of Any)

    Public Sub New(f As Folder)
        MyBase.New(f)
    End Sub

    Public ReadOnly Property CurrentAny As Any Implements IEnumerator(Of Any).Current
        Get
            Return folder.Item(position)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
