' A form that links a print group (reports, order-ticket counters or the cash counter) and one
' item within that group to a printer name or port number for a given machine. Records are read
' and written through clsPrinterSettings. On load, PopulateContaints fills the group combo and
' caches the lookup tables, SetDataToGrid lists saved settings with titles and machine names
' resolved from those caches, and AddNew puts the form into add mode. Picking a grid row loads
' that record into the controls, and UpdateData validates, rejects duplicates, saves through
' SetDataToObject, refreshes the grid and resets. The _PrinterSetting field is the record being
' edited, shared by load, save and remove.
Imports System.Drawing.Printing

Public Class PrinterSetting
    
#Region "Declaration"
    ''' <summary>
    ''' Holds Print Setting Information
    ''' </summary>
    ''' <remarks></remarks>
    Private _PrinterSetting As clsPrinterSettings
    ''' <summary>
    ''' Holds List Of Printers
    ''' </summary>
    ''' <remarks></remarks>
    Private _MyPrinters As DataTable
    ''' <summary>
    ''' Cached lookup tables with DisplayMember/ValueMember columns, used both for the reference
    ''' combo and for resolving grid titles. _Machines comes from the caller and is read through its
    ''' MachineID and MachineName columns.
    ''' </summary>
    Private _Counters, _Reports, _CashCounters, _Machines As DataTable
    ''' <summary>
    ''' Background colours for the printer label: MyGreen when the stored title equals an installed
    ''' printer name, MyRed otherwise.
    ''' </summary>
    Private MyGreen As Color = Drawing.Color.FromArgb(255, 230, 250, 230)
    Private MyRed As Color = Drawing.Color.FromArgb(255, 250, 225, 220)
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Appends an "ALL" row with MachineID "0" to the DataTable passed in, so the caller's own
    ''' table gains the row, and passing the same table again adds another one.
    ''' </summary>
    Public Sub New(ByVal Machines As DataTable)
        InitializeComponent()
        Call ApplySkin()
        _Machines = Machines
        Dim row As DataRow = _Machines.NewRow()
        row("MachineName") = "ALL"
        row("MachineID") = "0"
        _Machines.Rows.Add(row)
    End Sub
#End Region

#Region "Function"
    ''' <summary>
    ''' Default property that walks the installed printer names and returns True on the first exact
    ''' string match; with no printers installed the loop never runs and the result is False.
    ''' </summary>
    Default Public ReadOnly Property GetPrinterAvailability(ByVal sPrinterName As String) As Boolean
        Get
            Dim bPrinterFound As Boolean = False
            Dim str As String
            For Each str In PrinterSettings.InstalledPrinters
                If str = sPrinterName Then
                    bPrinterFound = True
                    Exit For
                End If
            Next
            Return bPrinterFound
        End Get
    End Property
#End Region

#Region "Methods"
    Private Sub ApplySkin()
        Try
            ' Skinning failures are shown through ShowError rather than thrown, so construction
            ' goes on with the default look.
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinLogo(picLogo)
            DLLObjects.Skin.SkinPanel(pnlLeft, Nothing)
            DLLObjects.Skin.SkinPanel(pnlRight, Nothing)
            DLLObjects.Skin.SkinTitle(lblTitle, Nothing)
            DLLObjects.Skin.SkinGrid(dgvSearchResult, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblSearchTitle, Nothing)
            DLLObjects.Skin.SkinCellHeader(lblSearchType, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: PopulateContaints must fill _Counters, _Reports and _CashCounters before
    ''' SetDataToGrid uses them to resolve titles, and AddNew then clears the editor.
    ''' </summary>
    Private Sub FormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            PopulateContaints()
            SetDataToGrid(Nothing, Nothing)
            AddNew(Nothing, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    ''' <summary>
    ''' Handles Shortcut Keys For the form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Escape closes the form, F4 focuses the grid, F5 opens the printer chooser only while
            ' its label is enabled (port printing or skip printing disables it), F6 opens the
            ' machine chooser, and Enter loads the selected grid row.
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
                Case e.Modifiers = Keys.Control And Keys.S
                    UpdateData(Nothing, Nothing)
                Case e.Modifiers = Keys.Control And Keys.N
                    AddNew(Nothing, Nothing)
                Case Keys.Enter
                    If dgvSearchResult.Focused Then
                        SetDataToControls(Nothing, Nothing)
                    End If
                Case Keys.F4
                    dgvSearchResult.Focus()
                Case Keys.F5
                    If lblPrinterName.Enabled Then
                        LoadPrinterNames(Nothing, Nothing)
                    End If
                Case Keys.F6
                    SelectMachinName(Nothing, Nothing)
                Case Keys.F7

                    ' Index 1 is the "Counters" row, by the row order built in PopulateContaints.
                    ' Only then does F7 open the prompt editor for separator 2021, after which the
                    ' counter list is re-queried and rebound unless the prompt was closed.
                    If cmbSeparatorID.SelectedIndex = 1 Then
                        Dim objPrompt As New Prompt(2021, "Preparation Counters")
                        objPrompt.ShowDialog()
                        If objPrompt.GetResults.ReturnType = DLLObjects.MyReturnType.CLOSE Then
                            Exit Sub
                        Else
                            _Counters = DLLObjects.DB.ExecuteQuery(GetCounterQuery)
                            LoadReferenceCombo(Nothing, Nothing)
                        End If
                    End If
                ' Up/Down move focus to the grid unless one of the two combos has focus, so the
                ' arrows can still change a combo's selection.
                Case Keys.Up, Keys.Down
                    If cmbSeparatorID.Focused Then
                        Exit Sub
                    End If
                    If cmbReferenceGroup.Focused Then
                        Exit Sub
                    End If
                    dgvSearchResult.Focus()
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds _MyPrinters on every call so the chooser reflects the printers installed now. With
    ''' none installed it holds a single "Not Available" row, and if enumeration fails the rows
    ''' added so far are returned.
    ''' </summary>
    Private Function GetPrinterList() As DataTable
        _MyPrinters = New DataTable
        _MyPrinters.Columns.Add("PrinterName")
        Try
            Dim row As DataRow = _MyPrinters.NewRow()
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                row("PrinterName") = "Not Available"
                _MyPrinters.Rows.Add(row)
                Return _MyPrinters
            End If
            Dim str As String
            For Each str In PrinterSettings.InstalledPrinters
                row = _MyPrinters.NewRow()
                row("PrinterName") = str
                _MyPrinters.Rows.Add(row)
            Next
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return _MyPrinters
    End Function

    Private Function GetCounterQuery() As String
        Dim Query As String = Nothing
        Try
            ' Lists active prompts of separator 2021 plus an "ALL" entry with value 9999. UNION
            ' removes duplicate rows, so the ALL row appears once even though it is selected for
            ' every ST_Prompts row, and it does not appear at all if ST_Prompts is empty.
            Query = "SELECT PromptTag AS DisplayMember,PromptValue AS ValueMember FROM ST_Prompts WHERE IsDeleted=0 AND PromptValue<>0 AND PromptSeparator=2021 UNION SELECT 'ALL' AS DisplayMember,9999 AS ValueMember FROM ST_Prompts "
        Catch ex As Exception
            ShowError(Err)
        End Try
        Return Query
    End Function

