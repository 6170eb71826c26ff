Public Module mdlSistema

    ''' <summary>
    ''' The program's own folder, with a trailing separator.
    ''' </summary>
    Public Function GetCurrentDirectory() As String
        Return AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
    End Function

    Public Function GetAppVersion() As String
        Return Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
    End Function

    Public Function GetInstructionSet() As String
        Return Runtime.InteropServices.RuntimeInformation.ProcessArchitecture.ToString()
    End Function

    Public Function GetPlatformType() As String
        Return Environment.OSVersion.Platform.ToString()
    End Function

    ''' <summary>
    ''' Opens a file or an address with the system's opener: the shell on Windows, xdg-open elsewhere.
    ''' </summary>
    Public Sub shell_execute(ByVal destino As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start(New ProcessStartInfo("xdg-open", """" & destino & """") With {.UseShellExecute = False})
        Else
            Process.Start(destino)
        End If
    End Sub

End Module
