Partial Class frmTrial
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CmdEvaluate As System.Windows.Forms.Button
    Friend WithEvents StyleProvider As Skybound.VisualStyles.VisualStyleProvider
    Friend WithEvents CmdRegister As System.Windows.Forms.Button
    Friend WithEvents DaysUsedLabel As System.Windows.Forms.Label
    Friend WithEvents EnableTimer As System.Windows.Forms.Timer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CmdEvaluate = New System.Windows.Forms.Button()
        Me.StyleProvider = New Skybound.VisualStyles.VisualStyleProvider()
        Me.CmdRegister = New System.Windows.Forms.Button()
        Me.DaysUsedLabel = New System.Windows.Forms.Label()
        Me.EnableTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'CmdEvaluate
        '
        Me.CmdEvaluate.Enabled = False
        Me.CmdEvaluate.Location = New System.Drawing.Point(248, 72)
        Me.CmdEvaluate.Name = "cmdEvaluate"
        Me.CmdEvaluate.Size = New System.Drawing.Size(75, 23)
        Me.CmdEvaluate.TabIndex = 0
        Me.CmdEvaluate.Text = "&Evaluate"
        Me.StyleProvider.SetVisualStyleSupport(Me.CmdEvaluate, True)
        '
        'CmdRegister
        '
        Me.CmdRegister.Location = New System.Drawing.Point(168, 72)
        Me.CmdRegister.Name = "cmdRegister"
        Me.CmdRegister.Size = New System.Drawing.Size(75, 23)
        Me.CmdRegister.TabIndex = 1
        Me.CmdRegister.Text = "R&egister"
        Me.StyleProvider.SetVisualStyleSupport(Me.CmdRegister, True)
        '
        'DaysUsedLabel
        '
        Me.DaysUsedLabel.Location = New System.Drawing.Point(16, 16)
        Me.DaysUsedLabel.Name = "lblDaysUsed"
        Me.DaysUsedLabel.Size = New System.Drawing.Size(304, 40)
        Me.DaysUsedLabel.TabIndex = 2
        Me.StyleProvider.SetVisualStyleSupport(Me.DaysUsedLabel, True)
        '
        'EnableTimer
        '
        Me.EnableTimer.Interval = 4000
        '
        'frmTrial
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(336, 102)
        Me.Controls.Add(Me.DaysUsedLabel)
        Me.Controls.Add(Me.CmdRegister)
        Me.Controls.Add(Me.CmdEvaluate)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrial"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TitleCheck Trial"
        Me.ResumeLayout(False)

    End Sub
End Class
