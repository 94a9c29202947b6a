''' <summary>
''' Checks clsCmnFile against a real temporary file and the temp folder. Each existence check
''' accepts only its own kind of path, a relative name resolves against the current folder, the flag
''' drops or adds the trailing separator, and the extension stays when bExtFlg is False.
''' </summary>
Public Class clsCmnFileTests

    <Fact>
    Public Sub FileAndFolderRules()
        Dim clsFile As New clsCmnFile.clsCmnFile()
        Dim sDir As String = IO.Path.GetTempPath().TrimEnd(IO.Path.DirectorySeparatorChar)
        Dim sFile As String = IO.Path.GetTempFileName()
        'PrcInit はこの２つでファイル指定、フォルダ指定、リスト指定を分ける
        Assert.True(clsFile.ChkFNFile(sFile))
        Assert.False(clsFile.ChkFNFile(sDir))
        Assert.True(clsFile.ChkFNFolder(sDir))
        Assert.False(clsFile.ChkFNFolder(sFile))
        Assert.Equal(IO.Path.Combine(Environment.CurrentDirectory, "CUST.COB"), clsFile.CnvFNFullPathName("CUST.COB", False))
        Assert.Equal(sDir, clsFile.CnvFNFullPathName(sDir & IO.Path.DirectorySeparatorChar, False))
        Assert.Equal(sDir & IO.Path.DirectorySeparatorChar, clsFile.CnvFNFullPathName(sDir, True))
        Assert.Equal("CUST.COB", clsFile.CnvFNFileName(IO.Path.Combine(sDir, "CUST.COB"), False))
        IO.File.Delete(sFile)
    End Sub

End Class
