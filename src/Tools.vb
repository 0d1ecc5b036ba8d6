' Holds shared settings and builds the update-related locations: two download addresses, the
' install folder and the files under it. Every file path is derived from PATH_Program_PeldaVel, so
' changing that one function moves them all. It also offers a directory check with a time limit
' and a way to apply stored proxy credentials.
Imports System.Threading

Public Class Tools

    Public Shared IsFastModus As Boolean = False
    Public Shared LocalInstallFile As String = ""

    Public Shared ProxyUseReady As Boolean = False
    Public Shared ProxyUser As String = ""
    Public Shared ProxyPassword As String = ""

    Friend Shared Function URL_UpdateInf() As String
        Return "https://www.vendor.example/downloads/peldavelpro/update.inf"
    End Function

    Friend Shared Function URL_UpdateZip() As String
        Return "https://www.vendor.example/downloads/peldavelpro/update.zip"
    End Function

    Public Shared Function PATH_Program_PeldaVel() As String
        Dim _path As String = ""

        ' On a 64-bit system the 32-bit Program Files folder is used; otherwise the regular
        ' Program Files folder is used.
        If Environment.Is64BitOperatingSystem Then
            ''' 64-Bit
            _path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
        Else
            _path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        End If

        Return IO.Path.Combine(_path, "PeldaVelPro")
    End Function

    Friend Shared Function PATH_Update() As String
        Return IO.Path.Combine(PATH_Program_PeldaVel(), "Update")
    End Function

    Friend Shared Function FILE_UpdateZip() As String
        Return IO.Path.Combine(PATH_Update(), "Update.zip")
    End Function

    Friend Shared Function FILE_PeldaVelManager() As String
        Return IO.Path.Combine(PATH_Program_PeldaVel(), "peldaVelPro.exe")
    End Function

    Friend Shared Function FILE_UpdateError() As String
        Return IO.Path.Combine(PATH_Program_PeldaVel(), "UpdateError.rtf")
    End Function

    Friend Shared Function FILE_NewSetupInf() As String
        Return IO.Path.Combine(PATH_Update(), "Setup.inf")
    End Function

    Public Shared Function PathExistsTimeOut(ByVal pfad As String) As Boolean
        ' Each call has its own path and result, so a late probe from an earlier call changes nothing.
        Dim _exists As Boolean = False
        ' The check runs on its own thread so an unreachable path cannot block the caller. Marking
        ' it as a background thread keeps it from holding the process open.
        Dim t As New Thread(New ThreadStart(
          Sub()
              Try
                  ' Only the start of the enumeration matters. Any exception, such as a missing or
                  ' denied path, leaves _exists False.
                  IO.Directory.EnumerateDirectories(pfad)
                  _exists = True
              Catch ex As Exception
              End Try
          End Sub))
        t.IsBackground = True
        t.Start()

        ' The wait lasts at most 5000 ms. If the check finishes later, this call still returns
        ' False.
        Dim WasJoined As Boolean = t.Join(5000)
        If Not WasJoined Then
            ' Runtimes without Thread.Abort throw here; the background probe is then left to end by itself.
            Try
                t.Abort()
            Catch ex As PlatformNotSupportedException
            End Try
        End If
        Return _exists

    End Function

    Public Shared Sub SetProxyServer(ByRef _proxy As System.Net.IWebProxy, ByRef _defaultproxy As Boolean)
        ' When ProxyUseReady is False, neither argument is changed. When it is True, _proxy must
        ' not be Nothing.
        If ProxyUseReady Then
            _defaultproxy = False
            _proxy.Credentials = New System.Net.NetworkCredential(ProxyUser, ProxyPassword)
        End If
    End Sub

End Class
