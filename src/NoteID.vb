''' <summary>
''' Shows and edits the note text stored under one key in a skinned window. On load it applies the
''' skin, shows the title, sets the font and fills the text box from a Notes10 built with the key
''' given to the constructor. Confirming through the select label or the key handler deletes the
''' note when the box is empty or blank; otherwise it writes the trimmed text back through a fresh
''' Notes10 and closes. Escape or the return label closes without saving. Errors go to
''' RalbeVel20Functions.ShowError and leave the form open.
''' </summary>
Public Class NoteID

    Private objNote As Notes10
    Private _KeyID As String = Nothing
    Private _Title As String = Nothing
    ''' <summary>
    ''' Used for the text box unless the constructor receives a non-Nothing TextFont.
    ''' </summary>
    Private _MyFont As New Font("Verdana", 14, FontStyle.Regular)

    Public Sub New(ByVal KeyID As String, ByVal Title As String, Optional ByVal TextFont As Font = Nothing)
        Try
            InitializeComponent()
            _KeyID = KeyID
            _Title = Title

            If Not TextFont Is Nothing Then
                _MyFont = TextFont
            End If

        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub NoteID_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ApplySkin()
            objNote = New Notes10("")
            lblTitle.Text = _Title
            txtNote.Font = _MyFont
            LoadNote()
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
            Case Keys.S And e.Modifiers = Keys.Control : SaveAndCloseForm(Nothing, Nothing)
        End Select
    End Sub

    Private Sub SaveAndCloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        ' In VB, comparing a string to Nothing is the same as comparing it to an empty string, so
        ' a box holding only spaces counts as empty and deletes the note instead of saving blanks.
        If txtNote.Text.Trim = Nothing Then
            ' Runs on the objNote that LoadNote built from _KeyID.
            objNote.Delete(_KeyID)
            Me.Close()
        Else
            UpdateNote()
        End If
    End Sub

#Region "DATABASE"

    Private Sub UpdateNote()
        Try
            objNote = New Notes10(_KeyID)
            objNote.ReferenceAutoID = _KeyID
            objNote.NoteText = txtNote.Text.Trim
            objNote.Update()
            ' Close runs only after Update returns; if Update throws, the catch shows the error
            ' and the form stays open with the edits still in the box.
            Me.Close()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub LoadNote()
        Try
            objNote = New Notes10(_KeyID)
            txtNote.Text = objNote.NoteText
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

#End Region

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        Me.Close()
    End Sub

End Class
