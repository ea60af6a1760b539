' Stand-in for the third-party DevelopedComponents.DesktopPopup control (not available here).
' It holds the members that frmMain's designer and the program call: the popup shows its text in
' a small window for the given time and raises Click when it is clicked.
Namespace Global.DevelopedComponents.DesktopPopup

    Public Enum TextBehavior
        SingleLine
        MultiLine
    End Enum

    Public Class GradientColors
        Public Property Color1 As Color
        Public Property Color2 As Color
    End Class

    Public Class CustomButtonOptions
        Public Property ImageIndex As Integer = -1
        Public Property ToolTip As String = String.Empty
    End Class

    Public Class DesktopPopup
        Inherits System.ComponentModel.Component

        Public Event Click As EventHandler

        Public ReadOnly Property BackgroundGradientColors As New GradientColors
        Public ReadOnly Property SizeGripGradientColors As New GradientColors
        Public ReadOnly Property CustomButton1Options As New CustomButtonOptions
        Public ReadOnly Property CustomButton2Options As New CustomButtonOptions
        Public Property BorderColor As Color
        Public Property CanBeMoved As Boolean
        Public Property Font As Font = Control.DefaultFont
        Public Property ForeColor As Color = SystemColors.WindowText
        Public Property HighlightColor As Color
        Public Property SelectColor As Color
        Public Property Icon As Icon
        Public Property Image As Image
        Public Property ImageList As ImageList
        Public Property Opacity As Double = 1
        Public Property PopupLocation As Point
        Public Property PopupSize As Size = New Size(330, 90)
        Public Property TextAlign As ContentAlignment
        Public Property TextBehavior As TextBehavior
        Public Property Text As String = String.Empty

        ' The two looks the program asks for: plain information text, or the text with the image list.
        Public ReadOnly Property infoForeColor As Color
            Get
                Return ForeColor
            End Get
        End Property

        Public ReadOnly Property PopupImages As ImageList
            Get
                Return ImageList
            End Get
        End Property

        Private WithEvents PopupWindow As Form
        Private WithEvents PopupLabel As Label
        Private WithEvents CloseTimer As Timer

        Public Sub ShowPopup(ByVal message As String, ByVal style As Object, ByVal milliseconds As Integer)
            Text = message
            HidePopup()
            PopupWindow = New Form With {.FormBorderStyle = FormBorderStyle.FixedToolWindow, .ShowInTaskbar = False,
                .StartPosition = FormStartPosition.Manual, .Location = PopupLocation, .ClientSize = PopupSize,
                .TopMost = True, .Opacity = Opacity, .BackColor = BackgroundGradientColors.Color1, .Text = String.Empty}
            PopupLabel = New Label With {.Dock = DockStyle.Fill, .Text = message, .Font = Font, .TextAlign = TextAlign,
                .ForeColor = If(TypeOf style Is Color, CType(style, Color), ForeColor)}
            PopupWindow.Controls.Add(PopupLabel)
            PopupWindow.Show()
            CloseTimer = New Timer With {.Interval = Math.Max(1, milliseconds), .Enabled = True}
        End Sub

        Private Sub HidePopup()
            If CloseTimer IsNot Nothing Then CloseTimer.Dispose() : CloseTimer = Nothing
            If PopupWindow IsNot Nothing Then PopupWindow.Dispose() : PopupWindow = Nothing
        End Sub

        Private Sub CloseTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles CloseTimer.Tick
            HidePopup()
        End Sub

        Private Sub Popup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PopupLabel.Click, PopupWindow.Click
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
