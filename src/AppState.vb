''' <summary>
''' Run-wide state and the program's string cipher.
''' </summary>
Public NotInheritable Class AppState

    ''' <summary>
    ''' True while a long operation runs (SetWaitCursor sets it).
    ''' </summary>
    Public Shared IsBusy As Boolean

    ''' <summary>
    ''' A reversible cipher for stored passwords and the trial file. Letters and digits are shifted
    ''' within their own alphabet by a key stream; any other character stays as it is, so the
    ''' result of either direction is a file name whenever the input is one.
    ''' </summary>
    Public NotInheritable Class Encryption

        Private Const Alphabet As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz"
        Private Const Key As String = "Dup1Ch3ckerTitleKey"

        Public Shared Function Encrypt(ByVal text As String) As String
            Return Shift(text, 1)
        End Function

        Public Shared Function Decrypt(ByVal text As String) As String
            Return Shift(text, -1)
        End Function

        Private Shared Function Shift(ByVal text As String, ByVal direction As Integer) As String
            If text Is Nothing Then Return String.Empty
            Dim result As New System.Text.StringBuilder(text.Length)
            Dim i, position, offset As Integer
            For i = 0 To text.Length - 1
                position = Alphabet.IndexOf(text(i))
                If position < 0 Then
                    result.Append(text(i))
                Else
                    ' The step depends on the key and on the place in the text, so equal
                    ' characters do not give equal output.
                    offset = (Alphabet.IndexOf(Key(i Mod Key.Length)) + i * 7) Mod Alphabet.Length
                    position = (position + direction * offset + Alphabet.Length * 2) Mod Alphabet.Length
                    result.Append(Alphabet(position))
                End If
            Next
            Return result.ToString
        End Function
    End Class

End Class
