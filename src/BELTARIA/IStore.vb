' Declares a keyed text store where Add's bCSharp flag picks the C# form, read through
' GetDataCSharp, or the plain form, read through GetData.
Namespace BELTARIA

Public Interface IStore
    Sub Add(ByVal Key As String, ByVal Data As String, Optional ByVal bCSharp As Boolean = False)
    ReadOnly Property Count As Integer
    Function GetData(ByVal index As Integer) As String
    Function GetData(ByVal Key As String) As String

    Function GetDataCSharp(ByVal Key As String) As String
    Function GetDataCSharp(ByVal index As Integer) As String

End Interface

End Namespace
