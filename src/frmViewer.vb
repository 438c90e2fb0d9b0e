' An API browser window: at load it parses four API listing files (constants, declares, subs and
' types) into shared collections on FileHandling. Each file is parsed on a worker thread that the
' UI thread waits for, one after another. Picking a category in cmbAPI fills lstItems with that
' collection's keys. Clicking an item renders its stored text as VB or C#, swapping the ^^SCOPE^^
' placeholder for Public or Private; the language and scope radio buttons then re-render or
' rewrite that text. btnAdd appends the rendered text to a collecting box that can be copied, and
' every selection also loads a web search for the item name in the embedded browser.
Imports System.Threading

Imports APIViewer12.BELTARIA

Public Class frmViewer

    ''' <summary>
    ''' The four paths point into an API folder beside the executable, one file per loader below,
    ''' and each loader's error message names its own path.
    ''' </summary>
    Public strFile1 As String = Application.StartupPath & "\API\API32Const.txt"
    Public strFile2 As String = Application.StartupPath & "\API\API32Functions.txt"
    Public strFile3 As String = Application.StartupPath & "\API\API32Subs.txt"
    Public strFile4 As String = Application.StartupPath & "\API\API32Types.txt"
    ''' <summary>
    ''' Holds the trimmed text last offered to btnAdd, used for its duplicate check.
    ''' </summary>
    Public strTemp As String = String.Empty

    ' Loads list of constants from file
    Sub LoadConstants()

        ' The parser is bound to the constants file, and FileHandling.Constants is replaced with a
        ' new collection before the thread starts, so the parse runs against a fresh collection.
        Dim par As New ParseAPI(strFile1)
        FileHandling.Constants = New CConst
        Dim PA As New Threading.Thread(AddressOf par.GetConstInfo)

        'Start the thrread grabbing the file.
        PA.Start()

        ' use join to sync until thread is completed

        Try
            ' Join blocks the calling UI thread until the parse returns, so the load is in effect
            ' synchronous. The loaders called from frmViewer_Load therefore run strictly in order,
            ' and all four collections are set before the form can be used.
            PA.Join()
        Catch ex As Exception
            MessageBox.Show("Error occured reading file..." & vbNewLine & strFile1, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Each loader pauses 250 ms after the join, so the four loads add about one second to
        ' start-up on top of parse time.
        Threading.Thread.Sleep(250)
    End Sub

    ' Loads list of Declares from file
    Sub LoadFunctions()

        ' Same pattern as LoadConstants, using the functions file, the Declares collection and
        ' GetDeclareInfo.
        Dim par As New ParseAPI(strFile2)
        FileHandling.Declares = New CDeclare
        Dim PA As New Threading.Thread(AddressOf par.GetDeclareInfo)

        'Start the thrread grabbing the file.
        PA.Start()

        ' use join to sync until thread is completed

        Try
            PA.Join()
        Catch ex As Exception
            MessageBox.Show("Error occured reading file..." & vbNewLine & strFile2, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Threading.Thread.Sleep(250)
    End Sub

    ' Loads list of Sub Procs from file
    Sub LoadSubs()

        ' Same pattern, using the subs file, the Subs collection and GetSubsInfo.
        Dim par As New ParseAPI(strFile3)
        FileHandling.Subs = New CSubs
        Dim PA As New Threading.Thread(AddressOf par.GetSubsInfo)

        'Start the thrread grabbing the file.
        PA.Start()

        ' use join to sync until thread is completed

        Try
            PA.Join()
        Catch ex As Exception
            MessageBox.Show("Error occured reading file..." & vbNewLine & strFile3, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Threading.Thread.Sleep(250)
    End Sub

    ' Loads list of Structures or types from file
    Sub LoadTypes()

        ' Same pattern, using the types file, the Types collection and GetTypeInfo.
        Dim par As New ParseAPI(strFile4)
        FileHandling.Types = New CTypes
        Dim PA As New Threading.Thread(AddressOf par.GetTypeInfo)

        'Start the thrread grabbing the file.
        PA.Start()

        ' use join to sync until thread is completed

        Try
            PA.Join()
        Catch ex As Exception
            MessageBox.Show("Error occured reading file..." & vbNewLine & strFile4, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Threading.Thread.Sleep(250)
    End Sub

    ''' <summary>
    ''' Renders the selected item again as VB. The stored text carries "^^SCOPE^^ " (with its
    ''' trailing space), which becomes "Public " or "Private " according to rbPublic. Replace with
    ''' start 1 and count -1 swaps every occurrence.
    ''' </summary>
    Private Sub rbVB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVB.CheckedChanged

        If lstItems.Items.Count <= 0 Then Exit Sub

        ' The case labels must match the category strings in cmbAPI exactly; any other text leaves
        ' the rendered box as it is.
        Select Case cmbAPI.Text
            Case "Types"
                If lstItems.SelectedItem Is Nothing = False Then
                    txtSelectedItems.Text = Replace(FileHandling.Types.GetData(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "Public ", "Private "), 1, -1)
                End If
            Case "Constants"
                If lstItems.SelectedItem Is Nothing = False Then
                    txtSelectedItems.Text = Replace(FileHandling.Constants.GetData(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "Public ", "Private "), 1, -1)
                End If
            Case "Declares"
                If lstItems.SelectedItem Is Nothing = False Then
                    txtSelectedItems.Text = Replace(FileHandling.Declares.GetData(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "Public ", "Private "), 1, -1)
                End If
            Case "Subs"
                If lstItems.SelectedItem Is Nothing = False Then
                    txtSelectedItems.Text = Replace(FileHandling.Subs.GetData(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "Public ", "Private "), 1, -1)
                End If
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' C# counterpart of rbVB_CheckedChanged: it uses GetDataCSharp and lower-case "public " or
    ''' "private " for the placeholder.
    ''' </summary>
    Private Sub rbCS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCS.CheckedChanged

        If lstItems.Items.Count <= 0 Then Exit Sub

        Select Case cmbAPI.Text
            Case "Types"
                If lstItems.SelectedItem Is Nothing = False Then
                    txtSelectedItems.Text = Replace(FileHandling.Types.GetDataCSharp(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "public ", "private "), 1, -1)
                End If
            Case "Constants"
                If lstItems.SelectedItem Is Nothing = False Then
                    txtSelectedItems.Text = Replace(FileHandling.Constants.GetDataCSharp(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "public ", "private "), 1, -1)
                End If
            Case "Declares"
                If lstItems.SelectedItem Is Nothing = False Then
                    txtSelectedItems.Text = Replace(FileHandling.Declares.GetDataCSharp(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "public ", "private "), 1, -1)
                End If
            Case "Subs"
                If lstItems.SelectedItem Is Nothing = False Then
                    txtSelectedItems.Text = Replace(FileHandling.Subs.GetDataCSharp(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "public ", "private "), 1, -1)
                End If
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Rewrites the scope inside the already rendered text instead of asking the collection again.
    ''' </summary>
    Private Sub rbPublic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPublic.CheckedChanged
        If txtSelectedItems.Text = "" Then Exit Sub

        'Force to lower then replace with uppers, then upper tho lower
        txtSelectedItems.Text = txtSelectedItems.Text.Replace(IIf(rbCS.Checked = True, "private ", "Private "), IIf(rbCS.Checked = True, "public ", "Public "))
        ' For C#, the first pass turns "private " into "public " and the second turns "Private "
        ' into "public ". For VB, the passes map "Private " and then "private " to "Public ".
        ' Either casing ends in the active language's form, and every such word anywhere in the
        ' text changes, not just the scope slot.
        txtSelectedItems.Text = txtSelectedItems.Text.Replace(IIf(rbCS.Checked = True, "Private ", "private "), IIf(rbCS.Checked = True, "public ", "Public "))
    End Sub

    Private Sub rbPrivate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPrivate.CheckedChanged
        If txtSelectedItems.Text = "" Then Exit Sub

        ' Mirror of rbPublic: for C# both "public " and "Public " become "private ", and for VB
        ' both become "Private ".
        txtSelectedItems.Text = txtSelectedItems.Text.Replace(IIf(rbCS.Checked = True, "public ", "Public "), IIf(rbCS.Checked = True, "private ", "Private "))
        txtSelectedItems.Text = txtSelectedItems.Text.Replace(IIf(rbCS.Checked = True, "Public ", "public "), IIf(rbCS.Checked = True, "private ", "Private "))
    End Sub

    Private Sub frmViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the browser, the list and dc1 to dc4 as the form closes.
        wb1.Dispose()
        lstItems.Dispose()
        dc1.Dispose()
        dc2.Dispose()
        dc3.Dispose()
        dc4.Dispose()
    End Sub

    Private Sub frmViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Left blank until the browser finishes its first page and wb1_DocumentCompleted fills it.
        lblHost.Text = ""
        ' The splash status is updated before each loader, in the same order the loaders run.
        FormSplash.Status("Loading Constants!")
        LoadConstants()
        FormSplash.Status("Loading Functions!")
        LoadFunctions()
        FormSplash.Status("Loading Subs!")
        LoadSubs()
        FormSplash.Status("Loading Types!")
        LoadTypes()
    End Sub

    Private Sub cmbAPI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAPI.SelectedIndexChanged

        ' Cleared first so the box never shows an item from the previously chosen category.
        txtSelectedItems.Text = ""

        Select Case cmbAPI.Text
            Case "Constants"
                lstItems.Items.Clear()
                ' Rebuilds the list in index order and skips blank keys. For example, a collection
                ' with Count 3 whose key at index 1 is blank adds two entries.
                For i As Integer = 0 To FileHandling.Constants.Count - 1
                    If FileHandling.Constants.GetKey(i) <> "" Then lstItems.Items.Add(FileHandling.Constants.GetKey(i))
                Next
            Case "Declares"
                lstItems.Items.Clear()
                For i As Integer = 0 To FileHandling.Declares.Count - 1
                    If FileHandling.Declares.GetKey(i) <> "" Then lstItems.Items.Add(FileHandling.Declares.GetKey(i))
                Next
            Case "Types"
                lstItems.Items.Clear()
                For i As Integer = 0 To FileHandling.Types.Count - 1
                    If FileHandling.Types.GetKey(i) <> "" Then lstItems.Items.Add(FileHandling.Types.GetKey(i))
                Next
            Case "Subs"
                lstItems.Items.Clear()
                For i As Integer = 0 To FileHandling.Subs.Count - 1
                    If FileHandling.Subs.GetKey(i) <> "" Then lstItems.Items.Add(FileHandling.Subs.GetKey(i))
                Next
            Case Else

        End Select

    End Sub

    Private Sub lstItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.Click
        ' Click is the only place that renders an item from the collection. Language comes from
        ' rbCS (VB otherwise) and scope from rbPublic, so a selection made through txtSearch
        ' highlights the item without filling the rendered box.
        If lstItems.Items.Count <= 0 Then Exit Sub

        Select Case cmbAPI.Text
            Case "Types"
                If lstItems.SelectedItem Is Nothing = False Then
                    If rbCS.Checked = True Then
                        txtSelectedItems.Text = Replace(FileHandling.Types.GetDataCSharp(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "public ", "private "), 1, -1)
                    Else
                        txtSelectedItems.Text = Replace(FileHandling.Types.GetData(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "Public ", "Private "), 1, -1)
                    End If
                End If
            Case "Constants"
                If lstItems.SelectedItem Is Nothing = False Then
                    If rbCS.Checked = True Then
                        txtSelectedItems.Text = Replace(FileHandling.Constants.GetDataCSharp(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "public ", "private "), 1, -1)
                    Else
                        txtSelectedItems.Text = Replace(FileHandling.Constants.GetData(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "Public ", "Private "), 1, -1)
                    End If
                End If
            Case "Declares"
                If lstItems.SelectedItem Is Nothing = False Then
                    If rbCS.Checked = True Then
                        txtSelectedItems.Text = Replace(FileHandling.Declares.GetDataCSharp(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "public ", "private "), 1, -1)
                    Else
                        txtSelectedItems.Text = Replace(FileHandling.Declares.GetData(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "Public ", "Private "), 1, -1)
                    End If
                End If
            Case "Subs"
                If lstItems.SelectedItem Is Nothing = False Then
                    If rbCS.Checked = True Then
                        txtSelectedItems.Text = Replace(FileHandling.Subs.GetDataCSharp(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "public ", "private "), 1, -1)
                    Else
                        txtSelectedItems.Text = Replace(FileHandling.Subs.GetData(lstItems.SelectedItem), "^^SCOPE^^ ", IIf(rbPublic.Checked = True, "Public ", "Private "), 1, -1)
                    End If
                End If
            Case Else

        End Select
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        ' A failed FindString in txtSearch clears the selection and raises this event with no
        ' item, so it exits here.
        If lstItems.SelectedItem Is Nothing Then Exit Sub
        'added a lil web search lookup 
        wb1.Navigate("http://www.google.com/search?hl=en&q=" & lstItems.SelectedItem.ToString + "&btnG=Google+Search")
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        If lstItems.Items.Count <= 0 Then Exit Sub
        ' FindString returns the index of the first entry starting with the typed text, matching
        ' case-insensitively, or -1 when none does, which clears the selection.
        lstItems.SelectedIndex = lstItems.FindString(txtSearch.Text)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Nothing is added while the list is empty or no category is chosen.
        If lstItems.Items.Count <= 0 Then Exit Sub

        Select Case cmbAPI.Text
            Case "Types", "Constants", "Declares", "Subs"
                If txtSelectedItems.Text = "" Then Exit Sub
                strTemp = Trim(txtSelectedItems.Text)
                ' InStr returns a 1-based position, or 0 when the text is absent, so any positive
                ' result means the trimmed text already appears somewhere in the collected box.
                ' For example, adding the same constant twice shows the message. Both branches
                ' clear the rendered box.
                If InStr(txtAddSelected.Text, strTemp) > 0 Then
                    MessageBox.Show("Selection already exists...", "Oops!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtSelectedItems.Text = ""
                Else
                    ' The untrimmed text is appended with two newlines, leaving a blank line
                    ' between entries.
                    txtAddSelected.Text &= txtSelectedItems.Text & vbNewLine & vbNewLine
                    txtSelectedItems.Text = ""
                End If
            Case Else

        End Select
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Empties only the collected box; the list and rendered text stay.
        txtAddSelected.Text = ""
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Clipboard.SetText throws ArgumentNullException for an empty string, so Copy with nothing
        ' collected does nothing.
        If txtAddSelected.Text = "" Then Exit Sub
        Clipboard.SetText(txtAddSelected.Text)
    End Sub

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnMaximize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaximize.Click
        ' Toggles between normal and maximized and swaps the button image to match; a minimized
        ' window matches neither branch, so nothing happens.
        If Me.WindowState = FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Maximized
            btnMaximize.Image = My.Resources.arrow_in
        ElseIf Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            btnMaximize.Image = My.Resources.arrow_out
        End If

    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        ' Each click opens another modeless About window.
        Dim ab As New frmAbout
        ab.Show()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' The CanGoBack guard makes the button a no-op before any second page has loaded.
        If wb1.CanGoBack = True Then wb1.GoBack()
    End Sub

    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click
        ' The CanGoForward guard makes the button a no-op unless btnBack has been used.
        If wb1.CanGoForward = True Then wb1.GoForward()
    End Sub

    Private Sub wb1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb1.DocumentCompleted
        ' Shows the host of the page just loaded, so after a selection it names the search site's
        ' host.
        lblHost.Text = wb1.Url.Host
    End Sub
End Class
