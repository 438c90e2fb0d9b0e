Imports System.Reflection
Imports APIViewer12.BELTARIA
Imports Xunit

''' <summary>
''' Each test opens frmViewer on its own small API files and drives it through its controls.
''' </summary>
Public Class ViewerTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own viewer, fed by the
    ''' four files the constructor writes.
    ''' </summary>
    Private pForm As New frmViewer

    Public Sub New()
        ' The files feed constants, declares, subs and types in that order, and Show runs the
        ' loading that fills FileHandling's stores.
        pForm.strFile1 = WriteLines("Const MAX_PATH = 260", "Const WM_CLOSE = &H10")
        pForm.strFile2 = WriteLines("Declare Function GetTickCount Lib ""kernel32"" () As Long", "Declare Function GetWindowRect Lib ""user32"" (ByVal hwnd As Long, lpRect As RECT) As Long")
        pForm.strFile3 = WriteLines("Declare Sub Sleep Lib ""kernel32"" (ByVal dwMilliseconds As Long)")
        pForm.strFile4 = WriteLines("Type POINTAPI", "    x As Long", "    y As Long", "End Type")
        pForm.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the form keeps it out of Application.OpenForms, which the message and About
        ' tests search.
        pForm.Close()
    End Sub

    Private Function ListedNames() As String()
        Return pForm.lstItems.Items.Cast(Of String)().ToArray()
    End Function

    ' Raises Click as a mouse click does; a ListBox has no PerformClick.
    Private Sub RaiseClick(ByVal pControl As Control)
        ' OnClick is protected, so it is found through reflection on Control and invoked on the
        ' given control with empty event arguments.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pControl, New Object() {EventArgs.Empty})
    End Sub

    ' Chooses the category, then clicks the name as a user does.
    Private Sub ShowItem(ByVal sCategory As String, ByVal sName As String)
        ' Choosing the category refills the list, so it must come before selecting the name, which
        ' has to be one of that category's entries.
        pForm.cmbAPI.SelectedItem = sCategory
        pForm.lstItems.SelectedItem = sName
        RaiseClick(pForm.lstItems)
    End Sub

    ' Clicks the button and closes the message box it opens; returns the box's caption.
    Private Function ClickThroughMessage(ByVal pButton As Button) As String
        Dim sCaption As String = Nothing
        ' While the box is modal, PerformClick blocks inside the box's message loop, where this
        ' timer still ticks, finds a form other than the viewer, records its caption and closes
        ' it. If no box opens, PerformClick returns first and the caption stays Nothing.
        Dim pTimer As New Timer With {.Interval = 200}
        AddHandler pTimer.Tick, Sub()
                                    Dim pBox As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot pForm)
                                    If pBox Is Nothing Then Exit Sub
                                    sCaption = pBox.Text
                                    pBox.Close()
                                End Sub
        pTimer.Start()
        pButton.PerformClick()
        pTimer.Dispose()
        Return sCaption
    End Function

    <Fact>
    Public Sub StartLoadsAllFourFilesAndListsConstants()
        ' These counts match the lines written in the constructor and are read right after Show,
        ' so loading has finished by then.
        Assert.Equal(2, FileHandling.Constants.Count)
        Assert.Equal(2, FileHandling.Declares.Count)
        Assert.Equal(1, FileHandling.Subs.Count)
        Assert.Equal(1, FileHandling.Types.Count)

        pForm.cmbAPI.SelectedItem = "Constants"
        Assert.Equal({"MAX_PATH", "WM_CLOSE"}, ListedNames())
    End Sub

    <Fact>
    Public Sub ChoosingACategoryReplacesTheList()
        pForm.cmbAPI.SelectedItem = "Declares"
        Assert.Equal({"GetTickCount", "GetWindowRect"}, ListedNames())
        pForm.cmbAPI.SelectedItem = "Subs"
        Assert.Equal({"Sleep"}, ListedNames())
        pForm.cmbAPI.SelectedItem = "Types"
        Assert.Equal({"POINTAPI"}, ListedNames())
    End Sub

    <Fact>
    Public Sub SearchSelectsTheFirstMatchAndNoMatchClears()
        pForm.cmbAPI.SelectedItem = "Declares"
        ' Typing selects the first listed name that matches: GetTickCount doesn't match GetW, so
        ' GetWindowRect is chosen, and with no match the selection becomes -1.
        pForm.txtSearch.Text = "GetW"
        Assert.Equal("GetWindowRect", pForm.lstItems.SelectedItem)
        pForm.txtSearch.Text = "Find"
        Assert.Equal(-1, pForm.lstItems.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ClickingANameShowsItInTheChosenLanguageAndScope()
        ShowItem("Constants", "MAX_PATH")
        ' By default the Basic form is shown, with Public in place of the ^^SCOPE^^ placeholder.
        Assert.Equal("Public Const MAX_PATH = 260", pForm.txtSelectedItems.Text)

        pForm.rbCS.Checked = True
        pForm.rbPrivate.Checked = True
        ShowItem("Constants", "WM_CLOSE")
        ' In C# the scope word is lower case, and the &H10 literal is carried over as written.
        Assert.Equal("private const int WM_CLOSE = &H10;", pForm.txtSelectedItems.Text)
    End Sub

    <Fact>
    Public Sub SwitchingLanguageRewritesTheShownDeclaration()
        ShowItem("Subs", "Sleep")
        ' Changing the language rewrites the item already shown without another click on its name,
        ' and the C# form adds .dll to kernel32 and declares void.
        pForm.rbCS.Checked = True
        Assert.Equal("[DllImport(""kernel32.dll"")]" & vbCrLf & "public  static extern void  Sleep(int  dwMilliseconds);" & vbCrLf, pForm.txtSelectedItems.Text)
        pForm.rbVB.Checked = True
        Assert.Equal("Public Declare Sub Sleep Lib ""kernel32"" (ByVal dwMilliseconds As Integer)", pForm.txtSelectedItems.Text)
    End Sub

    <Fact>
    Public Sub SwitchingScopeRewritesTheScopeWords()
        ShowItem("Types", "POINTAPI")
        ' Private replaces Public throughout the shown Type and keeps the two spaces that follow
        ' the placeholder in the stored form.
        pForm.rbPrivate.Checked = True
        Assert.Contains("Private  Structure POINTAPI", pForm.txtSelectedItems.Text)
        Assert.DoesNotContain("Public", pForm.txtSelectedItems.Text)

        pForm.rbCS.Checked = True
        pForm.rbPublic.Checked = True
        Assert.Contains("public  struct POINTAPI", pForm.txtSelectedItems.Text)
        Assert.DoesNotContain("private", pForm.txtSelectedItems.Text)
    End Sub

    <Fact>
    Public Sub AddAppendsOnceAndRefusesTheSameAgain()
        ShowItem("Constants", "MAX_PATH")
        ' Add appends the shown text and two line breaks to the collected text, then clears the
        ' shown text.
        pForm.btnAdd.PerformClick()
        Dim sCollected As String = "Public Const MAX_PATH = 260" & vbNewLine & vbNewLine
        Assert.Equal(sCollected, pForm.txtAddSelected.Text)
        Assert.Equal("", pForm.txtSelectedItems.Text)

        ' Add with nothing shown adds nothing and says nothing.
        Assert.Null(ClickThroughMessage(pForm.btnAdd))
        Assert.Equal(sCollected, pForm.txtAddSelected.Text)

        ShowItem("Constants", "MAX_PATH")
        ' Adding text that is already collected opens a box captioned Oops! and leaves the
        ' collected text unchanged.
        Assert.Equal("Oops!", ClickThroughMessage(pForm.btnAdd))
        Assert.Equal(sCollected, pForm.txtAddSelected.Text)
    End Sub

    <Fact>
    Public Sub CopyPutsTheCollectedTextOnTheClipboard()
        ' With nothing collected Copy does nothing.
        pForm.btnCopy.PerformClick()

        ShowItem("Constants", "WM_CLOSE")
        pForm.btnAdd.PerformClick()
        pForm.btnCopy.PerformClick()
        ' Copy puts exactly the collected text on the clipboard, trailing line breaks included.
        Assert.Equal(pForm.txtAddSelected.Text, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheCollectedText()
        ShowItem("Constants", "WM_CLOSE")
        pForm.btnAdd.PerformClick()
        pForm.btnClear.PerformClick()
        Assert.Equal("", pForm.txtAddSelected.Text)
    End Sub

    ' Lets the window manager answer a change of window state.
    Private Sub Settle()
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
    End Sub

    <Fact>
    Public Sub MaximizeSwapsItsImageAndRestoreSwapsItBack()
        ' A form not yet shown: Mono on 64-bit reads a shown maximized window back as Normal.
        Using pViewer As New frmViewer
            ' NotSame compares references, so each click only has to put a different Image object
            ' on the button.
            Dim pRestored As Image = pViewer.btnMaximize.Image
            RaiseClick(pViewer.btnMaximize)
            Assert.Equal(FormWindowState.Maximized, pViewer.WindowState)
            Dim pMaximized As Image = pViewer.btnMaximize.Image
            Assert.NotSame(pRestored, pMaximized)

            RaiseClick(pViewer.btnMaximize)
            Assert.Equal(FormWindowState.Normal, pViewer.WindowState)
            Assert.NotSame(pMaximized, pViewer.btnMaximize.Image)

            RaiseClick(pViewer.btnMinimize)
            Assert.Equal(FormWindowState.Minimized, pViewer.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub AboutButtonOpensTheAboutBox()
        ' PerformClick returns with the About box open, so the box is shown modeless; Single
        ' requires exactly one of them.
        pForm.btnAbout.PerformClick()
        Dim pAbout As frmAbout = Application.OpenForms.OfType(Of frmAbout)().Single()
        Assert.Equal("APIViewer12", pAbout.lblTitle.Text)
        pAbout.btnOK.PerformClick()
        ' Closing a modeless form disposes it, so IsDisposed confirms that OK closed the box.
        Assert.True(pAbout.IsDisposed)
    End Sub

End Class
