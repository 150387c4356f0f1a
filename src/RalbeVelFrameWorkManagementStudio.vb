' A skinned hub form whose labels open management dialogs and run utility tools. Most labels open
' a modal dialog that is disposed once it closes. The GUID tool puts the generated values on the
' clipboard. The code generator lists user tables through LoadTables and passes the chosen table
' to GenerateCode. Errors in the handlers go to ShowError rather than propagating.
#Region "Uses"
Imports MelmeRia.DLLObjects
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows
Imports mshtml

#End Region

Public Class RalbeVelFrameWorkManagementStudio
#Region "Constructor"
  Public Sub New()
    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    ' Skinning runs after InitializeComponent because it styles lblTitle and pnlContents, which
    ' exist only once the designer code has created them.
    Call ApplySkin()
  End Sub

#End Region
  Private Sub ApplySkin()
    Skin.SkinForm(Me)
    Skin.SkinTitle(lblTitle, Nothing)
    Skin.SkinPanel(pnlContents, Nothing)
  End Sub
  Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    lblTitle.Text = "RalbeVel ( " & ApplicationInfo.ApplicationTitle & " )"
  End Sub
  Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    Try
      ' Only Escape is acted on; any other key is ignored.
      Select Case e.KeyCode
        Case Keys.Escape : Close()
      End Select
    Catch ex As Exception
      Call ShowError(Err)
    End Try
  End Sub


  ''' <summary>
  ''' Six labels share this handler, and it dispatches on the control's Name. If a label is renamed
  ''' without updating these cases, the blank default Form is shown instead.
  ''' </summary>
  Private Sub LoadForms(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblQuery.Click, lblReports.Click, lblLoadSkin.Click, lblApplication.Click, lblAccessRights.Click, lblUserPortfolio.Click
    Try
      Dim ClickedLabel As Label = DirectCast(sender, Label)
      Dim frm As New Form
      Select Case ClickedLabel.Name
        Case "lblQuery" : frm = New ManageSqlQuery()
        Case "lblReports" : frm = New ManageReports()
        Case "lblLoadSkin" : frm = New SkinSettings()
        Case "lblApplication" : frm = New Applications()
        Case "lblAccessRights" : frm = New AccessRight()
        Case "lblUserPortfolio" : frm = New UserManagement()
      End Select
      frm.ShowDialog()
      ' ShowDialog blocks until the dialog closes, and a modal form is not disposed on close, so
      ' it is disposed here.
      frm.Dispose()
    Catch ex As Exception
      Call ShowError(Err)
    End Try
  End Sub

  ''' <summary>
  ''' Lists user tables (xtype 'U') with MyID and MyTableName aliases, which GenerateCode uses as
  ''' the value and display columns. On failure it returns the empty table.
  ''' </summary>
  Private Function LoadTables() As DataTable
    Dim dt As New DataTable()
    Try
      Dim strSQL As String
      strSQL = "SELECT id AS MyID,NAME AS MyTableName FROM sysobjects WHERE xtype='U' ORDER BY MyTableName DESC"
      dt = DB.LoadDataTable(strSQL)
    Catch ex As Exception
      Call ShowError(Err)
    End Try
    Return dt
  End Function
  Private Sub GenerateGUID(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGenerateGUID.Click
    Try
      Dim strGUID As String = Nothing
      ' The clipboard is cleared first, so cancelling or entering zero or less leaves it empty.
      Clipboard.Clear()
      Dim GuidCountBox As New NumericInputBox("Number of GUIDs", 1, Nothing)
      GuidCountBox.ShowDialog()
      If GuidCountBox.GetResults.ReturnType = MyReturnType.SELECT_CLOSE Then
        If GuidCountBox.GetResults.ReturnValue <= 0 Then Exit Sub
        For i As Integer = 1 To CInt(GuidCountBox.GetResults.ReturnValue)
          ' Each GUID is prefixed with a newline, and the Trim below removes the leading one. For
          ' example, a count of 2 gives "\r\nA\r\nB", which becomes "A\r\nB".
          strGUID &= vbNewLine & Guid.NewGuid().ToString
        Next
        Clipboard.SetText(strGUID.Trim)
      End If
    Catch ex As Exception
      Call ShowError(Err)
    End Try
  End Sub
  Private Sub SAPassword(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSAPassword.Click
    Call ShowSAPassword()
  End Sub
  Private Sub ShowSerialNumber(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.Click
    Dim objSerialNumber As New SerialNumber()
    objSerialNumber.ShowDialog()
  End Sub
  Private Sub GenerateCode(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCodeGenerator.Click
    Try
      Dim shcChoice As ShowChoice
      Dim dtTables As DataTable = LoadTables()
      shcChoice = New ShowChoice("Tables", ShowChoice.FORM_MODE.SELECT_MODE, dtTables, "MyID", "MyTableName", True, False, Nothing, False)
      shcChoice.ShowDialog()
      If shcChoice.GetResults.ReturnType = MyReturnType.SELECT_CLOSE Then
        ' The table's id comes from MyID and is converted to Double. The instance is not kept
        ' after construction.
        Dim gencode As New GenerateCode(CDbl(shcChoice.GetResults.ReturnValue), shcChoice.GetResults.ReturnTitle)
        Dim msg As New MessageBox2("Class Generated Successfully for '" & shcChoice.GetResults.ReturnTitle & "'", "Generate Code", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
        msg.ShowDialog()
      End If
    Catch ex As Exception
      Call ShowError(Err)
    End Try
  End Sub
  Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
    Close()
  End Sub
End Class
