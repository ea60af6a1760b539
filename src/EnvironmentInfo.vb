''' <summary>
''' Facts of the system the program runs on.
''' </summary>
Public NotInheritable Class EnvironmentInfo

    ''' <summary>
    ''' Windows XP (5.1) and later draw the drop shadow class style.
    ''' </summary>
    Public Shared Function IsDropShadowSupported() As Boolean
        Return Environment.OSVersion.Platform = PlatformID.Win32NT AndAlso Environment.OSVersion.Version >= New Version(5, 1)
    End Function

    ''' <summary>
    ''' True in a remote desktop (terminal server) session, where shadows and skinning are left out.
    ''' </summary>
    Public Shared Function IsRemoteSession() As Boolean
        Return SystemInformation.TerminalServerSession
    End Function

End Class
