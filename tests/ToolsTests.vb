''' <summary>
''' Checks the update and program file paths built under the program folder. Checks that the timed
''' existence test accepts only folders, and that proxy credentials are applied only after the
''' shared ready flag is set.
''' </summary>
Public Class ToolsTests

    <Fact>
    Sub FilesLieUnderProgramFolder()
        Dim prog = Tools.PATH_Program_PeldaVel()
        Dim update = IO.Path.Combine(prog, "Update")
        Assert.Equal("PeldaVelPro", IO.Path.GetFileName(prog))
        Assert.Equal(update, Tools.PATH_Update())
        Assert.Equal(IO.Path.Combine(update, "Update.zip"), Tools.FILE_UpdateZip())
        Assert.Equal(IO.Path.Combine(update, "Setup.inf"), Tools.FILE_NewSetupInf())
        Assert.Equal(IO.Path.Combine(prog, "UpdateError.rtf"), Tools.FILE_UpdateError())
        Assert.Equal(IO.Path.Combine(prog, "peldaVelPro.exe"), Tools.FILE_PeldaVelManager())
    End Sub

    <Fact>
    Sub PathExistsTimeOutOnlyForFolders()
        Dim file = IO.Path.GetTempFileName()
        Try
            Assert.True(Tools.PathExistsTimeOut(IO.Path.GetTempPath()))
            ' A missing path, an existing file and an empty string each give False.
            Assert.False(Tools.PathExistsTimeOut(file & ".missing"))
            Assert.False(Tools.PathExistsTimeOut(file))
            Assert.False(Tools.PathExistsTimeOut(""))
        Finally
            ' Finally removes the temporary file even when an assertion fails.
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Sub SetProxyServerOnlyWhenReady()
        Dim proxy As Net.IWebProxy = New Net.WebProxy()
        Dim useDefault = True
        ' Before the ready flag is set, the call must leave the credentials empty and the default
        ' flag untouched.
        Tools.SetProxyServer(proxy, useDefault)
        Assert.Null(proxy.Credentials)
        Assert.True(useDefault)

        Tools.ProxyUseReady = True
        Tools.ProxyUser = "nutzer"
        Tools.ProxyPassword = "geheim"
        Try
            Tools.SetProxyServer(proxy, useDefault)
        Finally
            ' The ready flag is shared state, so resetting it in Finally keeps it from staying set
            ' for later tests.
            Tools.ProxyUseReady = False
        End Try
        Dim credential = Assert.IsType(Of Net.NetworkCredential)(proxy.Credentials)
        Assert.Equal("nutzer", credential.UserName)
        Assert.Equal("geheim", credential.Password)
        ' Once ready, the proxy gets a network credential built from the shared user and password,
        ' and default credentials are switched off.
        Assert.False(useDefault)
    End Sub

End Class
