''' <summary>
''' Display Message Box (MessageBox2)
''' </summary>
''' <remarks>Possible Options:
'''    1. Skin (Form)
'''    2. Icons (None, Info, Question, Warning, Error)
'''    3. Timer (Optional Auto-Close)
'''    4. Beep to Alert (Optional)
''' </remarks>
Public Class MessageBox2

    Private _Text As String = Nothing
    Private _Title As String = Nothing
    Private _MessageIcons As MessageIcons = MessageIcons.None
    Private _Beep As Boolean = False
    Private _TimeOut As Short = 5
    Private _Font As New Font("verdana", 14, FontStyle.Regular)
    Private _SelectCloseOnEnter As Boolean = False
    Private _Result As DLLObjects.MyReturnType = DLLObjects.MyReturnType.CLOSE
    Private bIsQuery As Boolean = False

    ''' <summary>
    ''' Skin Message Type
    ''' </summary>
    Public Enum MessageIcons As Integer
        None
        Help
        Question
        ShowError
        Warning
    End Enum

    ''' <summary>
    ''' Return results of MessageBox2 MyResults
    ''' </summary>
    ''' <value>Custom Results: (MyReturnType.SELECT_CLOSE, MyReturnType.CLOSE)</value>
    ''' <returns>Custom Results:  </returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GetResults() As DLLObjects.MyReturnType
        Get
            ' SELECT_CLOSE comes only from the select label or Enter. Every other way of closing,
            ' including the timeout, reports CLOSE.
            Return _Result
        End Get
    End Property

    ''' <summary>
    ''' Create MessageBox2 using user and calling method parameters
    ''' </summary>
    ''' <param name="Text"></param>
    ''' <param name="Title"></param>
    ''' <param name="Icon"></param>
    ''' <param name="bBeep"></param>
    ''' <param name="TimeOut"></param>
    ''' <param name="TextFont"></param>
    ''' <param name="SelectCloseOnEnter"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Text As String, _
                   ByVal Title As String, _
                   Optional ByVal Icon As MessageIcons = MessageIcons.None, _
                   Optional ByVal bBeep As Boolean = False, _
                   Optional ByVal TimeOut As Short = 5, _
                   Optional ByVal TextFont As Font = Nothing, _
                   Optional ByVal SelectCloseOnEnter As Boolean = False)
        MyBase.New()

        'Initialize form
        Me.InitializeComponent()
        ' This runs before the fields are set. A skin failure is swallowed, and the form keeps its
        ' designer colours.
        Me.ApplySkin()

        'Initialize variables
        Me._Text = Text
        Me._Title = Title
        Me._MessageIcons = Icon
        Me._Beep = bBeep
        Me._TimeOut = TimeOut
        Me._SelectCloseOnEnter = SelectCloseOnEnter
        If TextFont IsNot Nothing Then
            ' Nothing keeps the default Verdana 14 font.
            Me._Font = TextFont
        End If

    End Sub

#Region " Subroutines "

    ''' <summary>
    ''' Apply the correct skin and color information to main objects on form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ApplySkin()
        Try
            'Apply form skin
            DLLObjects.Skin.SkinForm(Me)
            DLLObjects.Skin.SkinTitle(Me.lblTitle, Nothing)
            Me.pnlMain.BackColor = DLLObjects.Skin.MySkin.TextNarrationColor
            Me.lblMessage.BackColor = DLLObjects.Skin.MySkin.TextNarrationColor
            Me.lblTimeOut.ForeColor = DLLObjects.Skin.MySkin.SubTitleColor
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Show the Message Box and initialize all neccessary components
    ''' </summary>
    ''' <param name="sender">Object Sender</param>
    ''' <param name="e">Event Arguments</param>
    ''' <remarks></remarks>
    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Determine Icon
            Select Case _MessageIcons
                Case MessageBox2.MessageIcons.None
                    Me.picIcon.Image = My.Resources.ChatIcon
                Case MessageBox2.MessageIcons.Help
                    Me.picIcon.Image = My.Resources.Help
                Case MessageBox2.MessageIcons.Question
                    Me.picIcon.Image = My.Resources.Question
                    bIsQuery = True
                Case MessageBox2.MessageIcons.ShowError
                    Me.picIcon.Image = My.Resources.Remove
                    ' FormLoad runs after ApplySkin, so this overrides the skin colour. The
                    ' transparent message label lets it show through.
                    Me.pnlMain.BackColor = System.Drawing.Color.MistyRose
                    Me.lblMessage.BackColor = System.Drawing.Color.Transparent
                Case MessageBox2.MessageIcons.Warning
                    Me.picIcon.Image = My.Resources.Warning
            End Select

            'Set Components
            Me.lblMessage.Font = Me._Font
            Me.lblMessage.Text = Me._Text
            Me.lblTitle.Text = Me._Title
            ' Zero means no auto-close. The timer stays off unless Ctrl+Space starts it.
            If Me._TimeOut <> 0 Then
                Me.TimerAutoClose.Enabled = True
            End If

            'Initialize Result
            Me._Result = DLLObjects.MyReturnType.CLOSE
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Key Operations
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub KeyOperations(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.Escape '(==lblReturn_Click)ESC -> Return/Close
                    Call Me.lblReturn_Click(Nothing, Nothing)
                ' The comparison runs before And, so this case value is Enter while Ctrl is held
                ' and Keys.None otherwise. A plain Enter therefore falls through to the later
                ' Enter case. This case must stay above it.
                Case Keys.Enter And e.Modifiers = Keys.Control 'CTRL -> ENTER -> SELECT
                    ' Ctrl+Enter selects even for a question, whatever SelectCloseOnEnter says.
                    Call Me.lblSelect_Click(Nothing, Nothing)
                ' Same pattern as Ctrl+Enter. The toggle keeps _TimeOut, so resuming continues the
                ' countdown from where it paused.
                Case Keys.Space And e.Modifiers = Keys.Control 'CTRL -> SPACE -> PAUSE
                    If Me.TimerAutoClose.Enabled = True Then
                        Me.TimerAutoClose.Enabled = False
                    Else
                        Me.TimerAutoClose.Enabled = True
                    End If
                Case Keys.Enter 'ENTER -> SELECT
                    ' Plain Enter selects at once unless the icon is Question. bIsQuery is set
                    ' only in FormLoad.
                    If bIsQuery = False Then
                        Call Me.lblSelect_Click(Nothing, Nothing)
                    End If
                    ' For a question, plain Enter selects only when the caller asked for it.
                    If bIsQuery And _SelectCloseOnEnter = True Then
                        Call Me.lblSelect_Click(Nothing, Nothing)
                    End If
            End Select
        Catch ex As Exception
            RalbeVel20Functions.ShowError(Err())
        End Try
    End Sub

    ''' <summary>
    ''' Ensures that AutoClosing Timer is terminated to enhance performance
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MessageBox2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stopping here keeps a pending tick from calling Close again after the form has closed.
        Me.TimerAutoClose.Stop()
    End Sub

#Region " Controls "

    ''' <summary>
    ''' Return Closes Dialog
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReturn.Click
        _Result = DLLObjects.MyReturnType.CLOSE
        Me.Close()
    End Sub

    ''' <summary>
    ''' Select Closes Dialog and continues the command
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSelect.Click
        _Result = DLLObjects.MyReturnType.SELECT_CLOSE
        Me.Close()
    End Sub

    ''' <summary>
    ''' Timer to Close plus pause added
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TimerAutoClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAutoClose.Tick
        'Decrement
        Me.lblTimeOut.Text = _TimeOut.ToString()
        ' The label shows the value before the decrement. With TimeOut 5 and a 1000 ms interval,
        ' the ticks show 5, 4, 3, 2, 1 and the window closes on the fifth tick, about five seconds
        ' after load. Until the first tick the label shows "...".
        _TimeOut -= 1S
        ' Zero or below closes the window, so a negative TimeOut, or a countdown started with
        ' Ctrl+Space after a zero TimeOut, closes on its first tick.
        If _TimeOut <= 0 Then
            _Result = DLLObjects.MyReturnType.CLOSE
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Pauses the Timer
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lblTimeOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTimeOut.Click
        ' A click only pauses. Ctrl+Space resumes.
        Me.TimerAutoClose.Stop()
    End Sub

#End Region

#End Region

End Class
