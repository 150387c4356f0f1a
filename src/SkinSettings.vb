' Lets a user view and edit a visual skin. LoadSkin reads twelve pipe-separated colors and five
' images from the SKIN20 folder under the application directory into the shared _MySkin structure,
' and the Load handler copies those values onto preview controls. Each click handler opens a color
' or image picker through SetColor or SetImage, shows the choice on its preview control and writes
' the same value into _MySkin. CreateNewSkin then writes _MySkin back out, in the same field
' order, to a NewSkin folder, with COLOR2HEX as the inverse of HEX2COLOR.
Imports System.IO
Public Class SkinSettings
    ''' <summary>
    ''' Holds the skin being edited. Assigning Nothing to a structure gives its default value, so
    ''' until LoadSkin runs every image is Nothing and every color is Color.Empty.
    ''' </summary>
    Private _MySkin As Skin = Nothing
    ''' <summary>
    ''' The twelve Color fields, in declaration order, are entries one to twelve of the
    ''' pipe-separated skin file. The five Image fields are stored as separate files, and each
    ''' image's Tag holds the extension it is saved under.
    ''' </summary>
    Public Structure Skin
        Public FormBackGroundImage As Image
        Public LogoImage As Image
        Public SplashImage As Image
        Public TitleColor As Color
        Public SubTitleColor As Color
        Public ButtonBackGroundImage As Image
        Public ButtonForeColor As Color
        Public GridHeaderBackGroundImage As Image
        Public GridHeaderForeColor As Color
        Public GridBackGroundColor As Color
        Public GridForeColor As Color
        Public GridSelectedBackGroundColor As Color
        Public GridSelectedForeColor As Color
        Public PanelBackGroundColor As Color
        Public TextLostFocusColor As Color
        Public TextGotFocusColor As Color
        Public TextNarrationColor As Color
    End Structure
    ''' <summary>
    ''' Fills _MySkin from SKIN20 under the application base directory. Any exception, such as a
    ''' missing file or a file with fewer than twelve entries, lands in the Catch, which overwrites
    ''' every field with fixed defaults.
    ''' </summary>
    Private Sub LoadSkin()
        Try
            Dim StrdataDir As String = System.AppDomain.CurrentDomain.BaseDirectory + "SKIN20" + IO.Path.DirectorySeparatorChar
            Dim SR As New System.IO.StreamReader(StrdataDir + "BRIMEZA.SKIN")
            ' The whole file is split on '|', giving one string per color, so
            ' "#FF0000|#00FF00|..." yields "#FF0000", "#00FF00" and so on; a trailing newline
            ' stays on the last entry until Trim removes it.
            Dim arrPropertiesArray() As String = SR.ReadToEnd().ToString().Split("|")
            ' A VB Collection is one-based, so the first color in the file is
            ' SkinPropertyCollection(1), which matches the indexes used below.
            Dim SkinPropertyCollection As New Collection
            SR.Close()
            For Each PropertyItem As String In arrPropertiesArray
                SkinPropertyCollection.Add(PropertyItem.Trim)
            Next
            ' Each image prefers a PNG and falls back to a JPG with the same base name; if neither
            ' exists, FromFile throws and the defaults apply. The Tag records which format was
            ' loaded so that CreateNewSkin saves it back under the same extension.
            If (IO.File.Exists(StrdataDir + "BG.PNG")) Then
                _MySkin.FormBackGroundImage = Bitmap.FromFile(StrdataDir + "BG.PNG")
                _MySkin.FormBackGroundImage.Tag = ".PNG"
            Else
                _MySkin.FormBackGroundImage = Bitmap.FromFile(StrdataDir + "BG.JPG")
                _MySkin.FormBackGroundImage.Tag = ".JPG"
            End If
            If (IO.File.Exists(StrdataDir + "LOGO.PNG")) Then
                _MySkin.LogoImage = Bitmap.FromFile(StrdataDir + "LOGO.PNG")
                _MySkin.LogoImage.Tag = ".PNG"
            Else
                _MySkin.LogoImage = Bitmap.FromFile(StrdataDir + "LOGO.JPG")
                _MySkin.LogoImage.Tag = ".JPG"
            End If
            If (IO.File.Exists(StrdataDir + "SPLASH.PNG")) Then
                _MySkin.SplashImage = Bitmap.FromFile(StrdataDir + "SPLASH.PNG")
                _MySkin.SplashImage.Tag = ".PNG"
            Else
                _MySkin.SplashImage = Bitmap.FromFile(StrdataDir + "SPLASH.JPG")
                _MySkin.SplashImage.Tag = ".JPG"
            End If
            ' An index past the number of entries in the file throws, which also sends the load
            ' into the defaults.
            _MySkin.TitleColor = HEX2COLOR(SkinPropertyCollection(1))
            _MySkin.SubTitleColor = HEX2COLOR(SkinPropertyCollection(2))
            If (IO.File.Exists(StrdataDir + "BUTTONBG.PNG")) Then
                _MySkin.ButtonBackGroundImage = Bitmap.FromFile(StrdataDir + "BUTTONBG.PNG")
                _MySkin.ButtonBackGroundImage.Tag = ".PNG"
            Else
                _MySkin.ButtonBackGroundImage = Bitmap.FromFile(StrdataDir + "BUTTONBG.JPG")
                _MySkin.ButtonBackGroundImage.Tag = ".JPG"
            End If
            _MySkin.ButtonForeColor = HEX2COLOR(SkinPropertyCollection(3))
            If (IO.File.Exists(StrdataDir + "CELLBG.PNG")) Then
                _MySkin.GridHeaderBackGroundImage = Bitmap.FromFile(StrdataDir + "CELLBG.PNG")
                _MySkin.GridHeaderBackGroundImage.Tag = ".PNG"
            Else
                _MySkin.GridHeaderBackGroundImage = Bitmap.FromFile(StrdataDir + "CELLBG.JPG")
                _MySkin.GridHeaderBackGroundImage.Tag = ".JPG"
            End If
            _MySkin.GridHeaderForeColor = HEX2COLOR(SkinPropertyCollection(4))
            _MySkin.GridBackGroundColor = HEX2COLOR(SkinPropertyCollection(5))
            _MySkin.GridForeColor = HEX2COLOR(SkinPropertyCollection(6))
            _MySkin.GridSelectedBackGroundColor = HEX2COLOR(SkinPropertyCollection(7))
            _MySkin.GridSelectedForeColor = HEX2COLOR(SkinPropertyCollection(8))
            _MySkin.PanelBackGroundColor = HEX2COLOR(SkinPropertyCollection(9))
            _MySkin.TextLostFocusColor = HEX2COLOR(SkinPropertyCollection(10))
            _MySkin.TextGotFocusColor = HEX2COLOR(SkinPropertyCollection(11))
            _MySkin.TextNarrationColor = HEX2COLOR(SkinPropertyCollection(12))
        Catch ex As Exception
            If _MySkin.FormBackGroundImage IsNot Nothing Then _MySkin.FormBackGroundImage.Dispose()
            If _MySkin.LogoImage IsNot Nothing Then _MySkin.LogoImage.Dispose()
            If _MySkin.SplashImage IsNot Nothing Then _MySkin.SplashImage.Dispose()
            _MySkin.FormBackGroundImage = Nothing
            _MySkin.LogoImage = Nothing
            _MySkin.SplashImage = Nothing
            _MySkin.TitleColor = Color.Black
            _MySkin.SubTitleColor = Color.Black
            _MySkin.ButtonBackGroundImage = Nothing
            _MySkin.ButtonForeColor = Color.Black
            _MySkin.GridHeaderBackGroundImage = Nothing
            _MySkin.GridHeaderForeColor = Color.Black
            _MySkin.GridBackGroundColor = Color.White
            _MySkin.GridForeColor = Color.Black
            _MySkin.GridSelectedBackGroundColor = Color.Blue
            _MySkin.GridSelectedForeColor = Color.White
            _MySkin.PanelBackGroundColor = Color.White
            _MySkin.TextLostFocusColor = Color.White
            _MySkin.TextGotFocusColor = Color.Yellow
            _MySkin.TextNarrationColor = Color.Yellow
        End Try
    End Sub
    ''' <summary>
    ''' Writes _MySkin to a NewSkin folder under the application directory, using the layout that
    ''' LoadSkin reads, then opens that folder in Explorer.
    ''' </summary>
    Private Sub CreateNewSkin()
        Try

            ' Colors are joined with '|' in the order LoadSkin indexes them, one to twelve. No
            ' separator follows the last color, so splitting the file gives exactly twelve
            ' entries.
            Dim _Builder As New System.Text.StringBuilder
            _Builder.Append(COLOR2HEX(_MySkin.TitleColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.SubTitleColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.ButtonForeColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.GridHeaderForeColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.GridBackGroundColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.GridForeColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.GridSelectedBackGroundColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.GridSelectedForeColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.PanelBackGroundColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.TextLostFocusColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.TextGotFocusColor) + "|")
            _Builder.Append(COLOR2HEX(_MySkin.TextNarrationColor))
            Dim StrdataDir As String = System.AppDomain.CurrentDomain.BaseDirectory + "NewSkin" + IO.Path.DirectorySeparatorChar
            ' Creates the output folder on first use so that the StreamWriter and the image saves
            ' below have a place to write.
            If Not Directory.Exists(StrdataDir) Then
                Directory.CreateDirectory(StrdataDir)
            End If
            Dim SkinFile As String = StrdataDir + "BRIMEZA.SKIN"
            Dim fi As FileInfo = New FileInfo(SkinFile)
            ' This StreamWriter constructor overwrites an existing skin file rather than appending
            ' to it.
            Dim sw As StreamWriter = New StreamWriter(SkinFile)
            sw.Write(_Builder.ToString())
            sw.Close()

            ' Images are saved only when set, and an image left Nothing produces no file. The
            ' uppercased Tag picks both the encoder and the extension: a Tag of ".jpg" from
            ' SetImage saves BG.JPG as JPEG, and any other Tag saves as PNG under "BG" plus that
            ' Tag.
            If (_MySkin.FormBackGroundImage IsNot Nothing) Then
                If (_MySkin.FormBackGroundImage.Tag.ToString.ToUpper = ".JPG") Then
                    _MySkin.FormBackGroundImage.Save(StrdataDir + "BG" + _MySkin.FormBackGroundImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Jpeg)
                Else
                    _MySkin.FormBackGroundImage.Save(StrdataDir + "BG" + _MySkin.FormBackGroundImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Png)
                End If
            End If

            ' Same rule as the background: the uppercased Tag chooses the JPEG or PNG encoder and
            ' forms the extension after "LOGO".
            If (_MySkin.LogoImage IsNot Nothing) Then
                If (_MySkin.LogoImage.Tag.ToString.ToUpper = ".JPG") Then
                    _MySkin.LogoImage.Save(StrdataDir + "LOGO" + _MySkin.LogoImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Jpeg)
                Else
                    _MySkin.LogoImage.Save(StrdataDir + "LOGO" + _MySkin.LogoImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Png)
                End If
            End If

            If (_MySkin.SplashImage IsNot Nothing) Then
                If (_MySkin.SplashImage.Tag.ToString.ToUpper = ".JPG") Then
                    _MySkin.SplashImage.Save(StrdataDir + "SPLASH" + _MySkin.SplashImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Jpeg)
                Else
                    _MySkin.SplashImage.Save(StrdataDir + "SPLASH" + _MySkin.SplashImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Png)
                End If
            End If

            ' The button background follows the same rule, with "BUTTONBG" as the base name that
            ' LoadSkin looks for.
            If (_MySkin.ButtonBackGroundImage IsNot Nothing) Then
                If (_MySkin.ButtonBackGroundImage.Tag.ToString.ToUpper = ".JPG") Then
                    _MySkin.ButtonBackGroundImage.Save(StrdataDir + "BUTTONBG" + _MySkin.ButtonBackGroundImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Jpeg)
                Else
                    _MySkin.ButtonBackGroundImage.Save(StrdataDir + "BUTTONBG" + _MySkin.ButtonBackGroundImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Png)
                End If
            End If

            ' The grid header image is saved as "CELLBG", the name LoadSkin reads it from.
            If (_MySkin.GridHeaderBackGroundImage IsNot Nothing) Then
                If (_MySkin.GridHeaderBackGroundImage.Tag.ToString.ToUpper = ".JPG") Then
                    _MySkin.GridHeaderBackGroundImage.Save(StrdataDir + "CELLBG" + _MySkin.GridHeaderBackGroundImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Jpeg)
                Else
                    _MySkin.GridHeaderBackGroundImage.Save(StrdataDir + "CELLBG" + _MySkin.GridHeaderBackGroundImage.Tag.ToString.ToUpper + "", Imaging.ImageFormat.Png)
                End If
            End If
            Beep()
            MessageBox.Show(("New Skin Created Successfully at " + (StrdataDir + "BRIMEZA.SKIN")), "RalbeVel Skin Designer", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' If Explorer cannot be started, the folder path is put on the clipboard instead, so
            ' the user can still find the output.
            Try
                System.Diagnostics.Process.Start("explorer.exe", StrdataDir)
            Catch ex As Exception
                Clipboard.Clear()
                Clipboard.SetText(StrdataDir)
            End Try
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Parses HTML color text such as "#1E90FF". The six-digit form carries no alpha, so the
    ''' resulting color is opaque.
    ''' </summary>
    Private Function HEX2COLOR(ByVal HexColor As String) As Color
        Return System.Drawing.ColorTranslator.FromHtml(HexColor)
    End Function
    ''' <summary>
    ''' Drops the alpha byte and keeps only red, green and blue. For example, Color.FromArgb(255,
    ''' 18, 52, 86) has ToArgb &amp;HFF123456, which formats as "0xFF123456", and its last six
    ''' characters give "#123456". X8 always produces eight digits, even for negative ToArgb values,
    ''' so the Substring start stays fixed.
    ''' </summary>
    Private Function COLOR2HEX(ByVal MyColor As Color) As String
        Dim MyHexColor As String = String.Format("0x{0:X8}", MyColor.ToArgb())
        Return "#" + MyHexColor.Substring(MyHexColor.Length - 6, 6)
    End Function
    ''' <summary>
    ''' Returns the color picked in the MyColor dialog. If the dialog is cancelled or throws, it
    ''' returns DefaultColor, so callers can assign the result without checking.
    ''' </summary>
    Private Function SetColor(ByVal DefaultColor As Color) As Color
        Dim _Return As Color = DefaultColor
        Try
            ' FullOpen shows the custom-color section as soon as the dialog opens.
            MyColor.FullOpen = True
            If (MyColor.ShowDialog = Windows.Forms.DialogResult.OK) Then
                _Return = MyColor.Color
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return _Return
    End Function
    ''' <summary>
    ''' Returns a newly loaded image, or DefaultImage when the dialog is cancelled. There is no Try
    ''' here, so a file that cannot be loaded raises its exception into the calling click handler.
    ''' </summary>
    Private Function SetImage(ByVal DefaultImage As Image) As Image
        Dim _Return As Image = DefaultImage
        OpenImage.Filter = "JPEG Files (*.jpg)|*.jpg|PNG Files (*.png)|*.png"
        If (OpenImage.ShowDialog = Windows.Forms.DialogResult.OK) Then
            _Return = Bitmap.FromFile(OpenImage.FileName)
            ' The Tag is the extension as it appears in the file name, such as ".jpg" or ".PNG",
            ' and CreateNewSkin uppercases it to choose the save format.
            _Return.Tag = Path.GetExtension(OpenImage.FileName)
        End If
        Return _Return
    End Function

#Region "Form Events"
    ''' <summary>
    ''' Loads the skin and mirrors each value onto its preview control. The click handlers below
    ''' seed their pickers from these controls, so the first picker opened starts from the loaded
    ''' value.
    ''' </summary>
    Private Sub SkinSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            LoadSkin()
            'Set Initial Values
            Me.BackgroundImage = _MySkin.FormBackGroundImage
            picSplash.BackgroundImage = _MySkin.SplashImage
            picLogo.BackgroundImage = _MySkin.LogoImage
            lblCellHeaderImage.Image = _MySkin.GridHeaderBackGroundImage
            lblCellHeaderImage.ForeColor = _MySkin.GridHeaderForeColor
            dgvSearchResult.BackColor = _MySkin.GridBackGroundColor
            lblGridBackColor.BackColor = _MySkin.GridBackGroundColor
            lblGridBackColor.ForeColor = _MySkin.GridForeColor
            lblGridHeaderForeColor.ForeColor = _MySkin.GridForeColor
            lblGridSelectedCellBackgroundColor.BackColor = _MySkin.GridSelectedBackGroundColor
            lblGridSelectedCellBackgroundColor.ForeColor = _MySkin.GridSelectedForeColor
            lblTitle.ForeColor = _MySkin.TitleColor
            lblMainSubTitle.ForeColor = _MySkin.SubTitleColor
            ' The splash panel shows the form background image as its backdrop.
            pnlSplash.BackgroundImage = _MySkin.FormBackGroundImage
            cmdSetButtonForeColor.ForeColor = _MySkin.ButtonForeColor
            cmdSetButtonForeColor.BackgroundImage = _MySkin.ButtonBackGroundImage
            lblTextboxGotFocus.BackColor = _MySkin.TextGotFocusColor
            lblTextBoxLostFocus.BackColor = _MySkin.TextLostFocusColor
            pnlPanelBackgroudColor.BackColor = _MySkin.PanelBackGroundColor
            lblNarrationBackColor.BackColor = _MySkin.TextNarrationColor
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Escape closes the form; the second case calls the same save as lblUpdate.
    ''' </summary>
    Private Sub KeyOperation(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case e.Modifiers = Keys.Control And Keys.S
                CreateNewSkin()
        End Select
    End Sub
    Private Sub CloseApplication(sender As Object, e As EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Saves whatever _MySkin currently holds as a new skin.
    ''' </summary>
    Private Sub lblUpdate_Click(sender As Object, e As EventArgs) Handles lblUpdate.Click
        CreateNewSkin()
    End Sub
    ''' <summary>
    ''' Every handler below follows one pattern: pick a value seeded from the preview control, show
    ''' it on that control, and store it in _MySkin so that CreateNewSkin writes what the user sees.
    ''' Cancelling the picker just reassigns the unchanged value.
    ''' </summary>
    Private Sub lblSetPanelColor_Click(sender As Object, e As EventArgs) Handles lblSetPanelColor.Click
        Dim _Color As Color = SetColor(pnlPanelBackgroudColor.BackColor)
        pnlPanelBackgroudColor.BackColor = _Color
        _MySkin.PanelBackGroundColor = _Color
    End Sub
    ''' <summary>
    ''' Image handlers put the same Image object in both the control and _MySkin, so the Tag that
    ''' SetImage set goes with it into CreateNewSkin.
    ''' </summary>
    Private Sub lblFormBackgroundImage_Click(sender As Object, e As EventArgs) Handles lblFormBackgroundImage.Click
        Dim _Image As Image = SetImage(Me.BackgroundImage)
        Me.BackgroundImage = _Image
        _MySkin.FormBackGroundImage = _Image
    End Sub
    Private Sub lblSetLogoImage_Click(sender As Object, e As EventArgs) Handles lblSetLogoImage.Click
        Dim _Image As Image = SetImage(picLogo.BackgroundImage)
        picLogo.BackgroundImage = _Image
        _MySkin.LogoImage = _Image
    End Sub
    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click
        Dim _Color As Color = SetColor(lblTitle.ForeColor)
        lblTitle.ForeColor = _Color
        _MySkin.TitleColor = _Color
    End Sub
    Private Sub lblMainSubTitle_Click(sender As Object, e As EventArgs) Handles lblMainSubTitle.Click
        Dim _Color As Color = SetColor(lblMainSubTitle.ForeColor)
        lblMainSubTitle.ForeColor = _Color
        _MySkin.SubTitleColor = _Color
    End Sub
    Private Sub lblSetSplashImage_Click(sender As Object, e As EventArgs) Handles lblSetSplashImage.Click
        Dim _Image As Image = SetImage(picSplash.BackgroundImage)
        picSplash.BackgroundImage = _Image
        _MySkin.SplashImage = _Image
    End Sub
    ''' <summary>
    ''' Refresh forces the label to repaint with the new image immediately.
    ''' </summary>
    Private Sub lblCellHeaderImage_Click(sender As Object, e As EventArgs) Handles lblCellHeaderImage.Click
        Dim _Image As Image = SetImage(lblCellHeaderImage.Image)
        _MySkin.GridHeaderBackGroundImage = _Image
        lblCellHeaderImage.Image = _MySkin.GridHeaderBackGroundImage
        lblCellHeaderImage.Refresh()
    End Sub
    ''' <summary>
    ''' The grid header text color is previewed on the header image label, where Load also applied
    ''' it.
    ''' </summary>
    Private Sub lblGridHeaderForeColor_Click(sender As Object, e As EventArgs) Handles lblGridHeaderForeColor.Click
        Dim _Color As Color = SetColor(lblCellHeaderImage.ForeColor)
        lblCellHeaderImage.ForeColor = _Color
        _MySkin.GridHeaderForeColor = _Color
    End Sub
    Private Sub lblTextboxGotFocus_Click(sender As Object, e As EventArgs) Handles lblTextboxGotFocus.Click
        Dim _Color As Color = SetColor(lblTextboxGotFocus.BackColor)
        lblTextboxGotFocus.BackColor = _Color
        _MySkin.TextGotFocusColor = _Color
    End Sub
    Private Sub lblTextBoxLostFocus_Click(sender As Object, e As EventArgs) Handles lblTextBoxLostFocus.Click
        Dim _Color As Color = SetColor(lblTextBoxLostFocus.BackColor)
        lblTextBoxLostFocus.BackColor = _Color
        _MySkin.TextLostFocusColor = _Color
    End Sub
    ''' <summary>
    ''' The grid back color is also applied to dgvSearchResult, so the sample grid shows it.
    ''' </summary>
    Private Sub lblGridBackColor_Click(sender As Object, e As EventArgs) Handles lblGridBackColor.Click
        Dim _Color As Color = SetColor(lblGridBackColor.BackColor)
        lblGridBackColor.BackColor = _Color
        dgvSearchResult.BackColor = _Color
        _MySkin.GridBackGroundColor = _Color
    End Sub
    ''' <summary>
    ''' The grid text color is previewed as lblGridBackColor's fore color, which is where Load
    ''' placed it.
    ''' </summary>
    Private Sub lblGridForeColor_Click(sender As Object, e As EventArgs) Handles lblGridForeColor.Click
        Dim _Color As Color = SetColor(lblGridBackColor.ForeColor)
        lblGridBackColor.ForeColor = _Color
        _MySkin.GridForeColor = _Color
    End Sub
    Private Sub lblGridSelectedCellBackgroundColor_Click(sender As Object, e As EventArgs) Handles lblGridSelectedCellBackgroundColor.Click
        Dim _Color As Color = SetColor(lblGridSelectedCellBackgroundColor.BackColor)
        lblGridSelectedCellBackgroundColor.BackColor = _Color
        _MySkin.GridSelectedBackGroundColor = _Color
    End Sub
    ''' <summary>
    ''' The selected-cell text color is previewed on the same label as the selected-cell background,
    ''' so the two show together.
    ''' </summary>
    Private Sub lblGridSelectedCellForeColor_Click(sender As Object, e As EventArgs) Handles lblGridSelectedCellForeColor.Click
        Dim _Color As Color = SetColor(lblGridSelectedCellBackgroundColor.ForeColor)
        lblGridSelectedCellBackgroundColor.ForeColor = _Color
        _MySkin.GridSelectedForeColor = _Color
    End Sub
    ''' <summary>
    ''' The button background image is chosen by clicking the sample button itself.
    ''' </summary>
    Private Sub cmdSetButtonForeColor_Click(sender As Object, e As EventArgs) Handles cmdSetButtonForeColor.Click
        Dim _Image As Image = SetImage(cmdSetButtonForeColor.BackgroundImage)
        cmdSetButtonForeColor.BackgroundImage = _Image
        _MySkin.ButtonBackGroundImage = _Image
    End Sub
    ''' <summary>
    ''' The button text color is previewed on the same sample button, over its background image.
    ''' </summary>
    Private Sub lblButtonForeColor_Click(sender As Object, e As EventArgs) Handles lblButtonForeColor.Click
        Dim _Color As Color = SetColor(cmdSetButtonForeColor.ForeColor)
        cmdSetButtonForeColor.ForeColor = _Color
        _MySkin.ButtonForeColor = _Color
    End Sub
    ''' <summary>
    ''' The narration color is previewed as a label back color, like the two text focus colors.
    ''' </summary>
    Private Sub lblNarrationBackColor_Click(sender As Object, e As EventArgs) Handles lblNarrationBackColor.Click
        Dim _Color As Color = SetColor(lblNarrationBackColor.BackColor)
        lblNarrationBackColor.BackColor = _Color
        _MySkin.TextNarrationColor = _Color
    End Sub
#End Region


End Class
