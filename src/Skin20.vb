' Loads a visual theme from the SKIN20 folder under the application's base directory and applies
' it to Windows Forms controls. The constructor first runs LoadSkin, which reads twelve
' pipe-separated colors from a .SKIN file plus five images, then InitFonts, which builds the
' fonts. Any failure in LoadSkin replaces the whole theme with fixed colors and no images. The
' Skin routines and SetHoverColor then copy these values onto the controls passed in. Every
' skinned control therefore shares the same Image and Font objects.
Imports System.IO
Public Class Skin20
#Region " ENUM "
    Public Enum FocusType As Integer
        GotFocus = 0
        LostFocus = 1
    End Enum
#End Region

#Region " STRUCTS "
    ''' <summary>
    ''' Image.FromFile keeps each image file locked until that image is disposed.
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
#End Region

#Region " ELEMENTS "
    Private _MySkin As Skin = Nothing

#End Region

#Region " BAG "
    ''' <summary>
    ''' Skin is a Structure, so this returns a copy. Changing a color on the result does not alter
    ''' what the Skin routines apply, although the images in the copy are the same shared objects.
    ''' </summary>
    Public ReadOnly Property MySkin() As Skin
        Get
            Return _MySkin
        End Get
    End Property
#End Region

#Region " SUB ENTITY "
    Public Structure MyFonts
        Public Available As Boolean
        Public Caption As Font
        Public FormTitle As Font
        Public FormSubTitle As Font
        Public CommandButton As Font
        Public Grid As Font
        Public GridCaption As Font
        Public TextInput As Font
        Public Container As Font
    End Structure

#End Region

