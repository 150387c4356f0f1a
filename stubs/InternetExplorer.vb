' Stand-in for the Internet Explorer COM objects that Print40 prints HTML with (SHDocVw and
' mshtml.IHTMLDocument2). There is no browser or Windows printer here: the document written to the
' page is kept, print preview writes it to PrintPreview.html and print to Print.html, both in the
' program's folder.
Namespace SHDocVw
    Public Enum OLECMDID
        OLECMDID_PRINT = 6
        OLECMDID_PRINTPREVIEW = 7
    End Enum

    Public Enum OLECMDEXECOPT
        OLECMDEXECOPT_DODEFAULT = 0
        OLECMDEXECOPT_DONTPROMPTUSER = 2
    End Enum

    Public Enum tagREADYSTATE
        READYSTATE_COMPLETE = 4
    End Enum

    Public Class InternetExplorer
        Public ReadOnly Document As New mshtml.HTMLDocument
        Public ReadOnly Busy As Boolean = False
        Public ReadOnly ReadyState As tagREADYSTATE = tagREADYSTATE.READYSTATE_COMPLETE

        Public Sub Navigate(ByVal URL As String, ByRef Flags As Object, ByRef TargetFrameName As Object, ByRef PostData As Object, ByRef Headers As Object)
            Document.clear()
        End Sub

        Public Sub ExecWB(ByVal CommandID As OLECMDID, ByVal CommandOption As OLECMDEXECOPT, ByRef InputValue As Object, ByRef OutputValue As Object)
            Dim FileName As String = If(CommandID = OLECMDID.OLECMDID_PRINTPREVIEW, "PrintPreview.html", "Print.html")
            IO.File.WriteAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, FileName), Document.Text)
        End Sub

        Public Sub Quit()
        End Sub
    End Class

    Public Class InternetExplorerClass
        Inherits InternetExplorer
    End Class
End Namespace

Namespace mshtml
    Public Interface IHTMLDocument2
        Sub clear()
        Sub writeln(ByVal Text As Object)
        Sub close()
    End Interface

    Public Class HTMLDocument
        Implements IHTMLDocument2
        Private ReadOnly _Text As New Text.StringBuilder

        Public ReadOnly Property Text As String
            Get
                Return _Text.ToString
            End Get
        End Property

        Public Sub clear() Implements IHTMLDocument2.clear
            _Text.Clear()
        End Sub

        Public Sub writeln(ByVal Text As Object) Implements IHTMLDocument2.writeln
            _Text.AppendLine(CStr(Text))
        End Sub

        Public Sub close() Implements IHTMLDocument2.close
        End Sub
    End Class
End Namespace
