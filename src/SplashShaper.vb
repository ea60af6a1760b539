''' <summary>
''' Shapes the splash form from its bitmap: the pixels of the form's TransparencyKey colour are
''' cut out of the form's region. SetSource takes the bitmap (or the region) to use; ApplyTo
''' applies them.
''' </summary>
Public Class SplashShaper

    Private SourceImage As Bitmap
    Private SourceRegion As Region

    Public Sub SetSource(ByVal value As Image)
        SourceImage = CType(value, Bitmap)
    End Sub

    Public Sub SetSource(ByVal value As Region)
        SourceRegion = value
    End Sub

    ''' <summary>
    ''' Sets the bitmap as the form's background and the form's region to the bitmap's shape (or
    ''' to the region given, when there is no bitmap).
    ''' </summary>
    Public Sub ApplyTo(ByVal target As Form)
        If SourceImage Is Nothing Then
            If SourceRegion IsNot Nothing Then target.Region = SourceRegion
            Exit Sub
        End If

        Dim key As Color = target.TransparencyKey
        Dim shape As New Region(Rectangle.Empty)
        Dim x, y, start As Integer
        For y = 0 To SourceImage.Height - 1
            start = -1
            For x = 0 To SourceImage.Width
                If x < SourceImage.Width AndAlso SourceImage.GetPixel(x, y).ToArgb <> key.ToArgb Then
                    If start < 0 Then start = x
                ElseIf start >= 0 Then
                    shape.Union(New Rectangle(start, y, x - start, 1))
                    start = -1
                End If
            Next
        Next

        target.BackgroundImage = SourceImage
        target.Region = shape
        SourceRegion = shape
    End Sub

End Class
