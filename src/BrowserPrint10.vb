Imports System.Drawing.Printing
Imports System.Threading

Public Class BrowserPrint10
    Private frmPrint As Form
    Private _HTMLPrint As WebBrowser
    ''' <summary>
    ''' Starts signalled. It is set again once each print attempt ends, including when loading
    ''' fails.
    ''' </summary>
    Private ThreadPrint As New System.Threading.AutoResetEvent(True)

    Public Sub New()
        Try
            frmPrint = New Form
            frmPrint.Width = Screen.PrimaryScreen.WorkingArea.Width
            frmPrint.Height = Screen.PrimaryScreen.WorkingArea.Height
            frmPrint.StartPosition = FormStartPosition.CenterScreen
            frmPrint.Controls.Add(_HTMLPrint)
            frmPrint.Show()
            ' Show followed by Hide creates the form's window while leaving it invisible.
            frmPrint.Hide()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private _DryRun As Boolean = False
    Private _PriviewMode As Boolean = False

    Public Sub Print(ByVal RowString As String, Optional ByVal Priview As Boolean = False)
        _PriviewMode = Priview
        Try
            'Clear all previous html design if any
            _HTMLPrint = New WebBrowser()
            AddHandler _HTMLPrint.DocumentCompleted, AddressOf HTMLPreviewDocumentCompleted
            _HTMLPrint.DocumentText = RowString
        Catch ex As Exception
            ShowError(Err)
            ThreadPrint.Set()
        End Try
    End Sub

    Private Sub DoDryRun()
        ' The next DocumentCompleted only signals and clears this flag; nothing is printed.
        _DryRun = True
        _HTMLPrint.Url = New Uri("about:blank")
    End Sub

    Private Sub HTMLPreviewDocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        Try
            If _DryRun = True Then
                _DryRun = False
                ThreadPrint.Set()
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            If _PriviewMode = True Then
                CType(sender, WebBrowser).ShowPrintPreviewDialog()
            Else
                'ShowPrintDialog bug: in some PC print dialog box gets repeated for unlimited time.
                'Check is added to make sure that the document is completly loaded.
                'This fix doesnt guarantee that bug will not be repeated
                'Do not mulfunction befor logics writen below, if removed application may opens multiple print dialog box
                'DO NOT REMOVE THIS CODE
                Dim _WebBrowser As WebBrowser = CType(sender, WebBrowser)
                Dim q As Double = _WebBrowser.DocumentText.Length
                ' Documents of 20 characters or fewer are not printed. Disposing the browser right
                ' after means each instance prints at most once. The preview path does not dispose
                ' it.
                If q > 20 Then _WebBrowser.Print()
                q = 0
                sender.Dispose()
                _WebBrowser = Nothing
            End If
        Catch ex As Exception
        Finally
            ' Always signals, even when printing or preview throws.
            ThreadPrint.Set()
        End Try
    End Sub
End Class