#End Region

#Region " Populate Contains"

    Private Sub PopulateContaints()
        Dim row As DataRow
        Dim SeperatorData As DataTable
        Dim Query As String = Nothing
        SeperatorData = New DataTable()
        SeperatorData.Columns.Add("SeperatorTitle")
        ' SeperatorValue is typed Double so that SetDataToControls can select a group by assigning
        ' CDbl(SeparatorID) as the combo value.
        SeperatorData.Columns.Add("SeperatorValue", Type.GetType("System.Double"))
        row = SeperatorData.NewRow()
        row("SeperatorTitle") = "Reports"
        row("SeperatorValue") = clsPrinterSettings.PRINT_GROUP.REPORT
        SeperatorData.Rows.Add(row)
        row = SeperatorData.NewRow()
        row("SeperatorTitle") = "Counters"
        row("SeperatorValue") = clsPrinterSettings.PRINT_GROUP.COUNTER
        SeperatorData.Rows.Add(row)
        row = SeperatorData.NewRow()
        row("SeperatorTitle") = "Cash Counters"
        row("SeperatorValue") = clsPrinterSettings.PRINT_GROUP.CASH_COUNTER
        SeperatorData.Rows.Add(row)
        cmbSeparatorID.DataSource = SeperatorData
        cmbSeparatorID.DisplayMember = "SeperatorTitle"
        cmbSeparatorID.ValueMember = "SeperatorValue"

        _Counters = DLLObjects.DB.ExecuteQuery(GetCounterQuery)

        ' Report titles plus the same "ALL"/9999 entry. The grid relies on 9999 to label a setting
        ' as covering every item in its group.
        Query = "SELECT ReportTitle AS DisplayMember,ReportID AS ValueMember FROM ST_ReportsM30 WHERE IsDeleted=0 UNION SELECT 'ALL' AS DisplayMember,9999 AS ValueMember FROM ST_ReportsM30"
        _Reports = DLLObjects.DB.ExecuteQuery(Query)
        ' Binding a DataTable to a combo goes through its DefaultView, so this sort is what orders
        ' the reports list alphabetically in the reference combo.
        _Reports.DefaultView.Sort = "DisplayMember"
        _Reports = _Reports.DefaultView.Table

        ' The cash-counter group has exactly one fixed item, with value 0.
        Query = "SELECT 'Cash Counter' AS DisplayMember,0 AS ValueMember"
        _CashCounters = DLLObjects.DB.ExecuteQuery(Query)
        ' The explicit LoadReferenceCombo call binds the reference combo even when the index was
        ' already 0 and SelectedIndexChanged does not fire.
        cmbSeparatorID.SelectedIndex = 0
        LoadReferenceCombo(Nothing, Nothing)
    End Sub
