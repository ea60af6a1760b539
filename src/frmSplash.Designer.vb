Partial Class frmSplash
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
    Friend WithEvents PicSplashScreen As System.Windows.Forms.PictureBox
    Friend WithEvents FadeInTimer As System.Windows.Forms.Timer
    Friend WithEvents FadeOutTimer As System.Windows.Forms.Timer
    Friend WithEvents PauseTimer As System.Windows.Forms.Timer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.PicSplashScreen = New System.Windows.Forms.PictureBox()
        Me.FadeInTimer = New System.Windows.Forms.Timer(Me.components)
        Me.FadeOutTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PauseTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PicSplashScreen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicSplashScreen
        '
        Me.PicSplashScreen.Image = CType(resources.GetObject("picSplashScreen.Image"), System.Drawing.Image)
        Me.PicSplashScreen.Location = New System.Drawing.Point(8, 8)
        Me.PicSplashScreen.Name = "picSplashScreen"
        Me.PicSplashScreen.Size = New System.Drawing.Size(384, 96)
        Me.PicSplashScreen.TabIndex = 0
        Me.PicSplashScreen.TabStop = False
        Me.PicSplashScreen.Visible = False
        '
        'FadeInTimer
        '
        Me.FadeInTimer.Interval = 8
        '
        'FadeOutTimer
        '
        Me.FadeOutTimer.Interval = 8
        '
        'PauseTimer
        '
        Me.PauseTimer.Interval = 1500
        '
        'frmSplash
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(405, 192)
        Me.Controls.Add(Me.PicSplashScreen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplash"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplash"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Magenta
        CType(Me.PicSplashScreen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
