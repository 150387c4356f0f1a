''' <summary>
''' The main window: one label a screen, in the manner of the management studio. The members
''' table of the screens that need it is read when the screen is opened.
''' </summary>
Public Class MainWindow
    ''' <summary>
    ''' Screens are added in the order given, and each label's Name is the key that LoadForms
    ''' switches on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Skin.SkinForm(Me)
        Skin.SkinTitle(lblTitle, Nothing)
        Skin.SkinPanel(pnlContents, Nothing)
        AddScreen("lblMembers", "Members", My.Resources.IDCard)
        AddScreen("lblStaff", "Staff", My.Resources.UserAdd)
        AddScreen("lblMembership", "Membership", My.Resources.Calculator)
        AddScreen("lblReceipts", "Receipts", My.Resources.Receipt)
        AddScreen("lblPackages", "Packages", My.Resources.package)
        AddScreen("lblAccountsReports", "Accounts Reports", My.Resources.Excel)
        AddScreen("lblCashDrawer", "Cash Drawer", My.Resources.Calculator)
        AddScreen("lblInvoiceGroups", "Invoice Groups", My.Resources.Copy)
        AddScreen("lblPrinterSettings", "Printer Settings", My.Resources.Print)
        AddScreen("lblDatabaseBackup", "Database Backup", My.Resources.DatabaseScript)
        AddScreen("lblSynchronizeDatabase", "Synchronize Database", My.Resources.DatabaseScript)
        AddScreen("lblChangePassword", "Change Password", My.Resources.UserRights)
        AddScreen("lblWebCam", "Web Camera", My.Resources.IDCard)
        AddScreen("lblManagementStudio", "Management Studio", My.Resources.VisualStudio)
    End Sub

    Private Sub AddScreen(ByVal Name As String, ByVal Caption As String, ByVal Icon As Image)
        ' Each label is a fixed 120 by 70, with its icon above the caption and a hand cursor to
        ' mark it as clickable.
        Dim ScreenLabel As New Label With {.Name = Name, .Text = Caption, .Image = Icon, .ImageAlign = ContentAlignment.TopCenter, .TextAlign = ContentAlignment.BottomCenter, .Size = New Size(120, 70), .Cursor = Cursors.Hand, .BackColor = Color.Transparent}
        ' All screen labels share one Click handler, so a new screen needs both an AddScreen call
        ' here and a matching Case in LoadForms.
        AddHandler ScreenLabel.Click, AddressOf LoadForms
        pnlContents.Controls.Add(ScreenLabel)
    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CurrentUser must already be set when the window loads; Start creates the window only
        ' after a successful login.
        lblTitle.Text = ApplicationInfo.ApplicationTitle & " ( " & CurrentUser.UserTitle & " )"
    End Sub

    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' The members (ST_ContactManager rows of the CUSTOMER sub-type) whose accounts the screens use.
    ''' </summary>
    Private Function Members() As DataTable
        ' The enum is passed as an Integer for the single parameter, and ordering by ContactTitle
        ' lists the members alphabetically.
        Return DB.LoadParameterTable("SELECT ContactManagerAutoID,ContactTitle,MembershipNumber FROM ST_ContactManager WHERE ContactSubTypeID=? AND IsDeleted=0 ORDER BY ContactTitle", CInt(clsContactManager.ContactSubType.CUSTOMER))
    End Function

    Private Sub LoadForms(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim frm As Form = Nothing
            ' The sender is one of the labels built by AddScreen, so the cast holds and its Name
            ' picks the screen.
            Select Case DirectCast(sender, Label).Name
                Case "lblMembers" : frm = New ContactsManager(clsContactManager.ContactSubType.CUSTOMER)
                Case "lblStaff" : frm = New ContactsManager(clsContactManager.ContactSubType.STAFF)
                Case "lblMembership" : frm = New ManageMembership(Members(), "ContactManagerAutoID", "ContactTitle", "MembershipNumber", clsContactManager.ContactSubType.STAFF)
                Case "lblReceipts" : frm = New ManageReceipts(Members(), "ContactManagerAutoID", "ContactTitle", "MembershipNumber")
                Case "lblPackages" : frm = New ManagePackage()
                Case "lblAccountsReports" : frm = New AccountsLibReport(Members(), "ContactManagerAutoID", "ContactTitle", "MembershipNumber")
                Case "lblCashDrawer"
                    ' The cash drawer needs a starting amount first; cancelling the box opens
                    ' nothing.
                    Dim Amount As New NumericInputBox("Amount", 0, Nothing)
                    Amount.ShowDialog()
                    If Amount.GetResults.ReturnType <> MyReturnType.SELECT_CLOSE Then Exit Sub
                    ' Val reads the entered text as a number, so an empty box gives 0.
                    frm = New CashDrawer(Val(Amount.GetResults.ReturnValue))
                Case "lblInvoiceGroups" : frm = New ManageInvoiceGroup()
                Case "lblPrinterSettings"
                    ' Printer settings get a one-row table holding only this machine: its name and
                    ' the MAC address that License.Info reports.
                    Dim Machines As New DataTable
                    Machines.Columns.Add("MachineName")
                    Machines.Columns.Add("MachineID")
                    Machines.Rows.Add(Environment.MachineName, License.Info.LocalMACAddress)
                    frm = New PrinterSetting(Machines)
                Case "lblDatabaseBackup" : frm = New DatabaseBackup()
                Case "lblSynchronizeDatabase" : frm = New SynchronizeDatabase()
                Case "lblChangePassword" : frm = New ChangePassword(CurrentUser.UserID)
                ' The picture file sits in the program's own folder, whatever the current
                ' directory is.
                Case "lblWebCam" : frm = New WebCam(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebCam.jpg"))
                Case "lblManagementStudio" : frm = New RalbeVelFrameWorkManagementStudio()
            End Select
            ' Each click builds a new form and shows it modally, so the main window waits until
            ' that screen closes.
            frm.ShowDialog()
        Catch ex As Exception
            Call ShowError(Err)
        End Try
    End Sub
End Class
