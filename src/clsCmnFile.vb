Namespace clsCmnFile

    ''' <summary>
    ''' ファイル名の共通処理
    ''' </summary>
    Public Class clsCmnFile

        'ファイルの存在チェック
        Public Function ChkFNFile(ByVal sPath As String) As Boolean
            ' File.Exists gives False for a folder path, so this tells a file apart from a folder.
            Return IO.File.Exists(sPath)
        End Function

        'フォルダの存在チェック
        Public Function ChkFNFolder(ByVal sPath As String) As Boolean
            Return IO.Directory.Exists(sPath)
        End Function

        ''' <summary>
        ''' フルパス名に変換する。相対パスはカレントフォルダから取る。
        ''' bSepFlg が True なら末尾を区切り文字で終わらせ、False なら区切り文字を外す。
        ''' </summary>
        Public Function CnvFNFullPathName(ByVal sPath As String, ByVal bSepFlg As Boolean) As String
            ' GetFullPath resolves a relative path against the current folder and folds "." and
            ' ".." parts.
            Dim sRetVal As String = IO.Path.GetFullPath(sPath)
            ' A root such as "C:\" is left as is, because trimming it would give "C:", which means
            ' the drive's current folder.
            If sRetVal <> IO.Path.GetPathRoot(sRetVal) Then sRetVal = sRetVal.TrimEnd(IO.Path.DirectorySeparatorChar)
            ' The separator is added only when it is missing, so a root never gets a second one.
            If bSepFlg And Not sRetVal.EndsWith(IO.Path.DirectorySeparatorChar) Then sRetVal = sRetVal & IO.Path.DirectorySeparatorChar
            Return sRetVal
        End Function

        ''' <summary>
        ''' ファイル名部分を取り出す。bExtFlg が True なら拡張子を外す（"CUST.COB" は "CUST"）。
        ''' </summary>
        Public Function CnvFNFileName(ByVal sPath As String, ByVal bExtFlg As Boolean) As String
            If bExtFlg Then Return IO.Path.GetFileNameWithoutExtension(sPath)
            Return IO.Path.GetFileName(sPath)
        End Function

    End Class

End Namespace
