''' <summary>
''' Prompts for a line of text in a skinned window and hands back the outcome through GetResults,
''' which the caller reads after the form closes. FormLoad sets the result to CLOSE. Confirming
''' through the select label or the key handler stores the trimmed text with SELECT_CLOSE. The
''' return label or Escape restores the constructor's default value with CLOSE. Any key press the
''' form handles, other than Escape, also copies the current trimmed text into the result, so a
''' window closed some other way keeps CLOSE but may carry that text.
''' </summary>
Public Class NoteInputBox

    ''' <summary>
    ''' This is a Structure, so GetResults returns a copy. Its fields hold Nothing and the enum's
    ''' default value until FormLoad runs.
    ''' </summary>
    Private _Results As MyResults
    Private _Title As String = Nothing
    Private _Value As String = Nothing
    Private _MyFont As New Font("Verdana", 14, FontStyle.Regular)

    Public Structure MyResults
        Dim ReturnValue As String
        Dim ReturnType As DLLObjects.MyReturnType
    End Structure

    Public ReadOnly Property GetResults() As MyResults
        Get
            Return _Results
        End Get
    End Property

    Public Sub New(ByVal Title As String, Optional ByVal DefaultValue As String = Nothing, Optional ByVal TextFont As Font = Nothing)
        Try
            InitializeComponent()
            _Title = Title
            _Value = DefaultValue

            If Not TextFont Is Nothing Then
                _MyFont = TextFont
            End If

        Catch ex As Exception : Exit Sub
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ApplySkin()
            lblTitle.Text = _Title
            txtNote.Text = _Value
            txtNote.Font = _MyFont
            ' Setting CLOSE here means a form closed without either label or shortcut still
            ' reports CLOSE.
            _Results.ReturnType = DLLObjects.MyReturnType.CLOSE
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : CloseForm(Nothing, Nothing)
            Case Keys.S And e.Modifiers = Keys.Control, Keys.Enter And e.Modifiers = Keys.Control : SaveAndCloseForm(Nothing, Nothing)
        End Select

        ' This runs after the Select. After a confirm, it writes the same trimmed text again.
        ' Escape is left out so the default restored by CloseForm is not overwritten.
        If e.KeyCode <> Keys.Escape Then _Results.ReturnValue = txtNote.Text.Trim
    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        ' Restores the constructor's DefaultValue, which is Nothing if none was given.
        _Results.ReturnValue = _Value
        _Results.ReturnType = DLLObjects.MyReturnType.CLOSE
        Me.Close()
    End Sub

    Private Sub SaveAndCloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        _Results.ReturnValue = txtNote.Text.Trim
        _Results.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE
        Me.Close()
    End Sub

End Class
