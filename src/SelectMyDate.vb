' Lets the user pick a day on a month calendar and reports whether the pick was confirmed. Before
' the form is shown, callers set MyDate or MyDateString, which moves the calendar to that date
' and, if no title was given, uses the date as the title. Loading resets the result to CLOSE. Only
' the select label or Enter in the calendar changes it to SELECT_CLOSE and writes the chosen day
' into both date fields before closing.
Option Explicit On
Option Strict On

Imports MelmeRia.DLLObjects

Public Class SelectMyDate

#Region "Properties"
    Private _Title As String = Nothing
    Private _SelectDateString As String = Nothing
    ''' <summary>
    ''' MyDate returns this value until a date is set or selected.
    ''' </summary>
    Private _SelectDate As Date = CType("1 JAN 1800 00:00:00", Date)


    Private _Result As MyReturnType

    Public Property MyDateString() As String
        Get
            Return _SelectDateString
        End Get
        Set(ByVal value As String)
            _SelectDateString = value
            ' The string is parsed by CType with no Try around it, so text that cannot convert
            ' makes the setter throw to the caller.
            _SelectDate = CType(_SelectDateString, Date)
            mcalenderDateSelection.SetDate(_SelectDate)

            ' A title passed to the constructor is kept; otherwise the first date set becomes the
            ' title.
            If _Title = Nothing Then _Title = _SelectDateString
        End Set
    End Property
    Public Property MyDate() As Date
        Get
            Return _SelectDate
        End Get
        Set(ByVal value As Date)
            _SelectDate = value
            ' The text form is always the day, the abbreviated month name and a four-digit year,
            ' matching what lblSelect_Click writes.
            _SelectDateString = Format(_SelectDate, "dd MMM yyyy")
            mcalenderDateSelection.SetDate(_SelectDate)

            If _Title = Nothing Then _Title = _SelectDateString
        End Set
    End Property
    Public ReadOnly Property GetResults() As DLLObjects.MyReturnType
        Get
            Return _Result
        End Get
    End Property
#End Region

#Region "Constructors"
    Sub New()
        MyBase.New()
        Try
            InitializeComponent()
            ApplySkin()

            _Title = Nothing
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Sub New(ByVal Title As String)
        MyBase.New()
        Try
            InitializeComponent()
            ApplySkin()

            _Title = Title
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub

    Private Sub ApplySkin()
        Try
            Skin.SkinForm(Me)
            Skin.SkinPanel(pnlSelectDate, Nothing)
            Skin.SkinTitle(lblTitle, Nothing)

            mcalenderDateSelection.TitleBackColor = Skin.MySkin.GridSelectedBackGroundColor
            mcalenderDateSelection.TitleForeColor = Skin.MySkin.GridSelectedForeColor
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Form Methods"
    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mcalenderDateSelection.Focus()
            lblTitle.Text = _Title

            ' With CLOSE as the default, Escape, Ctrl+Q, the return label and the window's own
            ' close all report no selection.
            _Result = MyReturnType.CLOSE
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                ' The Boolean converts to -1 when Control is the modifier, and -1 And Keys.Q gives
                ' Keys.Q; without Control it converts to 0, so this case matches only Keys.None.
                Case CType(CInt(e.Modifiers = Keys.Control) And Keys.Q, Keys)
                    Close()
                Case Keys.Escape
                    Close()
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

#Region "Control Methods"
    Private Sub lblReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        _Result = MyReturnType.CLOSE
        Close()
    End Sub
    Private Sub lblSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        _Result = MyReturnType.SELECT_CLOSE

        ' When a range is selected, its first day is used, with the time dropped.
        _SelectDate = mcalenderDateSelection.SelectionRange.Start.Date
        _SelectDateString = Format(_SelectDate, "dd MMM yyyy")

        Close()
    End Sub

    Private Sub mcalenderTodaysDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mcalenderDateSelection.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ' The select handler ignores its arguments, so passing Nothing is enough.
                    Call lblSelect_Click(Nothing, Nothing)
            End Select
        Catch ex As Exception
            ShowError(Err)
        End Try
    End Sub
#End Region

End Class
