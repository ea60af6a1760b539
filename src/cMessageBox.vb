''' <summary>
''' Shows a non-modal, shadowed message with either an OK button or a Yes/No pair and an optional
''' countdown, then stores the answer in Results. Display sets up the buttons and timers and shows
''' the form. The button handlers and TimeoutTimer set Results before closing, and the Closing
''' handler refuses to close while Results is still zero. DefaultNo must be set before Display,
''' because it picks the accept button and the initial focus.
''' </summary>
Public Class cMessageBox

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams

            If EnvironmentInfo.IsDropShadowSupported() And Not EnvironmentInfo.IsRemoteSession() Then
                ' DropShadow
                cp.ClassStyle = cp.ClassStyle Or &H20000
            End If

            Return cp
        End Get
    End Property

    ''' <summary>
    ''' These values match the standard Windows message box result codes IDOK, IDYES and IDNO.
    ''' </summary>
    Public Enum enumResults
        OK = 1
        Yes = 6
        No = 7
    End Enum

    Private myResults As Integer
    Public Property Results() As Integer
        Get
            Return myResults
        End Get
        Set(ByVal Value As Integer)
            myResults = Value
        End Set
    End Property

    Public DefaultNo As Boolean

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        myResults = enumResults.OK
        Me.Close()
    End Sub

    Public Sub Display(ByVal Description As String, ByVal Buttons As Integer, ByVal Title As String, Optional ByVal Timeout As Integer = 30)
        Me.Text = Title
        Me.Icon = gMainForm.Icon

        Me.MessageLabel.Text = Description
        ' Only 0 (OK) and 4 (Yes/No) are handled; any other value leaves button visibility as
        ' designed.
        Select Case Buttons
            Case 0
                YesButton.Visible = False
                NoButton.Visible = False
                OkButton.Visible = True
                Me.AcceptButton = OkButton
            Case 4    ' yes/no
                YesButton.Visible = True
                NoButton.Visible = True
                OkButton.Visible = False
                If Me.DefaultNo Then
                    Me.AcceptButton = NoButton
                Else
                    Me.AcceptButton = YesButton
                End If
        End Select

        If Timeout > 0 Then
            ' The timeout is given in seconds and the timer takes milliseconds, so the default of
            ' 30 becomes 30000.
            TimeoutTimer.Interval = (Timeout * 1000)
            TimeoutTimer.Enabled = True
            DisplayTimer.Enabled = True
            TimerLabel.Text = Timeout
        End If

        MyBase.Show()
        ' Toggling TopMost brings the new form to the front without keeping it above other
        ' windows.
        Me.TopMost = True
        Me.TopMost = False
        If Me.DefaultNo Then
            NoButton.Focus()
        End If
    End Sub

    Private Sub YesButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YesButton.Click
        myResults = enumResults.Yes
        Me.Close()
    End Sub

    Private Sub NoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoButton.Click
        myResults = enumResults.No
        Me.Close()
    End Sub

    Private Sub cMessageBox_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If myResults = 0 Then
            ' Zero means no answer yet, so the window stays open until a button or the timeout
            ' sets a result.
            e.Cancel = True
        End If
    End Sub

    Private Sub TimeoutTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeoutTimer.Tick
        If OkButton.Visible Then myResults = enumResults.OK
        ' A timed-out Yes/No prompt records -1, a nonzero value distinct from Yes and No, so the
        ' close is allowed.
        If YesButton.Visible Then myResults = -1
        Me.Close()
    End Sub

    Private Sub DisplayTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayTimer.Tick
        If Val(TimerLabel.Text) > 0 Then
            TimerLabel.Text = Val(TimerLabel.Text) - 1
        End If
    End Sub
End Class
