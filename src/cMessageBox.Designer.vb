Partial Class cMessageBox
    Inherits System.Windows.Forms.Form

    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents NoButton As System.Windows.Forms.Button
    Friend WithEvents YesButton As System.Windows.Forms.Button
    Friend WithEvents TimeoutTimer As System.Windows.Forms.Timer
    Friend WithEvents TimerLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DisplayTimer As System.Windows.Forms.Timer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.NoButton = New System.Windows.Forms.Button
        Me.OkButton = New System.Windows.Forms.Button
        Me.MessageLabel = New System.Windows.Forms.Label
        Me.YesButton = New System.Windows.Forms.Button
        Me.TimeoutTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLabel = New System.Windows.Forms.Label
        Me.DisplayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OptionsGroupBox = New System.Windows.Forms.GroupBox
        Me.SuspendLayout()
        '
        'NoButton
        '
        Me.NoButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.NoButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NoButton.Location = New System.Drawing.Point(355, 194)
        Me.NoButton.Name = "cmdNo"
        Me.NoButton.Size = New System.Drawing.Size(72, 24)
        Me.NoButton.TabIndex = 2
        Me.NoButton.Text = "No"
        '
        'OkButton
        '
        Me.OkButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OkButton.Location = New System.Drawing.Point(355, 194)
        Me.OkButton.Name = "cmdOK"
        Me.OkButton.Size = New System.Drawing.Size(72, 24)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "OK"
        '
        'MessageLabel
        '
        Me.MessageLabel.Location = New System.Drawing.Point(12, 18)
        Me.MessageLabel.Name = "lblDescription"
        Me.MessageLabel.Size = New System.Drawing.Size(415, 162)
        Me.MessageLabel.TabIndex = 6
        '
        'YesButton
        '
        Me.YesButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.YesButton.Location = New System.Drawing.Point(275, 194)
        Me.YesButton.Name = "cmdYes"
        Me.YesButton.Size = New System.Drawing.Size(72, 24)
        Me.YesButton.TabIndex = 1
        Me.YesButton.Text = "Yes"
        '
        'TimerLabel
        '
        Me.TimerLabel.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.TimerLabel.Location = New System.Drawing.Point(12, 200)
        Me.TimerLabel.Name = "lblTimer"
        Me.TimerLabel.Size = New System.Drawing.Size(24, 16)
        Me.TimerLabel.TabIndex = 7
        '
        'DisplayTimer
        '
        Me.DisplayTimer.Interval = 1000
        '
        'OptionsGroupBox
        '
        Me.OptionsGroupBox.Location = New System.Drawing.Point(12, 179)
        Me.OptionsGroupBox.Name = "GroupBox1"
        Me.OptionsGroupBox.Size = New System.Drawing.Size(413, 10)
        Me.OptionsGroupBox.TabIndex = 8
        Me.OptionsGroupBox.TabStop = False
        '
        'cMessageBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(439, 225)
        Me.Controls.Add(Me.OptionsGroupBox)
        Me.Controls.Add(Me.TimerLabel)
        Me.Controls.Add(Me.YesButton)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.NoButton)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "cMessageBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "cMessageBox"
        Me.ResumeLayout(False)

    End Sub
End Class
