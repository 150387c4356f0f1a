' Maintains the ST_SerialNos records of the current application through a grid and an edit panel.
' SetDataToGrid fills the grid from a query on ApplicationAutoID and IsDeleted. A double-click or
' Enter loads the picked row into a SerialNos object and into the controls. Save validates the
' input, checks that the number and title are unique within the company and location, writes the
' object and calls AddNew. AddNew refreshes the grid, reselects the row of the held record, then
' swaps in a blank object and resets the fields, so _SerialNos is the state every action shares.
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing

Public Class SerialNumber

#Region "Variables"
    ''' <summary>
    ''' Record being edited. It is blank after AddNew, loaded by SetDataToControls, and read by
    ''' UpdateData for the uniqueness checks and the write.
    ''' </summary>
    Private _SerialNos As SerialNos
    ''' <summary>
    ''' SQL text built and used only by SetDataToGrid.
    ''' </summary>
    Private MySQL As String = Nothing
#End Region


#Region "Constructor"
    Public Sub New()
        InitializeComponent()
        ApplySkin()
    End Sub
#End Region

#Region "Private-Functions"
    ''' <summary>
    ''' Styles the form, logo, title, panel, grid and column header labels. Errors are shown rather
    ''' than thrown, so a failing step skips only the remaining styling and does not stop the
    ''' constructor.
    ''' </summary>
    Private Sub ApplySkin()
        Try
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinLogo(picLogo)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinPanel(pnlSerialNumber, Nothing)
            DLLObjects.Skin.SkinGrid(dgvSerialNumber, Nothing)

            DLLObjects.Skin.SkinCellHeader(lbldgvSerialNumber, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvCompanyID, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvFormat, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvLocationID, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvPostfix, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvPrefix, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvTitle, Nothing)
            DLLObjects.Skin.SkinCellHeader(lbldgvValue, Nothing)
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' On load _SerialNos is still Nothing, so AddNew only fills the grid and clears the
            ' fields, with no row to reselect.
            AddNew()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()

                ' Enter in the location box saves. In the grid it loads the current row. Anywhere
                ' else it sends a Tab to move to the next control.
                Case Keys.Enter
                    If (txtLocationID.Focused = True) Then
                        UpdateData(Nothing, Nothing)
                    Else
                        If (dgvSerialNumber.Focused = True) Then
                            SetDataToControls(Nothing, Nothing)
                        Else
                            System.Windows.Forms.SendKeys.Send("{TAB}")
                        End If
                    End If

                ' The comparison yields a Boolean that is then combined bitwise with the key. With
                ' Ctrl held, True is -1 and -1 And Keys.N is Keys.N, so the case matches N.
                ' Without Ctrl, False And Keys.N is 0 and never equals N. Modifiers must equal
                ' Control exactly, so Ctrl+Shift+N does not match. The S and E cases work the same
                ' way.
                Case (e.Modifiers = Keys.Control) And Keys.N
                    AddNew()

                Case (e.Modifiers = Keys.Control) And Keys.S
                    UpdateData(Nothing, Nothing)

                Case (e.Modifiers = Keys.Control) And Keys.E
                    ' Passes lblEnum as the sender, just as a click on the label would.
                    GenerateEnum(lblEnum, Nothing)

                Case Keys.F4
                    dgvSerialNumber.Focus()

                Case Keys.Delete
                    ' Delete acts only while the grid has focus, so in the text boxes the key
                    ' keeps its normal editing meaning.
                    If (dgvSerialNumber.Focused = True) Then
                        RemoveSerialNumber(Nothing, Nothing)
                    End If

                Case Keys.Up, Keys.Down
                    ' Arrow keys are left to the format combo so they can change its value there.
                    If (cmbFormat.Focused = True) Then Exit Sub
                    dgvSerialNumber.Focus()

            End Select
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub AddNew()
        Try
            ' The grid is refreshed first so the reselection loop below searches the current rows.
            SetDataToGrid()
            If (_SerialNos IsNot Nothing) Then
                ' After a save or edit, the record still held here was loaded from a row. Its row
                ' is found again in the refreshed grid by SerialNoAutoID and reselected. This must run
                ' before _SerialNos is replaced below.
                If (_SerialNos.SerialNoAutoID <> Nothing) Then
                    For Each GridRow As DataGridViewRow In dgvSerialNumber.Rows
                        If (GridRow.Cells("colSerialNoAutoID").Value = _SerialNos.SerialNoAutoID) Then
                            dgvSerialNumber.CurrentCell = GridRow.Cells("colSerialNoID")
                            dgvSerialNumber.CurrentRow.Selected = True
                            Exit For
                        End If
                    Next
                End If
            End If

            ' A blank record is held from here on, so the next save starts a new entry.
            _SerialNos = New SerialNos()

            lblStatus.Text = Nothing

            txtSerialNumber.Text = Nothing
            txtTitle.Text = Nothing
            txtPrefix.Text = Nothing
            ' The Integer assigned to Text becomes "0", the default for the numeric fields.
            txtValue.Text = 0
            txtPostfix.Text = Nothing
            txtCompanyID.Text = 0
            txtLocationID.Text = 0

            cmbFormat.Text = 0

            txtSerialNumber.Focus()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub UpdateData(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            lblStatus.Text = Nothing

            ' The checks run in order. The first failure shows its message in lblStatus and stops
            ' the save, leaving all inputs as typed.
            If (RalbeVel20Functions.ValidateTextInput(txtSerialNumber, _
                        "Please Enter Serial Number", lblStatus, RalbeVel20Functions.InputType.NUMERIC) = False) Then
                Exit Sub
            End If

            If (RalbeVel20Functions.ValidateTextInput(txtTitle, _
                        "Please Enter Title", lblStatus, RalbeVel20Functions.InputType.TEXT) = False) Then
                Exit Sub
            End If

            If (RalbeVel20Functions.ValidateTextInput(txtCompanyID, _
                "Please Enter Company ID", lblStatus, RalbeVel20Functions.InputType.TEXT) = False) Then
                Exit Sub
            End If

            If (RalbeVel20Functions.ValidateTextInput(txtLocationID, _
                "Please Enter Location ID", lblStatus, RalbeVel20Functions.InputType.TEXT) = False) Then
                Exit Sub
            End If

            ' Val reads only a leading number. "-5" gives -5 and is rejected, "12abc" gives 12,
            ' and "abc" gives 0 and passes.
            If (Val(txtValue.Text.Trim) < 0) Then
                RalbeVel20Functions.DisplayStatusMessage("Please Enter Value", lblStatus, Color.Red, True)
                txtValue.Focus()
                Exit Sub
            End If

            ' The serial number must be unique among rows of the same application, company and
            ' location, and the held record's SerialNoAutoID is passed along too. Apostrophes in
            ' company and location are replaced with ´ before they go into the filter text.
            If DLLObjects.DB.CheckUnique( _
                                                "ST_SerialNos", _
                                                "SerialNoAutoID", _
                                                _SerialNos.SerialNoAutoID, _
                                                "SerialNoID", _
                                                txtSerialNumber.Text.Trim, _
                                                "ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & _
                                                "' AND CompanyID='" & txtCompanyID.Text.Trim.Replace("'", "´") & _
                                                "' AND LocationID='" & txtLocationID.Text.Trim.Replace("'", "´") & "'" _
                                            ) = True Then
                RalbeVel20Functions.DisplayStatusMessage("Serial Number " & txtSerialNumber.Text.Trim & " Already Present", lblStatus, Color.Red, True)
                txtSerialNumber.Focus()
                Exit Sub
            End If

            ' The same check for the title, which GenerateEnum also turns into an enum member
            ' name.
            If DLLObjects.DB.CheckUnique( _
                                                "ST_SerialNos", _
                                                "SerialNoAutoID", _
                                                _SerialNos.SerialNoAutoID, _
                                                "SerialNoPrompt", _
                                                txtTitle.Text.Trim, _
                                                "ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & _
                                                "' AND CompanyID='" & txtCompanyID.Text.Trim.Replace("'", "´") & _
                                                "' AND LocationID='" & txtLocationID.Text.Trim.Replace("'", "´") & "'" _
                                            ) = True Then
                RalbeVel20Functions.DisplayStatusMessage("Serial Number Title " & txtTitle.Text.Trim & " Already Present", lblStatus, Color.Red, True)
                txtTitle.Focus()
                Exit Sub
            End If

            ' Writes the record. AddNew then refreshes the grid, reselects the saved row and
            ' clears the panel for the next entry.
            SetDatatoObject()

            AddNew()

        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the trimmed control values into _SerialNos and writes them through Update.
    ''' </summary>
    Private Sub SetDatatoObject()
        Try
            _SerialNos.SerialNoID = Val(txtSerialNumber.Text.Trim)
            _SerialNos.ApplicationAutoID = DLLObjects.ApplicationInfo.ApplicationAutoID
            _SerialNos.CompanyID = txtCompanyID.Text.Trim
            _SerialNos.LocationID = txtLocationID.Text.Trim
            _SerialNos.SerialNoPrompt = txtTitle.Text.Trim
            _SerialNos.SerialNoPrefix = txtPrefix.Text.Trim
            _SerialNos.SerialNoValue = Val(txtValue.Text.Trim)
            _SerialNos.SerialNoPostFix = txtPostfix.Text.Trim
            _SerialNos.SerialNumberFormat = cmbFormat.Text
            _SerialNos.Update(Nothing)
        Catch ex As Exception
            ' Rethrown so UpdateData's handler shows the error and skips AddNew, keeping the
            ' entered values on screen for correction.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Rebinds the grid. Errors are shown and swallowed here, so AddNew still resets the form after
    ''' a failed query.
    ''' </summary>
    Private Sub SetDataToGrid()
        Try
            MySQL = "SELECT " & _
               "SerialNoAutoID,SerialNoID,SerialNoPrompt,SerialNoPrefix," & _
               "SerialNoValue,SerialNoPostFix,SerialNumberFormat,CompanyID,LocationID" & _
               " FROM ST_SerialNos" & _
               " WHERE ApplicationAutoID='" & DLLObjects.ApplicationInfo.ApplicationAutoID & _
               "' AND IsDeleted=0"
            ' IsDeleted=0 keeps removed rows out of the grid and out of the generated enum.
            dgvSerialNumber.DataSource = (DLLObjects.DB.ExecuteQuery(MySQL))
            lblResultCount.Text = dgvSerialNumber.RowCount
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Builds Visual Basic Enum text with one line per grid row: the prompt in upper case with
    ''' spaces turned into underscores, then " = " and SerialNoID. For example, prompt "Sales
    ''' Invoice" with ID 5 gives "SALES_INVOICE = 5". Other characters are kept as they are. An
    ''' empty grid returns before the clipboard is touched.
    ''' </summary>
    Private Sub GenerateEnum(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEnum.Click
        Try
            lblStatus.Text = Nothing
            If (dgvSerialNumber.RowCount = 0) Then Exit Sub

            Dim txt As String = Nothing

            txt = "Enum SerialNumber" & vbCrLf

            For Each mygridrow As DataGridViewRow In dgvSerialNumber.Rows
                txt = txt + mygridrow.Cells("colSerialNoPrompt").Value.ToString.ToUpper.Replace(" ", "_") + " = " & mygridrow.Cells("colSerialNoID").Value & vbCrLf
            Next

            txt = txt + "End Enum"
            Clipboard.SetText(txt)

        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.LostFocus, txtPrefix.LostFocus, txtValue.LostFocus, txtSerialNumber.LostFocus, txtPostfix.LostFocus, txtLocationID.LostFocus, txtCompanyID.LostFocus
        ' Restores the normal color when a text box loses focus, pairing with the handler below.
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTitle.GotFocus, txtPrefix.GotFocus, txtValue.GotFocus, txtSerialNumber.GotFocus, txtPostfix.GotFocus, txtLocationID.GotFocus, txtCompanyID.GotFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    ''' <summary>
    ''' Loads the record by the AutoID of the current row instead of reading the grid cells. The
    ''' loaded object stays in _SerialNos, so Save and AddNew's reselection work with it.
    ''' </summary>
    Private Sub SetDataToControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvSerialNumber.DoubleClick
        Try
            lblStatus.Text = Nothing
            If (dgvSerialNumber.RowCount = 0) Then Exit Sub
            Dim AutoID As String = dgvSerialNumber.Item("colSerialNoAutoID", dgvSerialNumber.CurrentRow.Index).Value

            _SerialNos = New SerialNos(AutoID)
            txtSerialNumber.Text = _SerialNos.SerialNoID
            txtTitle.Text = _SerialNos.SerialNoPrompt
            txtPrefix.Text = _SerialNos.SerialNoPrefix
            txtValue.Text = _SerialNos.SerialNoValue
            txtPostfix.Text = _SerialNos.SerialNoPostFix
            cmbFormat.Text = _SerialNos.SerialNumberFormat
            txtCompanyID.Text = _SerialNos.CompanyID
            txtLocationID.Text = _SerialNos.LocationID

            txtSerialNumber.Focus()
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub cmsRemove_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsRemove.Opening
        Try
            ' Hides the Remove item when the grid has no rows, so the menu never offers it without
            ' a row to remove.
            If (dgvSerialNumber.RowCount = 0) Then
                tsmRemove.Visible = False
                Exit Sub
            Else
                tsmRemove.Visible = True
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for confirmation and deletes only when the dialog's result equals SELECT_CLOSE. AddNew
    ''' then refreshes the grid and clears the panel.
    ''' </summary>
    Private Sub RemoveSerialNumber(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRemove.Click
        Try
            lblStatus.Text = Nothing
            If dgvSerialNumber.RowCount = 0 Then Exit Sub

            Dim MyDialog As New MessageBox2("Do you really want to Remove " & vbCrLf & dgvSerialNumber.Item("colSerialNoPrompt", dgvSerialNumber.CurrentRow.Index).Value & "", "Serial Number?", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            MyDialog.ShowDialog()
            If (MyDialog.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE) Then
                Dim AutoID As String = dgvSerialNumber.Item("colSerialNoAutoID", dgvSerialNumber.CurrentRow.Index).Value

                ' The held record is replaced before deleting by key, so the form no longer holds
                ' a record loaded for editing.
                _SerialNos = New SerialNos()
                _SerialNos.Delete(AutoID)
                AddNew()
            End If
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err)
        End Try
    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub
#End Region

End Class