#End Region

#Region "Events"
    
    ''' <summary>
    ''' Clears all controls to ADD mode
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub AddNew(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNew.Click
        Try
            ' An empty ID gives a new, unsaved record. Its PrinterSettingsAutoID is what the
            ' duplicate check in UpdateData excludes.
            _PrinterSetting = New clsPrinterSettings("")
            txtPrintParameters.Text = Nothing
            txtNarration.Text = Nothing
            chkIsSkipPrinting.Checked = False
            chkIsPortPrinting.Checked = False
            txtPrinterTitle.Text = Nothing
            lblStatus.Text = Nothing
            ' "Select Machine" with a Nothing Tag and "Select Printer" act as the "not chosen"
            ' markers that UpdateData checks.
            lblMachinName.Text = "Select Machine"
            lblMachinName.Tag = Nothing
            lblPrinterName.Text = "Select Printer"
            lblPrinterName.BackColor = Color.White
            lblFormStatus.Text = "New Printer Setting"
            cmbSeparatorID.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub UpdateData(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUpdate.Click
        Try
            lblStatus.Text = Nothing
            If cmbSeparatorID.Items.Count = 0 Then
                Exit Sub
            End If
            ' Skip printing needs no destination. Port printing needs text in txtPrinterTitle.
            ' Otherwise a printer must be picked, and the chooser is opened for the user.
            If Not chkIsSkipPrinting.Checked Then
                If chkIsPortPrinting.Checked Then
                    If Not ValidateTextInput(txtPrinterTitle, "Enter Port Number.", lblStatus, InputType.TEXT) Then
                        Exit Sub
                    End If
                Else
                    If lblPrinterName.Text = "Select Printer" Then
                        DisplayStatusMessage("Select Printer Name.", lblStatus, Color.Red, True)
                        LoadPrinterNames(Nothing, Nothing)
                        Exit Sub
                    End If
                End If
            End If
            ' The machine is always required. Its Tag holds the MachineID, which is "0" for the
            ' ALL row.
            If lblMachinName.Tag = Nothing Then
                DisplayStatusMessage("Select Machine Name.", lblStatus, Color.Red, True)
                SelectMachinName(Nothing, Nothing)
                Exit Sub
            End If

            Dim Type As String
            Dim Query As String
            ' A duplicate is another non-deleted row with the same group, reference item and
            ' machine. For example, when re-saving record X unchanged, only X matches, it is
            ' excluded by its own ID, the count is 0 and the save goes ahead.
            Query = "SeparatorID=" & cmbSeparatorID.SelectedValue & " AND ReferenceGroupID=" & cmbReferenceGroup.SelectedValue & " AND PrinterSettingsAutoID<>'" & _PrinterSetting.PrinterSettingsAutoID & "' AND MachineID='" & lblMachinName.Tag.ToString & "' AND IsDeleted=0"
            If DLLObjects.DB.GetRowCount("ST_PrinterSettings", Query) > 0 Then
                Dim objmsg2 As New MessageBox2("Duplicate Printer Setting.", lblTitle.Text, MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                objmsg2.ShowDialog()
                Exit Sub
            End If
            ' Saves first, then refreshes the grid so the new row shows, then reports success and
            ' resets the form to add mode.
            SetDataToObject()
            SetDataToGrid(Nothing, Nothing)
            Type = Nothing
            If _PrinterSetting.SeparatorID = clsPrinterSettings.PRINT_GROUP.COUNTER Then
                Type = "Printer Setting for ' Order Ticket " & cmbReferenceGroup.Text & " [" & lblMachinName.Text & "]' Updated Successfully"
            ElseIf _PrinterSetting.SeparatorID = clsPrinterSettings.PRINT_GROUP.CASH_COUNTER Then
                Type = "Printer Setting for ' Cash Counter " & cmbReferenceGroup.Text & " [" & lblMachinName.Text & "]' Updated Successfully"
            Else
                Type = "Printer Setting for ' Reports " & cmbReferenceGroup.Text & " [" & lblMachinName.Text & "]' Updated Successfully"
            End If
            Dim objmsg As New MessageBox2(Type, lblTitle.Text, MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
            objmsg.ShowDialog()
            AddNew(Nothing, Nothing)
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the controls into _PrinterSetting and calls Update. The exception is rethrown so that
    ''' UpdateData's handler shows it and skips the grid refresh and success message. PrinterTitle
    ''' holds the port text in port mode and the chosen printer name otherwise.
    ''' </summary>
    Private Sub SetDataToObject()
        Try
            _PrinterSetting.SeparatorID = cmbSeparatorID.SelectedValue
            _PrinterSetting.ReferenceGroupID = cmbReferenceGroup.SelectedValue
            If chkIsPortPrinting.Checked Then
                _PrinterSetting.PrinterTitle = txtPrinterTitle.Text.Trim.ToString
            Else
                _PrinterSetting.PrinterTitle = lblPrinterName.Text.ToString
            End If
            _PrinterSetting.PrintParameters = txtPrintParameters.Text.Trim
            _PrinterSetting.Narration = txtNarration.Text.Trim
            _PrinterSetting.IsSkipPrinting = chkIsSkipPrinting.Checked
            _PrinterSetting.IsPortPrinting = chkIsPortPrinting.Checked
            _PrinterSetting.MachineID = lblMachinName.Tag.ToString()
            _PrinterSetting.Update()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a grid double-click or Enter. It reloads the full record by the ID in the current
    ''' row instead of reading values from the grid.
    ''' </summary>
    Private Sub SetDataToControls(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSearchResult.DoubleClick
        Try
            lblStatus.Text = Nothing
            If dgvSearchResult.RowCount = 0 Then Exit Sub
            Dim PrinterSettingsAutoID As String = dgvSearchResult.Item("colPrinterSettingsAutoID", dgvSearchResult.CurrentCell.RowIndex).Value.ToString()
            _PrinterSetting = New clsPrinterSettings(PrinterSettingsAutoID)
            ' Setting the group first raises SelectedIndexChanged, which rebinds the reference
            ' combo to the matching list before the next line selects the reference item in it.
            cmbSeparatorID.SelectedValue = CDbl(_PrinterSetting.SeparatorID)
            cmbReferenceGroup.SelectedValue = _PrinterSetting.ReferenceGroupID
            txtNarration.Text = _PrinterSetting.Narration
            txtPrintParameters.Text = _PrinterSetting.PrintParameters
            ' Skip is set before port, because DonotPrintStateChanged unchecks port printing.
            ' Setting port afterwards keeps the stored value, and its handler toggles the port
            ' text box.
            chkIsSkipPrinting.Checked = _PrinterSetting.IsSkipPrinting
            chkIsPortPrinting.Checked = _PrinterSetting.IsPortPrinting
            If _PrinterSetting.IsPortPrinting Then
                txtPrinterTitle.Text = _PrinterSetting.PrinterTitle
                lblPrinterName.Text = "Select Printer"
            Else
                lblPrinterName.Text = _PrinterSetting.PrinterTitle.ToString
            End If
            ' Colours the label by whether PrinterTitle matches an installed printer. In port mode
            ' that title is the port text, so it shows red unless it equals a printer name.
            Dim Result As Boolean = Me.GetPrinterAvailability(_PrinterSetting.PrinterTitle)
            If Result Then
                lblPrinterName.BackColor = MyGreen
            Else
                lblPrinterName.BackColor = MyRed
            End If
            Dim foundRows() As DataRow
            ' If the stored MachineID is not in _Machines, the machine label keeps whatever text
            ' and Tag it already had.
            foundRows = _Machines.Select("MachineID='" & _PrinterSetting.MachineID & "'", "")
            If foundRows.Length > 0 Then
                lblMachinName.Text = foundRows(0)("MachineName").ToString()
                lblMachinName.Tag = foundRows(0)("MachineID").ToString()
            End If
            lblFormStatus.Text = "Updating " & dgvSearchResult.Item("colTitle", dgvSearchResult.CurrentCell.RowIndex).Value.ToString & " [" & dgvSearchResult.Item("colMachineName", dgvSearchResult.CurrentCell.RowIndex).Value.ToString & "]"
            cmbSeparatorID.Focus()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Title and MachineName come back blank from the query and are filled in memory from the
    ''' cached tables for each row.
    ''' </summary>
    Private Sub SetDataToGrid(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim Query As String = "SELECT PrinterSettingsAutoID,'' AS Title,SeparatorID, ReferenceGroupID,'' AS MachineName,MachineID FROM ST_PrinterSettings WHERE IsDeleted=0"
            Dim DT As DataTable = DLLObjects.DB.ExecuteQuery(Query)
            Dim DR As DataRow
            Dim foundRows() As DataRow
            Dim dtTitle As DataTable
            Dim Type As String
            For Each DR In DT.Rows
                foundRows = _Machines.Select("MachineID='" & DR("MachineID") & "'", "")
                If foundRows.Length > 0 Then
                    DR("MachineName") = foundRows(0)("MachineName").ToString()
                End If
                Type = Nothing
                ' SeparatorID is read through Val, and any value other than counter or cash
                ' counter is treated as Reports.
                Dim dblValue As Double = Val(DR("SeparatorID").ToString)
                If dblValue = clsPrinterSettings.PRINT_GROUP.COUNTER Then
                    dtTitle = _Counters
                    Type = "Order Ticket"
                ElseIf dblValue = clsPrinterSettings.PRINT_GROUP.CASH_COUNTER Then
                    dtTitle = _CashCounters
                    Type = "Cash Counter"
                Else
                    dtTitle = _Reports
                    Type = "Reports"
                End If
                ' 9999 is the "ALL" value added by the lookup queries. If another ID is not found
                ' in the chosen lookup table, Title stays blank.
                If DR("ReferenceGroupID") = 9999 Then
                    DR("Title") = Type & " ALL"
                Else
                    foundRows = dtTitle.Select("ValueMember=" & DR("ReferenceGroupID") & "", "")
                    If foundRows.Length > 0 Then
                        DR("Title") = Type & " " & foundRows(0)("DisplayMember").ToString()
                    End If
                End If
            Next
            ' Sorts by machine and then title, and ToTable copies the rows in that order so the
            ' grid shows them sorted.
            DT.DefaultView.Sort = "MachineName,Title"
            DT = DT.DefaultView.ToTable()
            dgvSearchResult.DataSource = DT
            lblResultCount.Text = (dgvSearchResult.RowCount) & " Printer Setting(s)."
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Offers the current installed printers. On a selection, shows the name and colours it green
    ''' or red the same way SetDataToControls does.
    ''' </summary>
    Private Sub LoadPrinterNames(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPrinterName.Click
        Try
            lblStatus.Text = Nothing
            Dim obj As New ShowChoice("Select Printer", ShowChoice.FORM_MODE.SELECT_MODE, Me.GetPrinterList, "PrinterName", "PrinterName", False, True, Nothing, False)
            obj.ShowDialog()
            If obj.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                lblPrinterName.Text = obj.GetResults.ReturnTitle
                Dim Result As Boolean = Me.GetPrinterAvailability(obj.GetResults.ReturnTitle)
                If Result Then
                    lblPrinterName.BackColor = MyGreen
                Else
                    lblPrinterName.BackColor = MyRed
                End If
                txtPrintParameters.Focus()
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' The chooser lists _Machines, including the added ALL row. ReturnValue, the MachineID, is
    ''' kept in the label's Tag for UpdateData and SetDataToObject.
    ''' </summary>
    Private Sub SelectMachinName(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMachinName.Click
        Try
            lblStatus.Text = Nothing
            Dim objMachine As New ShowChoice("Select Machine", ShowChoice.FORM_MODE.SELECT_MODE, _Machines, "MachineID", "MachineName", False, True, Nothing, False)
            objMachine.ShowDialog()
            If objMachine.GetResults.ReturnType = DLLObjects.MyReturnType.SELECT_CLOSE Then
                lblMachinName.Text = objMachine.GetResults.ReturnTitle
                lblMachinName.Tag = objMachine.GetResults.ReturnValue
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub LostFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNarration.LostFocus, txtPrinterTitle.LostFocus, txtPrintParameters.LostFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNarration.GotFocus, txtPrinterTitle.GotFocus, txtPrintParameters.GotFocus
        DLLObjects.Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    ''' <summary>
    ''' Port mode swaps the printer chooser for the free-text port box.
    ''' </summary>
    Private Sub PortPrintingStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsPortPrinting.CheckedChanged
        txtPrinterTitle.Visible = chkIsPortPrinting.Checked
        lblPrinterName.Enabled = Not chkIsPortPrinting.Checked
    End Sub

    ''' <summary>
    ''' Any change to skip printing clears port printing. While skip is checked, both port printing
    ''' and the printer chooser stay disabled.
    ''' </summary>
    Private Sub DonotPrintStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIsSkipPrinting.CheckedChanged
        If chkIsPortPrinting.Checked Then
            chkIsPortPrinting.Checked = False
        End If
        chkIsPortPrinting.Enabled = Not chkIsSkipPrinting.Checked
        lblPrinterName.Enabled = Not chkIsSkipPrinting.Checked
    End Sub

    Private Sub LoadReferenceCombo(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSeparatorID.SelectedIndexChanged
        Dim Query As String = Nothing
        Dim dt As New DataTable
        Try
            ' Index order matches PopulateContaints: 0 Reports, 1 Counters, anything else the cash
            ' counter list.
            Select Case cmbSeparatorID.SelectedIndex
                Case 0
                    dt = _Reports
                Case 1
                    dt = _Counters
                Case Else
                    dt = _CashCounters
            End Select
            cmbReferenceGroup.DataSource = dt
            cmbReferenceGroup.DisplayMember = "DisplayMember"
            cmbReferenceGroup.ValueMember = "ValueMember"
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the setting in the grid's current row after confirmation. Delete gets that row's ID
    ''' regardless of which record _PrinterSetting currently holds, and then the grid is refreshed
    ''' and the form reset.
    ''' </summary>
    Private Sub RemovePrinterSetting(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRemove.Click
        Try
            If dgvSearchResult.RowCount = 0 Then
                Exit Sub
            End If
            Dim PrinterSettingsAutoID As String = dgvSearchResult.Item("colPrinterSettingsAutoID", dgvSearchResult.CurrentRow.Index).Value.ToString()
            Dim MachineName As String = dgvSearchResult.Item("colTitle", dgvSearchResult.CurrentCell.RowIndex).Value.ToString() & " [" & dgvSearchResult.Item("colMachineName", dgvSearchResult.CurrentCell.RowIndex).Value.ToString() & "]"
            Dim Msg As New MessageBox2("Do you really want to remove Printer Setting for " & vbCrLf + "'" + MachineName + "'?", "Remove Printer Setting", MessageBox2.MessageIcons.Question, False, 5, Nothing, False)
            Msg.ShowDialog()
            If Msg.GetResults = DLLObjects.MyReturnType.SELECT_CLOSE Then
                _PrinterSetting.Delete(PrinterSettingsAutoID)
                SetDataToGrid(Nothing, Nothing)
                AddNew(Nothing, Nothing)
            End If
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form, the same as the Escape key in KeyOperations.
    ''' </summary>
    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

#End Region

End Class
