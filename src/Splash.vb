''' <summary>
''' Runs the application's startup checks in order when the form loads: license validation, database
''' connection, demo evaluation, login configuration, application info, an optional registration
''' prompt, then loading queries into the shared DLLObjects state. Each failing step sets
''' DLLObjects.CloseApplication and closes the form early, so the later steps never run. TableName
''' and DemoCount must be set before the form loads, because the demo check reads them.
''' </summary>
Public Class Splash

    ''' <summary>
    ''' Left as Nothing, the load handler sets evaluation to 100, so startup ends at the evaluation
    ''' check.
    ''' </summary>
    Private _TableName As String = Nothing
    Public WriteOnly Property TableName() As String
        Set(ByVal value As String)
            _TableName = value
        End Set
    End Property

    Private _ValidateLicence As Boolean = True

    ''' <summary>
    ''' Initialising an Integer to Nothing gives 0.
    ''' </summary>
    Private _DemoCount As Integer = Nothing
    Public WriteOnly Property DemoCount() As Integer
        Set(ByVal value As Integer)
            _DemoCount = value
        End Set
    End Property
    ''' <summary>
    ''' The flag is passed to License10 and also decides whether the registration dialog appears.
    ''' </summary>
    Public Sub New(Optional ByVal ValidateLicence As Boolean = True)
        InitializeComponent()
        _ValidateLicence = ValidateLicence
    End Sub

    Public Sub SplashLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DLLObjects.Skin.SkinForm(Me)
        DLLObjects.Skin.SkinSubTitle(lblStatus, Nothing)

        picSplashImage.Image = DLLObjects.Skin.MySkin.SplashImage

        ' Showing the form and pumping messages first lets the splash paint before the blocking
        ' checks start.
        Me.Show()
        Application.DoEvents()

        'Verifying License

        lblStatus.Text = "Verifying License"
        Application.DoEvents()
        ' The license is stored globally because later steps read its Info.
        DLLObjects.License = New License10(_ValidateLicence)
        If DLLObjects.License.IsValid = False Then
            Beep()
            ShowMessage(MessageIconType.ErrorMessage, DLLObjects.License.Responce, "Invalid License Key", True, False)
            DLLObjects.CloseApplication = True
            Me.Close()
            Exit Sub
        End If

        'Connecting Database
        lblStatus.Text = "Connecting to Database"
        Application.DoEvents()

        Dim varSQLServerConnection As String = Nothing
        Dim m_CreateConnection As Boolean = False
        Dim sDBPath As String = (System.AppDomain.CurrentDomain.BaseDirectory.ToString) & "DATABASE\BRIMEZA.mdb"
        Dim m_OLEDBConcection As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=varDBPath;Persist Security Info=False"
        ' If the base directory is C:\App\, the data source becomes C:\App\DATABASE\BRIMEZA.mdb.
        m_OLEDBConcection = m_OLEDBConcection.Replace("varDBPath", sDBPath)
        ' A placeholder or unset connection string leads to setup only when a table name is given.
        ' Otherwise the Jet database is opened, and setup runs only if the connection is invalid.
        If DLLObjects.License.Info.ConnectionString = "DATABASE_CONNECTION_STRING" Or DLLObjects.License.Info.ConnectionString = Nothing Then
            If _TableName <> Nothing Then
                m_CreateConnection = True
            End If
        Else
            DLLObjects.DB = New DB30(m_OLEDBConcection)
            DLLObjects.DB.Connect()
            If DLLObjects.DB.IsValid = False Then
                m_CreateConnection = True
            End If
        End If

        ' Writes the Jet string into the license and asks for a restart. The form closes whether
        ' or not the message was shown.
        If m_CreateConnection = True Then
            varSQLServerConnection = m_OLEDBConcection
            If varSQLServerConnection <> Nothing Then
                DLLObjects.License.UpdateConnectionString(varSQLServerConnection)
                Dim msg As New MessageBox2("Connection Succeeded Please Restart the Application", "Connection Wizard", MessageBox2.MessageIcons.Warning, False, 5, Nothing, False)
                msg.ShowDialog()
            End If
            DLLObjects.CloseApplication = True
            Me.Close()
            Exit Sub
        End If

        lblStatus.Text = "Verifying for Demo Version"
        Application.DoEvents()

        'Verifying the evaluation version
        Dim m_EvaluationPercentage As Double = 0

        ' A demo check returning, say, 100 or more ends startup below. A non-demo license keeps 0.
        If _TableName = Nothing Then
            m_EvaluationPercentage = 100
        ElseIf DLLObjects.License.Info.IsDemoVersion = True Then
            m_EvaluationPercentage = CheckDemoVersion(_TableName, _DemoCount)
        End If

        'Check Login Config
        CheckLoginConfig()

        'Get Applicaiton Information
        DLLObjects.ApplicationInfo = New AppInfo10(DLLObjects.License.Info.ApplicationID)

        If DLLObjects.License.Info.IsDemoVersion = True Or DLLObjects.License.Info.IsRenwalRequired = True Then
            ' With license validation off, the registration dialog is skipped even for demo or
            ' renewal licenses.
            If _ValidateLicence = True Then
                Dim frm As New Register
                frm.SetEvaluationPercenage = m_EvaluationPercentage
                frm.ShowDialog()
                frm = Nothing
            End If
        End If

        If m_EvaluationPercentage >= 100 Then
            DLLObjects.CloseApplication = True
            Me.Close()
            Exit Sub
        End If

        lblStatus.Text = "Loding Application Information"
        Application.DoEvents()
        ' This line is reached only after the database was created above, because a missing table
        ' name or a failed connection exits earlier.
        If DLLObjects.DB.IsValid = True Then
            DLLObjects.LoadQuery = New LoadQuery20(DLLObjects.ApplicationInfo.ApplicationAutoID)
        End If
        Me.Close()
    End Sub
End Class
