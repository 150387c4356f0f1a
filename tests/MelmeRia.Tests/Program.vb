Imports System.Diagnostics

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: InProgramFolder>

''' <summary>Gives the program its base folder before a test method (which may touch DLLObjects) runs.</summary>
Public Class InProgramFolderAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute
    Public Overrides Sub Before(ByVal methodUnderTest As Reflection.MethodInfo)
        Assert.NotNull(Program.Folder)
    End Sub
End Class

''' <summary>
''' Starts the program as its Start module does, on a fresh database built from BRIMEZA.sql: the
''' splash (licence, database, demo meter, the Register dialog answered "Remind me Later") and the
''' login of the built-in administrator. Dialogs that a job opens are answered by Answer.
''' </summary>
Public Module Program
    Public ReadOnly Folder As String = ProgramFolder()
    Public Const AdminPassword As String = "admin"
    Public ReadOnly ErrorLog As String = Path.Combine(Environment.CurrentDirectory, "RalbeVel2X.CSV")
    ''' <summary>The text of each MessageBox2 shown since the last FreshInstall; each is closed at once.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private CloseMessages As Answer(Of MessageBox2)
    Private Yes As Boolean

    ''' <summary>
    ''' The program joins file names straight onto its base folder, which ends in a separator when
    ''' the program runs on its own; under the test host it does not, so it is given one.
    ''' </summary>
    Private Function ProgramFolder() As String
        Dim Base As String = AppDomain.CurrentDomain.BaseDirectory
        If Not Base.EndsWith("/") Then
            Dim Setup As Object = GetType(AppDomain).GetProperty("SetupInformationNoCopy", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(AppDomain.CurrentDomain)
            Setup.ApplicationBase = Base & "/"
        End If
        Return AppDomain.CurrentDomain.BaseDirectory
    End Function

    ''' <summary>A new database, and no licence key when FirstStart is set.</summary>
    Public Sub FreshInstall(Optional ByVal FirstStart As Boolean = False)
        If CloseMessages IsNot Nothing Then CloseMessages.Dispose()
        CloseMessages = New Answer(Of MessageBox2)(Sub(f)
                                                      Messages.Add(f.lblMessage.Text)
                                                      If Yes Then Click(f.lblSelect) Else f.Close()
                                                  End Sub)
        If DB IsNot Nothing Then DB.Close()
        DB = Nothing : CurrentUser = Nothing : CloseApplication = False
        If FirstStart Then File.Delete(Path.Combine(Folder, "LICENSE.Key"))
        Directory.CreateDirectory(Path.Combine(Folder, "DATABASE"))
        MakeDatabase(Path.Combine(Folder, "DATABASE", "BRIMEZA.mdb"))
        File.Delete(ErrorLog)
        Messages.Clear()
    End Sub

    ''' <summary>Builds a database file from the program's script with the sqlite3 command.</summary>
    Public Sub MakeDatabase(ByVal FileName As String, Optional ByVal ExtraSQL As String = "")
        File.Delete(FileName)
        Dim Info As New ProcessStartInfo("sqlite3", """" & FileName & """") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using Maker As Process = Process.Start(Info)
            Maker.StandardInput.Write(File.ReadAllText(Path.Combine(Folder, "BRIMEZA.sql")) & ExtraSQL)
            Maker.StandardInput.Close()
            Maker.WaitForExit()
        End Using
    End Sub

    ''' <summary>One start of the program's splash; True when the program goes on.</summary>
    Public Function Splash() As Boolean
        CloseApplication = False
        Using New Answer(Of Register)(Sub(f) f.cmdSkip.PerformClick())
            Dim MySplash As New MelmeRia.Splash(True)
            MySplash.TableName = "ST_Membership"
            MySplash.DemoCount = 100
            MySplash.ShowDialog()
        End Using
        Return Not CloseApplication
    End Function

    ''' <summary>A fresh database, the start and the administrator's login.</summary>
    Public Sub Start()
        FreshInstall(Not File.Exists(Path.Combine(Folder, "LICENSE.Key")))
        If Not Splash() Then Messages.Clear() : Assert.True(Splash(), "the second start goes on")
        Assert.True(Login.LogIn("999", AdminPassword))
    End Sub

    ''' <summary>The errors the program reported (ShowError and ShowMessage keep them in RalbeVel2X.CSV).</summary>
    Public Function Errors() As String
        Return If(File.Exists(ErrorLog), File.ReadAllText(ErrorLog), "")
    End Function

    ''' <summary>Clicks the main window's screen label Name; Work drives the form of type T it opens, which is closed after.</summary>
    Public Sub OpenScreen(Of T As Form)(ByVal Name As String, ByVal Work As Action(Of T))
        Using Main As New MainWindow(), Opened As New Answer(Of T)(Sub(f)
                                                                         Work(f)
                                                                         f.Close()
                                                                     End Sub)
            Main.Show()
            Click(Main.pnlContents.Controls(Name))
        End Using
    End Sub

    ''' <summary>The rows of a query, fields joined by " " and rows by "|".</summary>
    Public Function Rows(ByVal SQL As String) As String
        Return String.Join("|", DB(SQL).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
    End Function

    ''' <summary>Presses Keys on a form whose KeyPreview handler is KeyOperations.</summary>
    Public Sub Press(ByVal Target As Form, ByVal Key As Keys)
        Raise(Target, "KeyOperations", New KeyEventArgs(Key))
    End Sub

    ''' <summary>A label's (or any control's) click, as the user's.</summary>
    Public Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Runs Job with every MessageBox2 question answered yes (otherwise they are closed: no).</summary>
    Public Sub SayYes(ByVal Job As Action)
        Yes = True
        Try
            Job()
        Finally
            Yes = False
        End Try
    End Sub

    ''' <summary>Runs Work under a culture that writes decimals with a comma.</summary>
    Public Sub InCommaCulture(ByVal Work As Action)
        Dim Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Work()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Culture
        End Try
    End Sub

    ''' <summary>A form's handler, called as its control's event would.</summary>
    Public Sub Raise(ByVal Target As Object, ByVal Handler As String, Optional ByVal e As EventArgs = Nothing)
        Target.GetType.GetMethod(Handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(Target, New Object() {Nothing, If(e, EventArgs.Empty)})
    End Sub
End Module

''' <summary>
''' While it lives, each form of type T that opens is handed to Respond once (on the UI thread, from
''' a timer that runs inside the modal loops).
''' </summary>
Public Class Answer(Of T As Form)
    Implements IDisposable
    Private WithEvents Ticker As New Timer With {.Interval = 50}
    Private ReadOnly Respond As Action(Of T)
    Private ReadOnly Answered As New List(Of Form)
    Private Failure As Exception

    Public Sub New(ByVal Respond As Action(Of T))
        Me.Respond = Respond
        Ticker.Start()
    End Sub

    Private Sub Look(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf Open Is T AndAlso Open.Visible AndAlso Not Answered.Contains(Open) Then
                Answered.Add(Open)
                Try
                    Respond(DirectCast(Open, T))
                Catch ex As Exception
                    Failure = If(Failure, New Exception("While " & GetType(T).Name & " was open", ex))
                    Open.Close()
                End Try
            End If
        Next
    End Sub

    ''' <summary>Ends the answers; a failure in one of them fails the test here.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
        If Failure IsNot Nothing Then Throw Failure
    End Sub
End Class
