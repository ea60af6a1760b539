''' <summary>
''' Which of the message form's buttons Enter presses.
''' </summary>
Public Enum DefaultButton
    None
    Button1
    Button2
    Button3
End Enum

''' <summary>
''' The form that ErrorDialog fills: title, summary, message and details, up to three buttons
''' from the right, and an icon. Each button closes the form with the result its text names.
''' </summary>
Public Class MessageForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents IconPicture As System.Windows.Forms.PictureBox
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SummaryLabel As System.Windows.Forms.Label
    Friend WithEvents MessageText As System.Windows.Forms.TextBox
    Friend WithEvents DetailsText As System.Windows.Forms.TextBox
    Friend WithEvents LeftButton As System.Windows.Forms.Button
    Friend WithEvents MiddleButton As System.Windows.Forms.Button
    Friend WithEvents RightButton As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.IconPicture = New System.Windows.Forms.PictureBox
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.SummaryLabel = New System.Windows.Forms.Label
        Me.MessageText = New System.Windows.Forms.TextBox
        Me.DetailsText = New System.Windows.Forms.TextBox
        Me.LeftButton = New System.Windows.Forms.Button
        Me.MiddleButton = New System.Windows.Forms.Button
        Me.RightButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'IconPicture
        '
        Me.IconPicture.Location = New System.Drawing.Point(12, 12)
        Me.IconPicture.Size = New System.Drawing.Size(32, 32)
        Me.IconPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.TitleLabel.Location = New System.Drawing.Point(56, 12)
        Me.TitleLabel.Size = New System.Drawing.Size(400, 20)
        '
        'SummaryLabel
        '
        Me.SummaryLabel.Location = New System.Drawing.Point(56, 36)
        Me.SummaryLabel.Size = New System.Drawing.Size(400, 32)
        '
        'MessageText
        '
        Me.MessageText.Location = New System.Drawing.Point(12, 76)
        Me.MessageText.Multiline = True
        Me.MessageText.ReadOnly = True
        Me.MessageText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MessageText.Size = New System.Drawing.Size(444, 64)
        '
        'DetailsText
        '
        Me.DetailsText.Location = New System.Drawing.Point(12, 148)
        Me.DetailsText.Multiline = True
        Me.DetailsText.ReadOnly = True
        Me.DetailsText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DetailsText.Size = New System.Drawing.Size(444, 120)
        '
        'LeftButton, MiddleButton, RightButton
        '
        Me.LeftButton.Location = New System.Drawing.Point(222, 280)
        Me.LeftButton.Size = New System.Drawing.Size(75, 24)
        Me.LeftButton.TabIndex = 1
        Me.MiddleButton.Location = New System.Drawing.Point(302, 280)
        Me.MiddleButton.Size = New System.Drawing.Size(75, 24)
        Me.MiddleButton.TabIndex = 2
        Me.RightButton.Location = New System.Drawing.Point(382, 280)
        Me.RightButton.Size = New System.Drawing.Size(75, 24)
        Me.RightButton.TabIndex = 3
        '
        'MessageForm
        '
        Me.ClientSize = New System.Drawing.Size(468, 316)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.IconPicture, Me.TitleLabel, Me.SummaryLabel, Me.MessageText, Me.DetailsText, Me.LeftButton, Me.MiddleButton, Me.RightButton})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Application.ProductName
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' The button texts ErrorDialog sets, each with the result it names.
    ''' </summary>
    Private Shared ReadOnly ButtonResults As New Dictionary(Of String, DialogResult) From {
        {StringTable.GetString(-1273519893), DialogResult.OK},
        {StringTable.GetString(-1273519886), DialogResult.Cancel},
        {StringTable.GetString(-1273499927), DialogResult.Abort},
        {StringTable.GetString(-1273499942), DialogResult.Retry},
        {StringTable.GetString(-1273499953), DialogResult.Ignore},
        {StringTable.GetString(-1273499993), DialogResult.Yes},
        {StringTable.GetString(-1273499983), DialogResult.No}}

    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftButton.Click, MiddleButton.Click, RightButton.Click
        Dim result As DialogResult = DialogResult.Cancel
        ButtonResults.TryGetValue(CType(sender, Button).Text, result)
        Me.DialogResult = result
        Me.Close()
    End Sub

End Class