#Region " ONE TIME ENTITY "
    Private _MyFonts As MyFonts = Nothing
    ''' <summary>
    ''' MyFonts is a Structure, so a single font cannot be changed through this property directly.
    ''' Read it, change the copy and assign the whole value back; later Skin calls then use the new
    ''' fonts.
    ''' </summary>
    Public Property Fonts() As MyFonts
        Get
            Return _MyFonts
        End Get
        Set(ByVal value As MyFonts)
            _MyFonts = value
        End Set
    End Property
    ''' <summary>
    ''' Available stays False unless all eight fonts are created. After a failure, fonts created
    ''' before the failing one remain assigned.
    ''' </summary>
    Private Sub InitFonts()
        _MyFonts.Available = False
        Try
            With _MyFonts
                .Caption = New Font("Arial", 11, FontStyle.Regular)
                .FormTitle = New Font("Verdana", 14, FontStyle.Regular)
                .FormSubTitle = New Font("Verdana", 10, FontStyle.Bold)
                .CommandButton = New Font("Tahoma", 8, FontStyle.Bold)
                .Grid = New Font("Arial", 11, FontStyle.Regular)
                .GridCaption = New Font("Tahoma", 8, FontStyle.Bold)
                .TextInput = New Font("Arial", 11, FontStyle.Regular)
                .Container = New Font("Arial", 11, FontStyle.Regular)
            End With
            _MyFonts.Available = True
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

#Region " PUBLIC "
    Public Sub New()
        Try
            LoadSkin()
            InitFonts()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

#Region " PRIVATES "
    Private Sub LoadSkin()
        Dim _SkinConfig() As String
        Dim _StringSkinConfig As Collection
        Dim _SkinDIR As String
        Dim sr As StreamReader
        Dim _Buff As String
        Try
            'READ SKIN CONFIG FROM SKIN20 BRIMEZA.SKIN
            _SkinDIR = AppDomain.CurrentDomain.BaseDirectory & "SKIN20" & Path.DirectorySeparatorChar
            sr = New StreamReader(_SkinDIR & "BRIMEZA.SKIN")
            ' Fields are trimmed, so spaces or line breaks around a value in the file are not
            ' passed to HEX2COLOR.
            _SkinConfig = sr.ReadToEnd.Split("|")
            ' Collection indexes from 1, so Item(1) is the first field in the file. For a file
            ' reading #000080|#404040|..., TitleColor becomes #000080. Fewer than twelve fields
            ' makes Item throw and triggers the fallback. Fields after the twelfth are ignored.
            _StringSkinConfig = New Collection
            sr.Close()

            'Put items into collection

            For Each _Buff In _SkinConfig
                _StringSkinConfig.Add(_Buff.Trim)
            Next

            'No Need to swap for BMP, SinceNet Images Read Everything
            'USE BG.PNG->.JPG->BLANK
            If File.Exists(_SkinDIR & "BG.PNG") Then
                _MySkin.FormBackGroundImage = Image.FromFile(_SkinDIR & "BG.PNG")
            Else
                _MySkin.FormBackGroundImage = Image.FromFile(_SkinDIR & "BG.JPG")
            End If
            'USE LOGO.PNG->.JPG->BLANK
            If File.Exists(_SkinDIR & "LOGO.PNG") Then
                _MySkin.LogoImage = Image.FromFile(_SkinDIR & "LOGO.PNG")
            Else
                _MySkin.LogoImage = Image.FromFile(_SkinDIR & "LOGO.JPG")
            End If
            'USE SPLASH.PNG->.JPG->BLANK
            If File.Exists(_SkinDIR & "SPLASH.PNG") Then
                _MySkin.SplashImage = Image.FromFile(_SkinDIR & "SPLASH.PNG")
            Else
                _MySkin.SplashImage = Image.FromFile(_SkinDIR & "SPLASH.JPG")
            End If
            'SCREEN TEXT COLOR
            _MySkin.TitleColor = HEX2COLOR(_StringSkinConfig.Item(1))
            _MySkin.SubTitleColor = HEX2COLOR(_StringSkinConfig.Item(2))

            'PLACE BUTTON COLOR
            'USE BUTTONBG.PNG->.JPG->BLANK
            If File.Exists(_SkinDIR & "BUTTONBG.PNG") Then
                _MySkin.ButtonBackGroundImage = Image.FromFile(_SkinDIR & "BUTTONBG.PNG")
            Else
                _MySkin.ButtonBackGroundImage = Image.FromFile(_SkinDIR & "BUTTONBG.JPG")
            End If
            _MySkin.ButtonForeColor = HEX2COLOR(_StringSkinConfig.Item(3))

            'GRID AND GRID HEADER COLORS
            'USE CELLBG.PNG->.JPG->BLANK
            If File.Exists(_SkinDIR & "CELLBG.PNG") Then
                _MySkin.GridHeaderBackGroundImage = Image.FromFile(_SkinDIR & "CELLBG.PNG")
            Else
                _MySkin.GridHeaderBackGroundImage = Image.FromFile(_SkinDIR & "CELLBG.JPG")
            End If
            _MySkin.GridHeaderForeColor = HEX2COLOR(_StringSkinConfig.Item(4))
            _MySkin.GridBackGroundColor = HEX2COLOR(_StringSkinConfig.Item(5))
            _MySkin.GridForeColor = HEX2COLOR(_StringSkinConfig.Item(6))
            _MySkin.GridSelectedBackGroundColor = HEX2COLOR(_StringSkinConfig.Item(7))
            _MySkin.GridSelectedForeColor = HEX2COLOR(_StringSkinConfig.Item(8))

            'PANEL COLOR
            _MySkin.PanelBackGroundColor = HEX2COLOR(_StringSkinConfig.Item(9))

            'TEXT BOX LOST AND GOT COLOR
            _MySkin.TextLostFocusColor = HEX2COLOR(_StringSkinConfig.Item(10))
            _MySkin.TextGotFocusColor = HEX2COLOR(_StringSkinConfig.Item(11))
            _MySkin.TextNarrationColor = HEX2COLOR(_StringSkinConfig.Item(12))
        Catch ex As Exception
            ' Loaded images are disposed first to release their files. Every image and color field
            ' is then overwritten, so the fallback does not keep any value read before the
            ' failure.
            RalbeVel20Functions.ShowError(Err)
            If _MySkin.FormBackGroundImage IsNot Nothing Then _MySkin.FormBackGroundImage.Dispose()
            If _MySkin.LogoImage IsNot Nothing Then _MySkin.LogoImage.Dispose()
            If _MySkin.SplashImage IsNot Nothing Then _MySkin.SplashImage.Dispose()
            If _MySkin.ButtonBackGroundImage IsNot Nothing Then _MySkin.ButtonBackGroundImage.Dispose()
            If _MySkin.GridHeaderBackGroundImage IsNot Nothing Then _MySkin.GridHeaderBackGroundImage.Dispose()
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
    ''' Reads the file through a read-only FileStream. Returns Nothing, after showing the error, if
    ''' the file cannot be opened or decoded.
    ''' </summary>
    Private Function LoadMyImage(ByVal ImageFileName As String) As Image
        Dim _Img As Bitmap = Nothing
        Dim _fs As FileStream
        Try
            _fs = New FileStream(ImageFileName, FileMode.Open, System.IO.FileAccess.Read)
            _Img = Image.FromStream(_fs)
            _fs.Close()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
        Return _Img
    End Function
    ''' <summary>
    ''' Any X in the text, in either case, means no color; for example, XXXXXX gives
    ''' Color.Transparent, and so does a value written as 0x.... Other text goes to
    ''' ColorTranslator.FromHtml, which accepts forms such as #RRGGBB or a known color name.
    ''' </summary>
    Private Function HEX2COLOR(ByVal HexColor As String) As Color
        If HexColor.ToUpper.Contains("X") Then
            Return Color.Transparent
        Else
            Return System.Drawing.ColorTranslator.FromHtml(HexColor)
        End If
    End Function
    ''' <summary>
    ''' Produces the #RRGGBB form that HEX2COLOR reads and drops alpha. For example, Color.Red has
    ''' ARGB FFFF0000, which formats as 0xFFFF0000, and its last six digits give #FF0000. X8 always
    ''' yields eight digits, so the last six are the red, green and blue bytes.
    ''' </summary>
    Private Function COLOR2HEX(ByVal MyColor As System.Drawing.Color) As String
        Dim _Buff As String
        _Buff = String.Format("0x{0:X8}", MyColor.ToArgb)
        Return "#" & _Buff.Substring(_Buff.Length - 6, 6)
    End Function
