Imports System.Data.OleDb

''' <summary>
''' The change history of one record: the ST_Log rows that UpdateAccessLog wrote for it, newest
''' first, each with the user and the machine of the login session that made the change.
''' </summary>
Public Class AccessLog
    Private _ReferenceAutoID As String

    Public Sub New(ByVal ReferenceAutoID As String)
        InitializeComponent()
        _ReferenceAutoID = ReferenceAutoID
        ApplySkin()
    End Sub

    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinLogo(picLogo)
            Skin.SkinTitle(lblTitle)
            Skin.SkinPanel(pnlMain)
            Skin.SkinGrid(dgvLog)
            Skin.SkinCellHeader(lblHeadDateTime)
            Skin.SkinCellHeader(lblHeadUser)
            Skin.SkinCellHeader(lblHeadMachine)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The columns follow their header labels, which scale with the form's font.
            colLogTime.Width = lblHeadDateTime.Width + 2
            colLogUser.Width = lblHeadUser.Width + 2
            ' Left joins keep a change whose user or session row is missing; those cells stay
            ' blank.
            Dim c As New OleDbCommand("SELECT L.LogDateTime AS LogTime, U.UserTitle AS LogUser, A.MachineName AS LogMachine " & _
                "FROM (ST_Log AS L LEFT JOIN ST_UP_UserInfo20 AS U ON L.UserAutoID = U.UserInfoAutoID) " & _
                "LEFT JOIN ST_UP_AccessLog AS A ON L.AccessLogAutoID = A.AccessLogAutoID " & _
                "WHERE L.ReferenceAutoID = ? AND L.IsDeleted = 0 ORDER BY L.LogDateTime DESC", DB.DBConnection)
            c.Parameters.AddWithValue("?", _ReferenceAutoID)
            Dim dt As New DataTable
            Dim da As New OleDbDataAdapter(c)
            da.Fill(dt)
            dgvLog.DataSource = dt
            lblResultCount.Text = dgvLog.RowCount & " Change(s) Found."
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

End Class
