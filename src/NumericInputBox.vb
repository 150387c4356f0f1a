''' <summary>
''' The NoteInputBox for a number: keys other than digits, the decimal point and the minus sign
''' are refused.
''' </summary>
Public Class NumericInputBox
    Inherits NoteInputBox

    Public Sub New(ByVal Title As String, Optional ByVal DefaultValue As String = Nothing, Optional ByVal TextFont As Font = Nothing)
        MyBase.New(Title, DefaultValue, TextFont)
    End Sub

    Private Sub AcceptNumber(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNote.KeyPress
        e.Handled = Not (Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "." OrElse e.KeyChar = "-")
    End Sub
End Class
