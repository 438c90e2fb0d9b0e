Namespace BELTARIA

''' <summary>
''' The four stores the parse threads fill and frmViewer reads back; each loader assigns a new
''' store before its thread starts.
''' </summary>
Public Class FileHandling
    Public Shared Constants As CConst
    Public Shared Declares As CDeclare
    Public Shared Subs As CSubs
    Public Shared Types As CTypes
End Class

End Namespace
