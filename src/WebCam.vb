''' <summary>
''' Shows a live webcam preview in pbWebCam and captures one still image, either at once or after a
''' countdown. Loading the form connects a WebCam20 bound to the picture box. A click, the Enter key
''' or the end of the countdown leads to ClickPhoto, which stores the frame, saves it to _FileName
''' if one was given, releases the camera and closes the form. Callers read the frame through
''' GetImage after the form closes; it stays Nothing if the form closed without a capture.
''' </summary>
Public Class WebCam
    Private MyWebCam As New WebCam20
    ''' <summary>
    ''' ClickCounter starts at 4, so the button shows 3, 2 and 1 on successive timer ticks, and the
    ''' capture happens on the fourth tick.
    ''' </summary>
    Private _Image As Image : Private _FileName As String = Nothing : Private _ClickTimer As Boolean = False : Private ClickCounter As Int32 = 4

    Public Sub New(Optional ByVal FileName As String = Nothing, Optional ByVal ClickTimer As Boolean = True)
        InitializeComponent()
        Me._FileName = FileName
        Me._ClickTimer = ClickTimer
    End Sub

    Public ReadOnly Property GetImage() As Image
        Get
            Return _Image
        End Get
    End Property

    Private Sub WebCam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyWebCam = New WebCam20
        MyWebCam.MyPictureBox = Me.pbWebCam
        MyWebCam.Connect()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub CaptureImage(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbWebCam.Click, cmdCapture.Click
        ' With the countdown option, a click only starts tmrClick, and tmrClick_Tick does the
        ' capture.
        If _ClickTimer = True Then
            Me.tmrClick.Enabled = True
        Else
            Call ClickPhoto()
        End If
    End Sub

    Private Sub WebCam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Enter
                ' Enter goes through the click handler, so it also follows the countdown option.
                Call CaptureImage(Nothing, Nothing)
        End Select
    End Sub

    Private Sub WebCam_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.tmrClick.Enabled = False
            ' This check is needed because ClickPhoto may already have disconnected MyWebCam and
            ' set it to Nothing before closing the form.
            If MyWebCam IsNot Nothing Then MyWebCam.Disconnect() : MyWebCam.Dispose() : MyWebCam = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tmrClick_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClick.Tick
        Try
            ClickCounter -= 1
            If ClickCounter > 0 Then
                Me.cmdCapture.Text = CStr(ClickCounter)
                Application.DoEvents()
            Else
                Me.cmdCapture.Text = Nothing
                Application.DoEvents()
                Me.tmrClick.Enabled = False
                ' The counter is reset so that a later countdown starts again from 4.
                ClickCounter = 4
                Call ClickPhoto()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ClickPhoto()
        Try
            _Image = MyWebCam.GetImage
            ' A file is written only when a name was passed to the constructor, and _Image holds
            ' the frame either way.
            If _FileName <> Nothing Then MyWebCam.Save(_FileName)
            ' The camera is released before Close, so FormClosed finds MyWebCam is Nothing and
            ' skips a second disconnect.
            MyWebCam.Disconnect() : MyWebCam.Dispose() : MyWebCam = Nothing
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
End Class
