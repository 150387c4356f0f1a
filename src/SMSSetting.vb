' Lets a user view and edit SMS settings. On load it skins the form, fills the port list from the
' serial ports on the machine and copies the stored settings into the controls. Saving reverses
' that mapping: control values go into the shared settings structure, which is handed back to the
' settings object and persisted with Update. The settings object is created in the load handler,
' so saving depends on that load having run.
Imports System.Data.SqlClient
Imports MelmeRia.RalbeVel20Functions
Imports System.IO.Ports

Public Class SMSSetting
    Dim objSMSSetting As SMSSetting10
    Dim MySetting As SMSSetting10.SMSParameters


    Private Sub SMSSettingLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Skin.SkinForm(Me)
            Skin.SkinPanel(pnlSMSSetting, Nothing)
            Skin.SkinTitle(lblTitle, Nothing)
            objSMSSetting = New SMSSetting10(Nothing)
            MySetting = objSMSSetting.Settings

            Dim allSerial As String() = SerialPort.GetPortNames
            For Each strSerial As String In allSerial
                cmbCOMPort.Items.Add(strSerial)
            Next
            ' A default port is chosen only when at least one port exists, because setting index 0
            ' on an empty list would throw.
            If cmbCOMPort.Items.Count > 0 Then cmbCOMPort.SelectedIndex = 0
            cmbPriority.SelectedIndex = 0
            ' Runs after the combo defaults are set, so the stored values replace them.
            LoadSetting()
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub UpdateSMSSetting(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUpdateSMSSetting.Click
        Try
            MySetting.Priority = cmbPriority.Text
            ' "AUTO" is saved instead of a port name when automatic selection is ticked, and
            ' LoadSetting looks for the same marker.
            If chkAuto.Checked Then MySetting.COMPort = "AUTO" Else MySetting.COMPort = cmbCOMPort.Text
            MySetting.SMSString = txtSMSString.Text.Trim
            If chkConfirmation.Checked Then MySetting.ResponceRequired = "YES" Else MySetting.ResponceRequired = "NO"
            ' Writes the edited values back to the settings object before Update persists them.
            objSMSSetting.Settings = MySetting
            objSMSSetting.Update()
            lblStatus.ForeColor = System.Drawing.Color.Green
            lblStatus.Text = "SMS Setting Updated Successfully."
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub LoadSetting()
        Try
            ' In this single-line If, everything after Else belongs to that branch, so the port
            ' text is restored only when the port is not "AUTO".
            If MySetting.COMPort = "AUTO" Then chkAuto.Checked = True Else chkAuto.Checked = False : cmbCOMPort.Text = MySetting.COMPort
            txtSMSString.Text = MySetting.SMSString
            If MySetting.ResponceRequired = "YES" Then chkConfirmation.Checked = True Else chkConfirmation.Checked = False
            cmbPriority.Text = MySetting.Priority
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub KeyOparation(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape, Keys.Q And e.Modifiers = Keys.Control
                    Me.Close()
                Case Keys.S And e.Modifiers = Keys.Control
                    UpdateSMSSetting(Nothing, Nothing)
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub chkAuto_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAuto.CheckedChanged
        Try
            ' While automatic selection is on, the saved port is "AUTO", so the combo's value
            ' would be ignored.
            If chkAuto.Checked Then cmbCOMPort.Enabled = False Else cmbCOMPort.Enabled = True
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub LostFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSMSString.LostFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.LostFocus)
    End Sub

    Private Sub GotFocusForTextBox(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSMSString.GotFocus
        Skin.SetHoverColor(sender, Skin20.FocusType.GotFocus)
    End Sub

    Private Sub CloseSMSSetting(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub
End Class
