Public Class Waiting
    Private sMessageString As String = Nothing
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public WriteOnly Property SetMessage() As String
        Set(ByVal value As String)
            sMessageString = value
            Me.lblMessage.Text = sMessageString
            ' DoEvents repaints the label right away, so the new text shows while the caller keeps
            ' the UI thread busy.
            Application.DoEvents()
        End Set
    End Property

End Class
