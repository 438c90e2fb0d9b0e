Public NotInheritable Class FormSplash

    ''' <summary>
    ''' Shows the loading step on the splash that MyApplication put up; frmViewer_Load holds the UI
    ''' thread, so Status lets the splash paint. With no splash shown it does nothing.
    ''' </summary>
    Public Shared Sub Status(ByVal sText As String)
        Dim pSplash As FormSplash = TryCast(My.Application.SplashScreen, FormSplash)
        If pSplash Is Nothing Then Exit Sub

        ' The .NET Framework runs the splash on a thread of its own; Mono runs it on the main one.
        If pSplash.InvokeRequired Then
            pSplash.Invoke(New Action(Of String)(AddressOf pSplash.ShowStatus), sText)
        Else
            pSplash.ShowStatus(sText)
        End If
    End Sub

    Private Sub ShowStatus(ByVal sText As String)
        lblStatus.Text = sText
        Application.DoEvents()
    End Sub

End Class
