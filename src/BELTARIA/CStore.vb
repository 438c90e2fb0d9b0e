Namespace BELTARIA

''' <summary>
''' Keeps a Basic and a C# form under each key, keys in the order first added. A key added again
''' replaces its form rather than throwing, since an exception on a parse thread ends the program.
''' </summary>
Public Class CStore
    Implements IStore

    Private pKeys As New List(Of String)
    Private pBasic As New Dictionary(Of String, String)
    Private pCSharp As New Dictionary(Of String, String)

    Public Sub Add(ByVal Key As String, ByVal Data As String, Optional ByVal bCSharp As Boolean = False) Implements IStore.Add
        If Not pBasic.ContainsKey(Key) And Not pCSharp.ContainsKey(Key) Then pKeys.Add(Key)

        If bCSharp Then
            pCSharp(Key) = Data
        Else
            pBasic(Key) = Data
        End If
    End Sub

    Public ReadOnly Property Count() As Integer Implements IStore.Count
        Get
            Return pKeys.Count
        End Get
    End Property

    Public Function GetKey(ByVal index As Integer) As String
        Return pKeys(index)
    End Function

    Public Function GetData(ByVal index As Integer) As String Implements IStore.GetData
        Return pBasic(pKeys(index))
    End Function

    Public Function GetData(ByVal Key As String) As String Implements IStore.GetData
        Return pBasic(Key)
    End Function

    Public Function GetDataCSharp(ByVal Key As String) As String Implements IStore.GetDataCSharp
        Return pCSharp(Key)
    End Function

    Public Function GetDataCSharp(ByVal index As Integer) As String Implements IStore.GetDataCSharp
        Return pCSharp(pKeys(index))
    End Function

End Class

Public Class CConst
    Inherits CStore
End Class

Public Class CDeclare
    Inherits CStore
End Class

Public Class CSubs
    Inherits CStore
End Class

Public Class CTypes
    Inherits CStore
End Class

End Namespace
