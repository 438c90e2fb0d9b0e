' Reads a text file of old Basic API declarations and fills the shared FileHandling stores Types,
' Constants, Declares and Subs, adding each converted entry twice under one name: as newer Basic
' text with the flag False and as C# text with the flag True. Each Get...Info method opens and
' scans the whole file on its own, line by line, and appends to its store. Converted text keeps a
' "^^SCOPE^^" marker where a scope keyword belongs. The private helpers add marshalling attributes
' for structures, fixed arrays and fixed strings, swap "name As Type" into "Type name" and map
' Basic type names to C# ones.
Imports System.IO

Namespace BELTARIA

Public Class ParseAPI

    ''' <summary>
    ''' Path of the API file, or "" when it did not exist at construction; each Get...Info method
    ''' does nothing while it is "".
    ''' </summary>
    Private pFile As String

    Public Sub New(ByVal sFile As String)
        If IO.File.Exists(sFile) Then
            pFile = sFile
        Else
            pFile = ""
        End If
    End Sub

    ''' <summary>
    ''' Converts each two-word "Type Name" block, up to its "End Type", into a Basic Structure and a
    ''' C# struct with sequential layout. Text for the open block builds up in sHeader (Basic) and
    ''' sDetail (C#) and is stored and cleared at End Type; bTypeReached marks being inside a block
    ''' and bBypass marks the header line for one pass. A header such as "Public Type RECT" has
    ''' three words and is skipped, as are lines starting with a quote.
    ''' </summary>
    Public Sub GetTypeInfo()

        '/// Declares & Variables
        Dim sHeader As String = String.Empty
        Dim sDetail As String = String.Empty
        Dim sCSharpLine As String = String.Empty
        Dim sTYPENAME As String = String.Empty
        Dim bTypeReached As Boolean = False
        Dim bBypass As Boolean = False

        '/// Make sure we have a file to read
        If pFile <> "" Then

            '/// Make sure the specified file exists.
            If Not IO.File.Exists(Me.pFile) Then
                ' The path was checked at construction; a file removed since then clears the
                ' shared Types store and ends the scan.
                APIViewer12.BELTARIA.FileHandling.Types = Nothing
                Exit Sub
            End If

            '/// Set read the entire file in and process each line seperatly
            Dim pReader As StreamReader = File.OpenText(pFile)
            Dim sLine As String = pReader.ReadLine

            '/// read the typedef structures defing the definitions and store info in a Dictionary object.
            Do While Not sLine Is Nothing

                ' A header is only looked for outside a block; "Type RECT" splits into two words,
                ' so sTYPENAME becomes "RECT".
                If bTypeReached = False And InStr(1, sLine, "Type ", vbBinaryCompare) <> 0 Then

                    If Not sLine.StartsWith("'") Then

                        If Split(sLine, " ").Length <= 2 Then
                            sTYPENAME = Split(sLine, " ")(1)
                            sCSharpLine = sLine

                            ' "Type RECT" becomes a StructLayout attribute line, then "^^SCOPE^^
                            ' struct RECT{" and a line break for C#, and the same attribute and
                            ' "Structure RECT" for Basic.
                            sLine = sLine.Replace("Type ", "<StructLayout(LayoutKind.Sequential)> ^^SCOPE^^  Structure ")
                            sCSharpLine = sCSharpLine.Replace("Type ", "[StructLayout(LayoutKind.Sequential)] " & vbCrLf & "^^SCOPE^^  struct ") & "{" & vbCrLf

                            '/// Set state of parser
                            bTypeReached = True
                            ' The header line falls into the block below in this same pass;
                            ' bBypass makes it be appended as is instead of being treated as a
                            ' member.
                            bBypass = True

                        End If
                    End If
                End If

                If (bTypeReached) Then
                    If InStr(1, sLine, "End Type", vbBinaryCompare) <> 0 Then

                        '/// End of type reached.
                        sCSharpLine = sLine

                        sLine = sLine.Replace("End Type", "End Structure")
                        sCSharpLine = sCSharpLine.Replace("End Type", "}" & vbCrLf)

                        ' Conversion of the whole block happens only here: every "Long" becomes
                        ' "Integer", then ChangeDeclartion turns the C# Integer into "int ".
                        sHeader &= sLine & vbCrLf
                        sHeader = sHeader.Replace("Long", "Integer")

                        sDetail &= sCSharpLine & vbCrLf
                        sDetail = sDetail.Replace("Long", "Integer")

                        sDetail = ChangeDeclartion(sDetail)

                        ' Both forms share the type name as key; the flag picks Basic or C#, and
                        ' the cleared buffers let the next header start fresh.
                        FileHandling.Types.Add(sTYPENAME, sHeader, False)
                        FileHandling.Types.Add(sTYPENAME, sDetail, True)

                        sTYPENAME = ""
                        sHeader = ""
                        sDetail = ""
                        bTypeReached = False
                    Else
                        Dim bRes As Boolean = False
                        Dim sReturn As String = ""
                        Dim strOut As String = ""
                        ' A member is tried as a fixed string ("*") first, then as a fixed array
                        ' ("("), then as a plain member, so a line with both marks is treated as a
                        ' string.
                        bRes = MarshalStringValue(sLine, sReturn)

                        If bRes Then
                            ' For "szName As String * 32" sReturn is the ByValTStr attribute in
                            ' angle brackets, then "^^SCOPE^^ szName As String"; here the brackets
                            ' become square ones and a line break follows the attribute.
                            strOut = sReturn.Replace("<", "[")
                            strOut = strOut.Replace(">", "]" & vbCrLf)
                            ' Text after the attribute's "]", with the marker dropped and trimmed,
                            ' is "szName As String", which ChangeNotation turns into "String
                            ' szName".
                            Dim strSub As String = strOut.Substring(strOut.IndexOf("]" & vbCrLf) + 1)
                            strSub = strSub.Replace("^^SCOPE^^ ", "").Trim
                            strSub = ChangeNotation(strSub)

                            ' C# gets the attribute through its line break, then the marker, the
                            ' swapped member and a semicolon; Basic keeps sReturn in its
                            ' angle-bracket form.
                            sDetail &= strOut.Substring(0, strOut.IndexOf("]" & vbCrLf) + Len("]" & vbCrLf)) & "^^SCOPE^^ " & strSub & ";" & vbCrLf
                            sHeader &= sReturn & vbCrLf

                        Else
                            '///
                            Dim bArr As Boolean = False
                            Dim sMarshalLine As String = ""
                            Dim strMarshalOut As String = ""
                            ' "data(16) As Byte" gets SizeConst:=17, and its C# member becomes
                            ' "Byte data;", later "byte  data;".
                            bArr = MarshalArrayValue(sLine, sMarshalLine)

                            ' The header line also matches the array test through the "(" in its
                            ' StructLayout attribute; bBypass keeps it out of this branch.
                            If bArr And Not bBypass Then
                                strMarshalOut = sMarshalLine.Replace("<", "[")
                                strMarshalOut = strMarshalOut.Replace(">", "]" & vbCrLf)
                                Dim strMarshalSub As String = strMarshalOut.Substring(strMarshalOut.IndexOf("]" & vbCrLf) + 1)
                                strMarshalSub = strMarshalSub.Replace("^^SCOPE^^ ", "").Trim
                                strMarshalSub = ChangeNotation(strMarshalSub)

                                sDetail &= strMarshalOut.Substring(0, strMarshalOut.IndexOf("]" & vbCrLf) + Len("]" & vbCrLf)) & "^^SCOPE^^ " & strMarshalSub & ";" & vbCrLf
                                sHeader &= sMarshalLine & vbCrLf

                            Else

                                If bBypass Then
                                    ' sCSharpLine already ends with the brace and a line break, so
                                    ' only the Basic header needs one added.
                                    sDetail &= sCSharpLine
                                    sHeader &= sLine & vbCrLf

                                Else

                                    ' A plain member such as "Left As Long" becomes "^^SCOPE^^
                                    ' Long Left;" for C#, and "^^SCOPE^^ int  Left;" after the End
                                    ' Type conversion.
                                    Dim sCSharpMember As String = ChangeNotation(sCSharpLine)
                                    sDetail &= "^^SCOPE^^ " & sCSharpMember & ";" & vbCrLf
                                    sHeader &= "^^SCOPE^^ " & sLine & vbCrLf
                                End If
                            End If
                        End If
                    End If
                    ' Cleared after every line inside a block, so only the header line is
                    ' bypassed.
                    bBypass = False
                End If
                '/// read next line from file
                sLine = pReader.ReadLine
                ' sCSharpLine starts each pass as a copy of the raw line; the header and End Type
                ' branches rewrite sLine and sCSharpLine separately for Basic and C#.
                sCSharpLine = sLine
            Loop
            ' A block with no End Type before the end of the file is never stored.
            pReader.Close()

        End If

    End Sub

    ''' <summary>
    ''' Turns each single-line "Const" into a scoped Basic line and a C# "const int" line, both
    ''' stored in Constants under the constant's name; lines starting with a quote or holding more
    ''' than one "=" are skipped.
    ''' </summary>
    Public Sub GetConstInfo()
        If pFile <> "" Then
            '/// Make sure the specified file exists.
            If Not IO.File.Exists(Me.pFile) Then
                APIViewer12.BELTARIA.FileHandling.Types = Nothing
                Exit Sub
            End If

            Dim pReader As StreamReader = File.OpenText(pFile)
            Dim sLine As String = pReader.ReadLine
            Dim sHeader As String = ""
            Dim sConstName As String = ""

            Do While Not sLine Is Nothing

                If InStr(1, sLine, "Const ", vbBinaryCompare) <> 0 Then

                    If Not sLine.StartsWith("'") Then
                        '/// Simple property test to see if Length == 1 is == 1 it is a one line declartion not a list.
                        If Split(sLine, "=").Length <= 2 Then
                            ' The name is the second space-separated word, so "Const MAX_PATH =
                            ' 260" gives "MAX_PATH".
                            sConstName = Split(sLine, " ")(1)
                            sLine = "^^SCOPE^^ " & sLine

                            sHeader = sLine
                            ' Worked example: "Const MAX_PATH = 260 ' max" becomes "^^SCOPE^^
                            ' const int MAX_PATH = 260; // max"; with no quote the split gives one
                            ' part and the line just ends in ";".
                            sHeader = sHeader.Replace("Const", "const int")
                            ' The semicolon goes before a trailing comment, which becomes "//".
                            Dim sComment As String() = Split(sHeader, "'", 2)
                            sComment(0) = RTrim(sComment(0)) & ";"
                            sHeader = Join(sComment, " //")

                            FileHandling.Constants.Add(sConstName, sLine, False)
                            FileHandling.Constants.Add(sConstName, sHeader, True)
                        End If
                    End If
                End If

                '/// read next line from file
                sLine = pReader.ReadLine
            Loop
            pReader.Close()
        End If

    End Sub

    '/// gets declare functions (functions from dll files)
    Public Sub GetDeclareInfo()
        ' Converts each non-comment "Declare" line of more than five words into a scoped Basic
        ' declaration and a C# DllImport extern, stored in Declares. Words are read by position:
        ' word 2 is the name and word 4 the quoted library.
        If pFile <> "" Then
            '/// Make sure the specified file exists.
            If Not IO.File.Exists(Me.pFile) Then
                APIViewer12.BELTARIA.FileHandling.Types = Nothing
                Exit Sub
            End If

            Dim sReturn As String = String.Empty
            Dim sCSharp As String
            Dim sFuncName As String
            Dim sLib As String
            Dim sFuncParams As String

            Dim pReader As StreamReader = File.OpenText(pFile)
            Dim sLine As String = pReader.ReadLine

            Do While Not sLine Is Nothing

                If InStr(1, sLine, "Declare ", vbBinaryCompare) <> 0 Then

                    If Not sLine.StartsWith("'") Then
                        If Split(sLine, " ").Length > 5 Then
                            ' ** Gets the Declre type: Sub or Function
                            sFuncName = Split(sLine, " ")(2)

                            sLib = Split(sLine, " ")(4)
                            ' A library without a dot gets ".dll" before its last character, the
                            ' closing quote, so a quoted kernel32 becomes a quoted kernel32.dll.
                            If InStr(sLib, ".") = 0 Then
                                sLib = sLib.Substring(0, Len(sLib) - 1) & ".dll" & sLib.Substring(Len(sLib) - 1)
                            End If

                            sFuncParams = ""
                            Try
                                ' Parameters are the text between the first "(" and the first ")";
                                ' for a Function the return type follows "As " after that ")", so
                                ' ") As Long" gives "Long".
                                sFuncParams = sLine.Substring(sLine.IndexOf("(") + 1, sLine.IndexOf(")") - (sLine.IndexOf("(") + 1))

                                If Split(sLine, " ")(1).Trim = "Function" Then
                                    sReturn = Split(sLine.Substring(sLine.IndexOf(")") + 1), "As ")(1)

                                End If
                            Catch ex As Exception
                                ' With neither parenthesis present Substring gets a negative
                                ' length and throws, and the line is treated as having no
                                ' parameters.
                                sFuncParams = ""
                            End Try

                            ' sBasicParams collects the Basic parameters and sCSharpParams the C#
                            ' ones; they start equal and are rewritten separately.
                            Dim sBasicParams As String() = sFuncParams.Split(","c)
                            Dim sCSharpParams As String() = sFuncParams.Split(","c)

                            ' An empty list still splits into one empty item, which ChangeNotation
                            ' turns into "", giving empty C# parentheses.
                            Dim iMax As Integer = sBasicParams.Length
                            Dim sStructVal As String = String.Empty
                            If iMax >= 0 Then

                                Dim iParam As Integer = 0
                                For iParam = 0 To iMax - 1
                                    Dim bMarsh As Boolean = False

                                    Dim sWords As String() = sBasicParams(iParam).Trim().Split(" "c)

                                    '/// Invoke proper modifiers for this param
                                    Dim sCSharpParam As String = sCSharpParams(iParam)
                                    sCSharpParam = ChangeNotation(sCSharpParam)

                                    ' The type word is word 3 for "ByVal hWnd As Long" and the
                                    ' last word for a two- or three-word item; a single word is
                                    ' never taken for a structure.
                                    If sWords.Length >= 2 Then
                                        If sWords.Length > 3 Then
                                            bMarsh = MarshalStructValue(sWords(3), sStructVal)
                                        Else
                                            bMarsh = MarshalStructValue(sWords(sWords.Length - 1), sStructVal)
                                        End If
                                    End If

                                    If bMarsh Then

                                        ' "lpRect As RECT" gets the Struct attribute and ByRef in
                                        ' front for Basic, and becomes
                                        ' "[MarshalAs(UnmanagedType.Struct)] ref  RECT lpRect" for
                                        ' C#.
                                        sBasicParams(iParam) = sStructVal & " " & sBasicParams(iParam)
                                        sCSharpParams(iParam) = "[MarshalAs(UnmanagedType.Struct)] " & "ref " & " " & sCSharpParam

                                    Else
                                        ' Other items keep just the swapped form, e.g. "ByVal hWnd
                                        ' As Long" becomes "Long hWnd".
                                        sCSharpParams(iParam) = sCSharpParam
                                    End If
                                Next

                                sFuncParams = String.Join(",", sBasicParams)
                                If sFuncParams <> "" Then
                                    sLine = sLine.Replace(sLine.Substring(sLine.IndexOf("(") + 1, sLine.IndexOf(")") - (sLine.IndexOf("(") + 1)), sFuncParams)
                                End If

                            End If

                            sCSharp = "[DllImport(<<DLLIMPORT>>)]"
                            sCSharp = Replace(sCSharp, "<<DLLIMPORT>>", sLib, , , vbBinaryCompare) & vbCrLf
                            ' Without a return type the extern is void; "Declare Function
                            ' GetTickCount Lib "kernel32" () As Long" gives
                            ' "[DllImport("kernel32.dll")]" and "static extern Long
                            ' GetTickCount();", which ChangeDeclartion turns into "int ".
                            sCSharp += "^^SCOPE^^  static extern" & IIf(sReturn <> "", " " & sReturn, " void ") & " " & sFuncName & "(" & IIf(sCSharpParams Is Nothing, " ", Join(sCSharpParams, ",")) & ");" & vbCrLf

                            ' sReturn is only set for a Function, so without this reset a later
                            ' Sub would take the previous return type.
                            sReturn = ""
                            sCSharp = ChangeDeclartion(sCSharp)

                            sLine = "^^SCOPE^^ " & sLine
                            ' The old Basic Long is 32 bits, the size of the newer Basic Integer;
                            ' only the type after "As" changes, not a name or alias holding Long.
                            sLine = sLine.Replace(" As Long", " As Integer")

                            ' Both forms go under the function name, Basic with False and C# with
                            ' True.
                            FileHandling.Declares.Add(sFuncName, sLine, False)
                            FileHandling.Declares.Add(sFuncName, sCSharp, True)

                        End If
                    End If
                End If

                '/// read next line from file
                sLine = pReader.ReadLine
            Loop
            pReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same scan and conversion as GetDeclareInfo; only the target store, Subs, differs. A Sub
    ''' has no return type and gets void.
    ''' </summary>
    Public Sub GetSubsInfo()
        If pFile <> "" Then
            '/// Make sure the specified file exists.
            If Not IO.File.Exists(Me.pFile) Then
                APIViewer12.BELTARIA.FileHandling.Types = Nothing
                Exit Sub
            End If

            Dim sReturn As String = String.Empty
            Dim sCSharp As String
            Dim sFuncName As String
            Dim sLib As String
            Dim sFuncParams As String

            Dim pReader As StreamReader = File.OpenText(pFile)
            Dim sLine As String = pReader.ReadLine

            Do While Not sLine Is Nothing

                If InStr(1, sLine, "Declare ", vbBinaryCompare) <> 0 Then

                    If Not sLine.StartsWith("'") Then

                        If Split(sLine, " ").Length > 5 Then
                            '/// GET THE SUBS
                            ' ** Gets the Declre type: Sub or Function

                            sFuncName = Split(sLine, " ")(2)

                            sLib = Split(sLine, " ")(4)
                            If InStr(sLib, ".") = 0 Then
                                sLib = sLib.Substring(0, Len(sLib) - 1) & ".dll" & sLib.Substring(Len(sLib) - 1)
                            End If

                            sFuncParams = ""
                            Try
                                sFuncParams = sLine.Substring(sLine.IndexOf("(") + 1, sLine.IndexOf(")") - (sLine.IndexOf("(") + 1))

                                If Split(sLine, " ")(1).Trim = "Function" Then
                                    sReturn = Split(sLine.Substring(sLine.IndexOf(")") + 1), "As ")(1)

                                End If
                            Catch ex As Exception
                                sFuncParams = ""
                            End Try

                            Dim sBasicParams As String() = sFuncParams.Split(","c)
                            Dim sCSharpParams As String() = sFuncParams.Split(","c)

                            Dim iMax As Integer = sBasicParams.Length
                            Dim sStructVal As String = String.Empty

                            If iMax >= 0 Then
                                Dim iParam As Integer
                                For iParam = 0 To iMax - 1

                                    Dim bMarsh As Boolean = False
                                    Dim sWords As String() = sBasicParams(iParam).Trim().Split(" "c)

                                    '/// Invoke proper modifiers for this param
                                    Dim sCSharpParam As String = sCSharpParams(iParam)
                                    sCSharpParam = ChangeNotation(sCSharpParam)

                                    If sWords.Length >= 2 Then
                                        If sWords.Length > 3 Then
                                            bMarsh = MarshalStructValue(sWords(3), sStructVal)
                                        Else
                                            bMarsh = MarshalStructValue(sWords(sWords.Length - 1), sStructVal)
                                        End If
                                    End If

                                    If bMarsh Then

                                        sBasicParams(iParam) = sStructVal & " " & sBasicParams(iParam)
                                        sCSharpParams(iParam) = "[MarshalAs(UnmanagedType.Struct)] " & "ref " & " " & sCSharpParam

                                    Else
                                        sCSharpParams(iParam) = sCSharpParam
                                    End If

                                Next

                                sFuncParams = String.Join(",", sBasicParams)
                                If sFuncParams <> "" Then
                                    sLine = sLine.Replace(sLine.Substring(sLine.IndexOf("(") + 1, sLine.IndexOf(")") - (sLine.IndexOf("(") + 1)), sFuncParams)
                                End If

                            End If

                            sCSharp = "[DllImport(<<DLLIMPORT>>)]"
                            sCSharp = Replace(sCSharp, "<<DLLIMPORT>>", sLib, , , vbBinaryCompare) & vbCrLf
                            sCSharp += "^^SCOPE^^  static extern" & IIf(sReturn <> "", " " & sReturn, " void ") & " " & sFuncName & "(" & IIf(sCSharpParams Is Nothing, " ", Join(sCSharpParams, ",")) & ");" & vbCrLf

                            sReturn = ""
                            sCSharp = ChangeDeclartion(sCSharp)

                            sLine = "^^SCOPE^^ " & sLine
                            sLine = sLine.Replace(" As Long", " As Integer")

                            FileHandling.Subs.Add(sFuncName, sLine, False)
                            FileHandling.Subs.Add(sFuncName, sCSharp, True)
                        End If
                    End If

                End If
                '/// read next line from file

                sLine = pReader.ReadLine
            Loop
            pReader.Close()

        End If
    End Sub

    ''' <summary>
    ''' Any type name other than these nine, compared case-sensitively, is taken for a user structure
    ''' and gets the Struct marshal prefix with ByRef.
    ''' </summary>
    Private Function MarshalStructValue(ByVal strA As String, ByRef sReturn As String) As Boolean
        ' sReturn is written only when the result is True, so on False the caller's variable keeps
        ' its earlier value.
        If String.Compare(strA, "Long") = 0 Then
            Return False
        ElseIf String.Compare(strA, "Integer") = 0 Then
            Return False
        ElseIf String.Compare(strA, "Byte") = 0 Then
            Return False
        ElseIf String.Compare(strA, "Any") = 0 Then
            Return False
        ElseIf String.Compare(strA, "Boolean") = 0 Then
            Return False
        ElseIf String.Compare(strA, "String") = 0 Then
            Return False
        ElseIf String.Compare(strA, "Double") = 0 Then
            Return False
        ElseIf String.Compare(strA, "Single") = 0 Then
            Return False
        ElseIf String.Compare(strA, "Currency") = 0 Then
            Return False
        Else
            sReturn = "<MarshalAs(UnmanagedType.Struct)> ByRef "
            Return True
        End If
    End Function

    ''' <summary>
    ''' Turns a fixed array member into a ByValArray field: "data(16) As Byte" gives
    ''' "&lt;MarshalAs(UnmanagedType.ByValArray,SizeConst:=17)&gt;^^SCOPE^^ data As Byte". A "(" at
    ''' position 0 does not count.
    ''' </summary>
    Private Function MarshalArrayValue(ByVal strA As String, ByRef sReturn As String) As Boolean
        If strA.IndexOf("(") > 0 Then

            ' Gets the Param Name not the Values
            Dim sArrSize As String = strA.Substring(strA.IndexOf("(") + 1, strA.IndexOf(")") - (strA.IndexOf("(") + 1))

            ' Replace it all
            Dim sMarObj As String = "<MarshalAs(UnmanagedType.ByValArray,SizeConst:=SIZEOFARRAY)>"
            ' A Basic array (N) holds N + 1 elements, 0 to N; a named bound keeps its name.
            sMarObj = Replace(sMarObj, "SIZEOFARRAY", IIf(IsNumeric(sArrSize), Val(sArrSize) + 1, sArrSize & " + 1"), , , vbBinaryCompare)

            ' Removing the bound text and both parentheses leaves "data As Byte"; no space
            ' separates the attribute's ">" from the marker, and GetTypeInfo puts a line break
            ' there.
            strA = strA.Replace(sArrSize, "")
            strA = strA.Replace("(", "")
            strA = strA.Replace(")", "")

            sReturn = sMarObj & "^^SCOPE^^ " & strA

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A "*" after position 0 marks a fixed-length string, and everything after it, leading space
    ''' included, is the size. "szName As String * 32" gives sArrSize " 32", the attribute with
    ''' "SizeConst:= 32", and "szName As String" once size, star and outer spaces are gone.
    ''' </summary>
    Private Function MarshalStringValue(ByVal strA As String, ByRef sReturn As String) As Boolean
        If strA.IndexOf("*") > 0 Then

            ' Gets the Param Name not the Values
            Dim sArrSize As String = strA.Substring(strA.IndexOf("*") + 1)

            ' Replace it all
            Dim sMarObj As String = "<MarshalAs(UnmanagedType.ByValTStr,SizeConst:=SIZEOFARRAY)>"
            sMarObj = Replace(sMarObj, "SIZEOFARRAY", sArrSize, , , vbBinaryCompare)

            strA = strA.Replace(sArrSize, "")
            strA = strA.Replace("*", "")
            strA = strA.Trim

            sReturn = sMarObj & "^^SCOPE^^ " & strA

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Case-sensitive replacement of whole words, so a name holding a type word stays whole; each
    ''' result ends in a space so the type stays apart from the following name.
    ''' </summary>
    Private Function ChangeDeclartion(ByVal strA As String) As String
        ' Runs on whole C# text after the name swaps; Long and Any both map to int, while Boolean,
        ' Single and Currency stay as they are.
        strA = Text.RegularExpressions.Regex.Replace(strA, "\bInteger\b", "int ")
        strA = Text.RegularExpressions.Regex.Replace(strA, "\bLong\b", "int ")
        strA = Text.RegularExpressions.Regex.Replace(strA, "\bByte\b", "byte ")
        strA = Text.RegularExpressions.Regex.Replace(strA, "\bDouble\b", "double ")
        strA = Text.RegularExpressions.Regex.Replace(strA, "\bString\b", "string ")
        strA = Text.RegularExpressions.Regex.Replace(strA, "\bAny\b", "int ")

        Return strA
    End Function


    ''' <summary>
    ''' ByRef and ByVal are removed, a trailing quote comment is cut off, and the last two parts
    ''' split on " As " come back as "Type name": "ByVal hWnd As Long ' handle" gives "Long hWnd".
    ''' Text without " As ", a blank line included, gives "".
    ''' </summary>
    Private Function ChangeNotation(ByVal strA As String) As String

        strA = strA.Replace("ByRef", "")
        strA = strA.Replace("ByVal", "")
        If InStr(strA, "'") > 0 Then
            ' InStr is 1-based, so taking InStr - 1 characters keeps exactly the text before the
            ' quote.
            strA = strA.Substring(0, InStr(strA, "'") - 1).Trim
        End If

        Dim st As String() = Split(strA.Trim, " As ")
        If st.Length > 1 Then
            Return st(st.Length() - 1) & " " & st(st.Length() - 2)
        Else
            Return ""
        End If
    End Function

End Class
End Namespace
