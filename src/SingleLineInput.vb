' Shows a small dialog that asks for one line of text. The constructor stores the title, default
' text and length limit, and the Load handler copies them into the controls. OK or Enter saves the
' trimmed text and closes the form, while Escape saves the unchanged default. Callers read the
' outcome from GetResult once the form has closed. Each step reports its errors through ShowError
' instead of raising them.
Option Explicit On
Public Class SingleLineInput
    ''' <summary>
    ''' Stays Nothing if the form closes any other way than OK, Enter or Escape.
    ''' </summary>
    Private _Results As String = Nothing
    Public ReadOnly Property GetResult() As String
        Get
            Return _Results
        End Get
    End Property

#Region "Dia Init"
    Private _Title As String = Nothing
    Private _Value As String = Nothing
    Private _MaxInputLength As Long
    Public Sub New(ByVal Title As String, Optional ByVal DefaultValue As String = Nothing, Optional ByVal MaxInputLength As Integer = 50)
        Try
            InitializeComponent()
            ApplySkin()
            _Title = Title
            _Value = DefaultValue
            _MaxInputLength = MaxInputLength
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub SingleLineInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Text = _Title
            Me.lblTitle.Text = _Title
            Me.txtInput.Text = _Value
            ' The limit is 50 unless the caller passes another value.
            Me.txtInput.MaxLength = _MaxInputLength
            Me.txtInput.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinPanel(pnlMain, Nothing)
            Skin.SkinTitle(lblTitle, Nothing)
            Skin.SkinButton(cmdOK, Nothing)
            txtInput.BackColor = Skin.MySkin.PanelBackGroundColor
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Controles"
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            ' Trimming turns "  abc " into "abc", and whitespace-only input gives an empty string
            ' rather than Nothing.
            _Results = Me.txtInput.Text.Trim
            Me.Close()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Return
                    ' Enter reuses the OK path, so it gets the same trimming and closing.
                    cmdOK_Click(Nothing, Nothing)
                Case Keys.Escape
                    ' Escape returns the constructor's default, so a caller cannot tell a cancel
                    ' from an accepted, unedited default.
                    _Results = _Value
                    Me.Close()
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

#End Region

End Class
