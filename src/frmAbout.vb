''' <summary>
''' Help, About: the program's name and version.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents OkButton As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.NameLabel = New System.Windows.Forms.Label With {.Location = New Point(16, 16), .Size = New Size(280, 20), .Font = New Font("Tahoma", 10.0!, FontStyle.Bold)}
        Me.VersionLabel = New System.Windows.Forms.Label With {.Location = New Point(16, 40), .Size = New Size(280, 20)}
        Me.OkButton = New System.Windows.Forms.Button With {.Location = New Point(224, 72), .Size = New Size(72, 24), .Text = "OK"}
        Me.Controls.AddRange(New Control() {Me.NameLabel, Me.VersionLabel, Me.OkButton})
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New Size(312, 108)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = gMainForm.Icon
        Me.Text = "About " & gMainForm.Text
        Me.NameLabel.Text = gMainForm.Text
        Me.VersionLabel.Text = "Version " & GetType(frmAbout).Assembly.GetName().Version.ToString
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.Close()
    End Sub
End Class
