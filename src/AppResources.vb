''' <summary>
''' Images the designers ask for in code.
''' </summary>
Module AppResources

    ''' <summary>
    ''' Help, Ask a Question's menu image: a blank placeholder.
    ''' </summary>
    Public Function GetAskQuestionImage() As Image
        Return New Bitmap(16, 16)
    End Function

End Module