#End Region

#Region " SKINNING ROUTINES "
    ''' <summary>
    ''' Assigns the shared image itself, so disposing it through one form affects every form and
    ''' control that uses it.
    ''' </summary>
    Sub SkinSplash(ByRef FRM As Form)
        FRM.BackgroundImage = _MySkin.SplashImage
    End Sub
    Sub SkinForm(ByRef FRM As Form)
        FRM.BackgroundImage = _MySkin.FormBackGroundImage
    End Sub
    Sub SkinLogo(ByVal MyPictureBox As PictureBox)
        MyPictureBox.Image = _MySkin.LogoImage
    End Sub
    ''' <summary>
    ''' The color is set outside the Try, so an error there reaches the caller; only the font
    ''' assignment is caught. SkinSubTitle, SkinPanel, SkinButton, SkinCellHeader and SkinListView
    ''' follow the same pattern.
    ''' </summary>
    Sub SkinTitle(ByVal MyTitle As Label, Optional ByVal NewFont As Font = Nothing)
        MyTitle.ForeColor = _MySkin.TitleColor
        Try
            If NewFont Is Nothing Then
                MyTitle.Font = _MyFonts.FormTitle
            Else
                MyTitle.Font = NewFont
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try

    End Sub
    Sub SkinSubTitle(ByVal MySubTitle As Label, Optional ByVal NewFont As Font = Nothing)
        MySubTitle.ForeColor = _MySkin.SubTitleColor
        Try
            If NewFont Is Nothing Then
                MySubTitle.Font = _MyFonts.FormSubTitle
            Else
                MySubTitle.Font = NewFont
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try


    End Sub

    ''' <summary>
    ''' Child controls that do not set their own font inherit this panel's font through WinForms
    ''' ambient properties.
    ''' </summary>
    Sub SkinPanel(ByVal MyPanel As Panel, Optional ByVal NewFont As Font = Nothing)
        MyPanel.BackColor = _MySkin.PanelBackGroundColor
        Try
            If NewFont Is Nothing Then
                MyPanel.Font = _MyFonts.Container
            Else
                MyPanel.Font = NewFont
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try


    End Sub

    'Button is special we need to demand a reference

    Sub SkinButton(ByRef MyButton As Button, Optional ByVal NewFont As Font = Nothing)
        MyButton.BackgroundImage = _MySkin.ButtonBackGroundImage
        MyButton.ForeColor = _MySkin.ButtonForeColor
        Try
            If NewFont Is Nothing Then
                MyButton.Font = _MyFonts.CommandButton
            Else
                MyButton.Font = NewFont
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Uses Label.Image, which draws the header image at the label's ImageAlign position instead of
    ''' as a background.
    ''' </summary>
    Sub SkinCellHeader(ByVal MyCellHeader As Label, Optional ByVal NewFont As Font = Nothing)
        MyCellHeader.Image = _MySkin.GridHeaderBackGroundImage
        MyCellHeader.ForeColor = _MySkin.GridHeaderForeColor
        Try
            If NewFont Is Nothing Then
                MyCellHeader.Font = _MyFonts.GridCaption
            Else
                MyCellHeader.Font = NewFont
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try

    End Sub

    ''' <summary>
    ''' Colors are applied before the font. The inner Try reports a font failure with the method
    ''' name through ShowMessage, and the colors already applied stay in place.
    ''' </summary>
    Sub SkinGrid(ByRef dgvDatagrid As DataGridView, Optional ByVal NewFont As Font = Nothing)
        Try
            dgvDatagrid.BackgroundColor = _MySkin.GridBackGroundColor
            dgvDatagrid.DefaultCellStyle.BackColor = _MySkin.GridBackGroundColor
            dgvDatagrid.DefaultCellStyle.SelectionBackColor = _MySkin.GridSelectedBackGroundColor
            dgvDatagrid.DefaultCellStyle.SelectionForeColor = _MySkin.GridSelectedForeColor
            Try
                If NewFont Is Nothing Then
                    dgvDatagrid.Font = _MyFonts.Grid
                Else
                    dgvDatagrid.Font = NewFont
                End If
            Catch ex As Exception
                RalbeVel20Functions.ShowMessage(RalbeVel20Functions.MessageIconType.ErrorMessage, "Skin20.SkinGrid: " & Err.Description, "RalbeVel Skin 2.0", True, False)
            End Try
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try

    End Sub

    Sub SkinListView(ByVal MyListView As ListView, Optional ByVal NewFont As Font = Nothing)
        MyListView.BackColor = _MySkin.GridBackGroundColor
        Try
            If NewFont Is Nothing Then
                MyListView.Font = _MyFonts.Grid
            Else
                MyListView.Font = NewFont
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try


    End Sub
#End Region

#Region " FOCUS COLORS & EVENT SUB "
    ''' <summary>
    ''' Declared without a type, so it returns an Object holding a Color. Callers need CType to
    ''' Color when Option Strict is on.
    ''' </summary>
    ReadOnly Property GotFocusColor()
        Get
            Return _MySkin.TextGotFocusColor
        End Get
    End Property
    ReadOnly Property LostFocusColor()
        Get
            Return _MySkin.TextLostFocusColor
        End Get
    End Property
    ReadOnly Property NarrationColor()
        Get
            Return _MySkin.TextNarrationColor
        End Get
    End Property

    ''' <summary>
    ''' Takes the sender as Object so a TextBox focus handler can pass its own sender straight in. A
    ''' sender that is not a TextBox fails the cast and is shown as an error. Any FocusType other
    ''' than GotFocus applies the lost-focus color.
    ''' </summary>
    Sub SetHoverColor(ByVal sender As Object, Optional ByVal _FocusType As Skin20.FocusType = Skin20.FocusType.GotFocus)
        Dim _TextBox As TextBox
        Try
            _TextBox = CType(sender, TextBox)
            If _FocusType = Skin20.FocusType.GotFocus Then
                _TextBox.BackColor = _MySkin.TextGotFocusColor
            Else
                _TextBox.BackColor = _MySkin.TextLostFocusColor
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub
#End Region

End Class
