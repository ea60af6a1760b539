''' <summary>
''' Collects one line of text from the user in a shadowed dialog. Callers set the title, prompt and
''' optional default through Display, may mask input with Password, and read Results once the form
''' has closed.
''' </summary>
Public Class cInputBox

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams

            ' The shadow is skipped in remote sessions, and the style is ORed in so the base class
            ' styles stay intact.
            If EnvironmentInfo.IsDropShadowSupported() And Not EnvironmentInfo.IsRemoteSession() Then
                ' DropShadow
                cp.ClassStyle = cp.ClassStyle Or &H20000
            End If

            Return cp
        End Get
    End Property

    Private myResults As String
    Public Property Results() As String
        Get
            Return myResults
        End Get
        Set(ByVal Value As String)
            ' Only assignments made through the property are trimmed; OK writes the field
            ' directly, so the typed text keeps its spaces.
            myResults = Trim(Value)
        End Set
    End Property

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        myResults = InputTextBox.Text
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Cancel leaves Results untouched, so it keeps its prior value, or Nothing if it was never
        ' assigned.
        Me.Close()
    End Sub

    Public Sub Display(ByVal Title As String, ByVal Description As String, Optional ByVal DefaultText As String = "")
        Me.Text = Title
        Me.Icon = gMainForm.Icon

        Me.DescriptionLabel.Text = Description
        ' An empty default leaves whatever the text box already holds.
        If DefaultText <> "" Then InputTextBox.Text = DefaultText
    End Sub

    Public Sub Password()
        ' If the Webdings font cannot be created, the mask falls back to an asterisk in the
        ' existing font.
        Try
            InputTextBox.Font = New Font("Webdings", 8)
            InputTextBox.PasswordChar = "l"c
        Catch ex As Exception
            InputTextBox.PasswordChar = "*"c
        End Try
    End Sub
End Class
