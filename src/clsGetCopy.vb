Namespace clsGetCopy

    ''' <summary>
    ''' COPY句の項目情報（FldByte は PIC 句の文字数、N は１文字２バイト）
    ''' </summary>
    Public Structure typFldInf
        Public FldName As String
        Public FldType As String
        Public FldByte As Integer
    End Structure

    ''' <summary>
    ''' COPY句（固定形式）を読み、PIC 句を持つ記述項を順に項目リストにする。
    ''' 項目は typFld(1) から ptyFldCount まで。typFld(0) は使わない。
    ''' </summary>
    Public Class clsGetCopy

        Public Property ptyCpyFile As String
        Public typFld(0) As typFldInf

        '項目数
        Public ReadOnly Property ptyFldCount() As Integer
            Get
                Return UBound(typFld)
            End Get
        End Property

        '前回のファイル名と項目の消去
        Public Function Clear() As Boolean
            ptyCpyFile = ""
            ReDim typFld(0)
            Return True
        End Function

        'COPY句ファイルの存在チェック
        Public Function ChkAllProperty() As Boolean
            Return IO.File.Exists(ptyCpyFile)
        End Function

        ''' <summary>
        ''' COPY句を読み、項目リストを作る。bMsgFlg が True なら読めない時にメッセージを出す。
        ''' </summary>
        Public Function GetCopyData(ByVal bMsgFlg As Boolean) As Boolean

            ' Emptied before the existence check, so a failed read leaves no items from an earlier
            ' file.
            ReDim typFld(0)
            If ChkAllProperty() = False Then
                If bMsgFlg Then MsgBox("COPY句ﾌｧｲﾙがありません", MsgBoxStyle.Exclamation, "ERR")
                Return False
            End If

            '1～6桁は一連番号、7桁目の「*」「/」は注記行、8～72桁が記述
            Dim sSrc As String = ""
            For Each sLine As String In IO.File.ReadAllLines(ptyCpyFile, System.Text.Encoding.Default)
                ' Columns 8 to 72 are kept, which drops the identification area from column 73.
                ' Lines are joined with a space so words never fuse across lines. Mid gives "" for
                ' short lines, so they count as blanks.
                If Mid(sLine, 7, 1) <> "*" And Mid(sLine, 7, 1) <> "/" Then sSrc = sSrc & " " & Mid(sLine, 8, 65)
            Next

            '記述項はピリオドまで（行をまたぐ）
            Dim sWords As New List(Of String)
            For Each sWord As String In sSrc.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
                sWords.Add(sWord.TrimEnd("."c))
                ' Only a period ends an entry, so "PIC S9(07)" on one line and "VALUE ZERO." on
                ' the next form one entry.
                If sWord.EndsWith(".") Then
                    'PIC 句を持つ記述項のみ項目とする（集団項目、88 レベルは除く）
                    Dim lPic As Integer = sWords.FindIndex(Function(sKey) UCase(sKey) = "PIC" Or UCase(sKey) = "PICTURE")
                    ' lPic > 0 needs a word before PIC (and rejects -1 when there is none), and
                    ' the upper bound needs a picture after it. "05 F-FLG PIC X" gives index 2,
                    ' name "F-FLG" and picture "X".
                    If lPic > 0 And lPic < sWords.Count - 1 Then
                        Dim sPic As String = UCase(sWords(lPic + 1))
                        ReDim Preserve typFld(UBound(typFld) + 1)
                        typFld(UBound(typFld)).FldName = sWords(1)
                        typFld(UBound(typFld)).FldType = Left(sPic, 1)
                        typFld(UBound(typFld)).FldByte = GetPicByte(sPic)
                    End If
                    ' Words after the last period never become an item.
                    sWords.Clear()
                End If
            Next
            Return True

        End Function

        ''' <summary>
        ''' PIC 句の文字数（X(10) は 10、9(3)V99 は 5、S と V は数えない、N は２バイト）
        ''' </summary>
        Private Function GetPicByte(ByVal sPic As String) As Integer

            Dim lByte As Integer = 0
            Dim lPos As Integer = 1
            ' For "9(3)V99": "9(3)" adds 3 and leaves lPos on ")", "V" adds nothing, and each "9"
            ' adds 1, giving 5.
            Do While lPos <= Len(sPic)
                Dim sChr As String = Mid(sPic, lPos, 1)
                Dim lCnt As Integer = 1
                If Mid(sPic, lPos + 1, 1) = "(" Then
                    Dim lEnd As Integer = InStr(lPos, sPic, ")")
                    ' The repeat count lies between the parentheses, so "S9(07)" reads "07" as 7.
                    lCnt = CInt(Mid(sPic, lPos + 2, lEnd - lPos - 2))
                    lPos = lEnd
                End If
                ' The sign and the implied decimal point take no place, and "N(5)" counts 5 × 2 =
                ' 10.
                If sChr <> "S" And sChr <> "V" Then lByte = lByte + lCnt * IIf(sChr = "N", 2, 1)
                lPos = lPos + 1
            Loop
            Return lByte

        End Function

    End Class

End Namespace
