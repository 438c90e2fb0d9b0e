Imports APIViewer12.BELTARIA
Imports Xunit

''' <summary>
''' ParseAPI's public calls on small files, read back from FileHandling's stores.
''' </summary>
Public Class ParseAPITests

    <Fact>
    Public Sub GetConstInfoKeepsOneLineConstantsOnly()
        ' FileHandling's stores are Shared, so each test assigns a fresh one first; otherwise
        ' entries from an earlier test would shift the counts and indexes.
        FileHandling.Constants = New CConst
        ' WriteLines returns the path of a temporary file holding these lines, which ParseAPI
        ' reads when GetConstInfo runs.
        Call New ParseAPI(WriteLines("' Const SKIPPED = 1", "Const MAX_PATH = 260", "Const A = 1, B = 2",
                                     "Const INVALID_HANDLE_VALUE = -1 ' all bits set")).GetConstInfo()

        ' Only two of the four lines survive, MAX_PATH and INVALID_HANDLE_VALUE: the commented-out
        ' line and the line declaring A and B together are dropped.
        Assert.Equal(2, FileHandling.Constants.Count)
        ' Both forms begin with the ^^SCOPE^^ placeholder, which the viewer later swaps for the
        ' chosen scope word; the C# form adds int and a semicolon.
        Assert.Equal("^^SCOPE^^ Const MAX_PATH = 260", FileHandling.Constants.GetData("MAX_PATH"))
        Assert.Equal("^^SCOPE^^ const int MAX_PATH = 260;", FileHandling.Constants.GetDataCSharp("MAX_PATH"))
        ' A trailing comment follows the semicolon.
        Assert.Equal("^^SCOPE^^ const int INVALID_HANDLE_VALUE = -1; // all bits set", FileHandling.Constants.GetDataCSharp("INVALID_HANDLE_VALUE"))
    End Sub

    <Fact>
    Public Sub GetDeclareInfoMarshalsStructureParametersOnly()
        FileHandling.Declares = New CDeclare
        ' lpRect and lpSystemTime have user types and no ByVal, while lpExitCode has no ByVal but
        ' a plain Long type, so only the first two count as structures.
        Call New ParseAPI(WriteLines("Declare Function GetWindowRect Lib ""user32"" (ByVal hwnd As Long, lpRect As RECT) As Long",
                                     "Declare Function GetExitCodeProcess Lib ""kernel32.dll"" (ByVal hProcess As Long, lpExitCode As Long) As Long",
                                     "Declare Function VariantTimeToSystemTime Lib ""oleaut32"" (ByVal vtime As Double, lpSystemTime As SYSTEMTIME) As Long")).GetDeclareInfo()

        ' In the Basic form every Long becomes Integer, and the structure parameter gains a
        ' MarshalAs Struct attribute and ByRef before its name.
        Assert.Equal("^^SCOPE^^ Declare Function GetWindowRect Lib ""user32"" (ByVal hwnd As Integer,<MarshalAs(UnmanagedType.Struct)> ByRef   lpRect As RECT) As Integer", FileHandling.Declares.GetData(0))
        ' The C# form puts a DllImport line first and adds .dll to a library named without an
        ' extension, as user32 is here, while kernel32.dll below is kept as written.
        Assert.Equal("[DllImport(""user32.dll"")]" & vbCrLf & "^^SCOPE^^  static extern int  GetWindowRect(int  hwnd,[MarshalAs(UnmanagedType.Struct)] ref  RECT lpRect);" & vbCrLf, FileHandling.Declares.GetDataCSharp(0))
        ' A plain type written without ByVal is no structure.
        Assert.Equal("[DllImport(""kernel32.dll"")]" & vbCrLf & "^^SCOPE^^  static extern int  GetExitCodeProcess(int  hProcess,int  lpExitCode);" & vbCrLf, FileHandling.Declares.GetDataCSharp("GetExitCodeProcess"))
        ' Nor is a Double, which stays 64 bits in C#.
        Assert.Equal("^^SCOPE^^ Declare Function VariantTimeToSystemTime Lib ""oleaut32"" (ByVal vtime As Double,<MarshalAs(UnmanagedType.Struct)> ByRef   lpSystemTime As SYSTEMTIME) As Integer", FileHandling.Declares.GetData("VariantTimeToSystemTime"))
        Assert.Contains("static extern int  VariantTimeToSystemTime(double  vtime,[MarshalAs(UnmanagedType.Struct)] ref  SYSTEMTIME lpSystemTime);", FileHandling.Declares.GetDataCSharp("VariantTimeToSystemTime"))
    End Sub

    <Fact>
    Public Sub GetDeclareInfoRewritesTypesButNotNames()
        FileHandling.Declares = New CDeclare
        ' The Alias clause names the exported entry point, and the rewrite changes only the Long
        ' types, keeping GetWindowLong as the declared name in both forms.
        Call New ParseAPI(WriteLines("Declare Function GetWindowLong Lib ""user32"" Alias ""GetWindowLongA"" (ByVal hwnd As Long, ByVal nIndex As Long) As Long")).GetDeclareInfo()

        Assert.Equal("^^SCOPE^^ Declare Function GetWindowLong Lib ""user32"" Alias ""GetWindowLongA"" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer", FileHandling.Declares.GetData(0))
        Assert.Contains("static extern int  GetWindowLong(int  hwnd,int  nIndex);", FileHandling.Declares.GetDataCSharp(0))
    End Sub

    <Fact>
    Public Sub GetSubsInfoKeepsParametersAndGivesVoid()
        FileHandling.Subs = New CSubs
        ' Subs take the same parameter rewriting as functions; with no return type, the C# form
        ' declares void.
        Call New ParseAPI(WriteLines("Declare Sub Sleep Lib ""kernel32"" (ByVal dwMilliseconds As Long)",
                                     "Declare Sub GetSystemTime Lib ""kernel32"" (lpSystemTime As SYSTEMTIME)")).GetSubsInfo()

        Assert.Equal("[DllImport(""kernel32.dll"")]" & vbCrLf & "^^SCOPE^^  static extern void  Sleep(int  dwMilliseconds);" & vbCrLf, FileHandling.Subs.GetDataCSharp("Sleep"))
        Assert.Equal("^^SCOPE^^ Declare Sub GetSystemTime Lib ""kernel32"" (<MarshalAs(UnmanagedType.Struct)> ByRef  lpSystemTime As SYSTEMTIME)", FileHandling.Subs.GetData("GetSystemTime"))
        Assert.Contains("static extern void  GetSystemTime([MarshalAs(UnmanagedType.Struct)] ref  SYSTEMTIME lpSystemTime);", FileHandling.Subs.GetDataCSharp("GetSystemTime"))
    End Sub

    <Fact>
    Public Sub GetTypeInfoMarshalsFixedStringsAndArrays()
        FileHandling.Types = New CTypes
        Call New ParseAPI(WriteLines("Type VERSIONDATA", "    dwSize As Long", "    szName As String * 32", "    bData(16) As Byte", "End Type")).GetTypeInfo()

        ' String * 32 becomes a ByValTStr string with SizeConst 32, and bData(16) becomes a
        ' ByValArray with SizeConst 17, because the bound 16 counts elements 0 through 16.
        Assert.Equal("<StructLayout(LayoutKind.Sequential)> ^^SCOPE^^  Structure VERSIONDATA" & vbCrLf &
                     "^^SCOPE^^     dwSize As Integer" & vbCrLf &
                     "<MarshalAs(UnmanagedType.ByValTStr,SizeConst:= 32)>^^SCOPE^^ szName As String" & vbCrLf &
                     "<MarshalAs(UnmanagedType.ByValArray,SizeConst:=17)>^^SCOPE^^     bData As Byte" & vbCrLf &
                     "End Structure" & vbCrLf, FileHandling.Types.GetData("VERSIONDATA"))
        ' The C# form puts each attribute on its own line above its field, writes the type before
        ' the name, and ends the struct with a brace and a blank line.
        Assert.Equal("[StructLayout(LayoutKind.Sequential)] " & vbCrLf & "^^SCOPE^^  struct VERSIONDATA{" & vbCrLf &
                     "^^SCOPE^^ int  dwSize;" & vbCrLf &
                     "[MarshalAs(UnmanagedType.ByValTStr,SizeConst:= 32)]" & vbCrLf & "^^SCOPE^^ string  szName;" & vbCrLf &
                     "[MarshalAs(UnmanagedType.ByValArray,SizeConst:=17)]" & vbCrLf & "^^SCOPE^^ byte  bData;" & vbCrLf &
                     "}" & vbCrLf & vbCrLf, FileHandling.Types.GetDataCSharp("VERSIONDATA"))
    End Sub

    <Fact>
    Public Sub AFunctionNamedTwiceIsListedOnce()
        FileHandling.Declares = New CDeclare
        ' Both lines declare GetTickCount from different libraries, and the second replaces the
        ' first's forms under the same key.
        Call New ParseAPI(WriteLines("Declare Function GetTickCount Lib ""kernel32"" () As Long",
                                     "Declare Function GetTickCount Lib ""coredll"" () As Long")).GetDeclareInfo()

        ' A single key at index 0 that holds the coredll forms shows the store keeps the first
        ' position and the last data for a repeated name.
        Assert.Equal(1, FileHandling.Declares.Count)
        Assert.Equal("GetTickCount", FileHandling.Declares.GetKey(0))
        Assert.Contains("coredll", FileHandling.Declares.GetData(0))
        Assert.Contains("coredll.dll", FileHandling.Declares.GetDataCSharp(0))
    End Sub

    <Fact>
    Public Sub AMissingFileAddsNothing()
        FileHandling.Declares = New CDeclare
        ' No test creates a file with this name, so the parse must return normally and leave the
        ' fresh store empty.
        Call New ParseAPI(IO.Path.Combine(IO.Path.GetTempPath(), "no such file.txt")).GetDeclareInfo()

        Assert.Equal(0, FileHandling.Declares.Count)
    End Sub

End Class
