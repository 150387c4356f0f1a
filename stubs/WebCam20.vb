' Stand-in for the webcam device class WebCam20 that the WebCam form calls: no camera can be had
' here, so Connect puts a generated frame (the time, drawn on a plain background) in the picture box,
' and GetImage and Save work on that frame.
Public Class WebCam20
    Implements IDisposable
    Public MyPictureBox As PictureBox
    Private _Frame As Bitmap

    Public Sub Connect()
        _Frame = New Bitmap(Math.Max(MyPictureBox.Width, 1), Math.Max(MyPictureBox.Height, 1))
        Using Canvas As Graphics = Graphics.FromImage(_Frame)
            Canvas.Clear(Color.DimGray)
            Canvas.DrawString(Format(Now, "dd MMM yyyy HH:mm:ss"), SystemFonts.DefaultFont, Brushes.White, 4, 4)
        End Using
        MyPictureBox.Image = _Frame
    End Sub

    Public Function GetImage() As Image
        Return CType(_Frame.Clone, Image)
    End Function

    Public Sub Save(ByVal FileName As String)
        _Frame.Save(FileName, Imaging.ImageFormat.Jpeg)
    End Sub

    Public Sub Disconnect()
        MyPictureBox.Image = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If _Frame IsNot Nothing Then _Frame.Dispose()
    End Sub
End Class
