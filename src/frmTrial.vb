' Tracks how many days the program has been in trial use and gates continued use on that count. On
' load, IncDays reads an encrypted record of a first-use and a last-use time from a file in the
' system folder, creating the file on first run. It rewrites the last-use half with the current
' time and returns the day count. Above 15 days, Load leaves the evaluate button as it is;
' otherwise a timer enables it after one interval. Closing the form any way other than through the
' evaluate button ends the whole application.
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.IO

Public Class frmTrial
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set only by the evaluate button; while it is False, the Closing handler ends the
    ''' application.
    ''' </summary>
    Private blnCanClose As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Function IncDays() As Integer
        Dim strPath As String = Environment.GetFolderPath(Environment.SpecialFolder.System) & "\" & AppState.Encryption.Decrypt("21eB4C2CEA935600")
        Dim strDays As String
        Dim dtmBase, dtmLastUsed As Date
        Dim intPosition As Integer
        Dim objFile As System.IO.FileStream
        Dim objWriter As System.IO.StreamWriter

        If Not File.Exists(strPath) Then
            objFile = New System.IO.FileStream(strPath, IO.FileMode.Create, IO.FileAccess.Write)
            objWriter = New System.IO.StreamWriter(objFile)
            ' A new record holds the same time twice, so a first run counts as day 1.
            strDays = Format$(CStr(Now) & "|" & CStr(Now), "")
            strDays = AppState.Encryption.Encrypt(strDays)
            objWriter.Write(strDays)
            objWriter.Close()
            objFile.Close()
        End If

        Dim objReader As System.IO.StreamReader = System.IO.File.OpenText(strPath)
        strDays = objReader.ReadLine
        objReader.Close()
        strDays = AppState.Encryption.Decrypt(strDays)

        ' The separator position splits the record into its base date and its last-use date; if no
        ' bar is found, a second marker is searched for instead.
        intPosition = InStr(1, strDays, "|", vbBinaryCompare)
        If intPosition = 0 Then
            intPosition = InStr(1, strDays, _
                    "74657954", vbBinaryCompare)
        End If

        dtmBase = CDate(Mid(strDays, 1, intPosition - 1))
        dtmLastUsed = CDate(Mid(strDays, intPosition + 1))
        ' The file is recreated with the original base date kept and the current time as the new
        ' last-use value.
        objFile = New System.IO.FileStream(strPath, IO.FileMode.Create, IO.FileAccess.Write)
        objWriter = New System.IO.StreamWriter(objFile)
        strDays = dtmBase & "|" & CStr(Now)
        objWriter.Write(AppState.Encryption.Encrypt(strDays))
        objWriter.Close()
        objFile.Close()

        ' Fires when today is more than one day earlier than the stored last-use date. For
        ' example, last used on the 10th and run on the 8th gives -2, and End then stops the
        ' program.
        If DateDiff(DateInterval.Day, dtmLastUsed, Now) < -1 Then
            MsgBox("4a897aF022DdDa848e9F1700", vbOKOnly, _
                "FC9b2aF495A1D7ED0d8Cf7be")
            End

        End If

        ' The count is inclusive: a base date of today gives 1, and a base date 15 days back gives
        ' 16, which Load treats as past the limit.
        IncDays = DateDiff(DateInterval.Day, dtmBase, Now) + 1

    End Function

    Private Sub frmTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = gMainForm.Icon
        Me.Text = gMainForm.Text & "BC9E477b"
        Me.Cursor = Cursors.WaitCursor
        Dim intDays As Integer = IncDays()
        If intDays > 15 Then
            Me.DaysUsedLabel.Text = "a79Dd514BB81"
            Me.Cursor = Cursors.Arrow
        Else
            Me.DaysUsedLabel.Text = "9AcfD4ba" & _
                intDays.ToString & "9588CDafA5953da49fCfb46C"
            Me.EnableTimer.Enabled = True
        End If
        Me.TopMost = True

    End Sub

    Private Sub tmrEnable_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnableTimer.Tick
        Me.EnableTimer.Enabled = False
        Me.Cursor = Cursors.Arrow
        Me.CmdEvaluate.Enabled = True
    End Sub

    Private Sub cmdEvaluate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdEvaluate.Click
        Me.blnCanClose = True
        Me.Close()
    End Sub

    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRegister.Click
        System.Diagnostics.Process.Start("6CE7DBC4Ff4e5cdF4Cde9e8d")
        End
    End Sub

    Private Sub frmTrial_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' End terminates the process rather than only this form, so dismissing the trial screen
        ' does not lead on into the application.
        If Not Me.blnCanClose Then End
    End Sub
End Class
