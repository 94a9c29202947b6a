''' <summary>
''' Generates test data files from record-layout copy files. PrcInit turns the command-line argument
''' (a file, a folder or a comma-separated list) into the 1-based target list g_sFileLst, and the
''' form is then shown modally. CSV_OutPut walks that list: for each existing target it has
''' g_clsGetCopy parse the layout, then writes g_lRecMax records next to the source as CSV,
''' fixed-width DAT or SQL INSERT statements, with an optional header or CREATE TABLE line. Field
''' values come from CnvChrDat, CnvNumDat and CnvSinDat, which build each value from the record
''' number plus a letter or digit counter that the caller resets for each record and the helpers
''' advance for each field. All state lives in module-level globals shared with the form, so PrcInit
''' must run before any output, and PrcExit releases the helpers afterward.
''' </summary>
Module modDataCreator

    '定数の宣言
    Public Const OUT_STR_CSV As String = ".CSV"
    Public Const OUT_STR_DAT As String = ".DAT"
    Public Const OUT_STR_SQL As String = ".SQL"
    Public Const FILE_FILTER As String = "*.COB"
    Public Const SEND_LIST As String = ","

    '変数の宣言
    Public g_lRecMax As Integer

    ''' <summary>
    ''' Holds the command-line argument, or the application folder when there is none; PrcInit tests
    ''' it to choose the mode.
    ''' </summary>
    Public g_sCurPath As String
    Public g_sSendFile As String
    Public g_clsCmnFile As clsCmnFile.clsCmnFile
    Public g_clsGetCopy As clsGetCopy.clsGetCopy

    ''' <summary>
    ''' Set by PrcInit to FLE, DIR or LST, depending on what g_sCurPath names.
    ''' </summary>
    Public g_sSendMode As String
    Public g_lListMax As Integer
    ''' <summary>
    ''' 1-based target list: index 0 is left unused, and g_lListMax is both the upper bound and the
    ''' count.
    ''' </summary>
    Public g_sFileLst() As String

    <STAThread()>
    Public Sub Main()
        ' PrcInit fills the globals and the form labels before ShowDialog blocks; PrcExit runs
        ' only after the dialog closes.
        PrcInit()
        frmDataCreator.ShowDialog()
        PrcExit()
    End Sub

    Public Function PrcInit() As Boolean

        g_clsCmnFile = New clsCmnFile.clsCmnFile()
        g_clsGetCopy = New clsGetCopy.clsGetCopy()

        frmDataCreator.Text = My.Application.Info.ProductName & " Ver" & My.Application.Info.Version.ToString
        frmDataCreator.Left = 1
        frmDataCreator.Top = 1

        'デフォルト設定の取得
        g_sSendFile = Command()
        ' With no argument the application's own folder is scanned; otherwise the raw argument is
        ' taken as a file, a folder or a list.
        If g_sSendFile = "" Then
            g_sCurPath = My.Application.Info.DirectoryPath
        Else
            g_sCurPath = g_sSendFile
        End If
        ' An argument containing /DEBUG replaces the target with a fixed folder path, so that
        ' folder then decides the mode.
        If g_sSendFile Like "*/DEBUG*" Then
            g_sCurPath = "D:\DevUser\A_開発\01_プロジェクト\P432_DataCreator.NET\Sam"
        End If

        '指定タイプ調査
        If g_clsCmnFile.ChkFNFile(g_sCurPath) Then
            g_sSendMode = "FLE"
        ElseIf g_clsCmnFile.ChkFNFolder(g_sCurPath) Then
            g_sSendMode = "DIR"
        Else
            ' Anything that is neither an existing file nor an existing folder is treated as a
            ' comma-separated list, so a single path that does not exist becomes a one-entry list.
            g_sSendMode = "LST"
        End If

        Dim lLstCnt As Integer = 0
        '対象リストの作成
        Select Case g_sSendMode
            Case "FLE"  '指定ファイルのみ
                g_lListMax = 1
                ' ReDim to g_lListMax gives indexes 0 to g_lListMax; filling starts at 1 to match
                ' the 1-based loop in CSV_OutPut.
                ReDim g_sFileLst(g_lListMax)
                For lLstCnt = 1 To g_lListMax
                    g_sFileLst(lLstCnt) = g_clsCmnFile.CnvFNFullPathName(g_sCurPath, False)
                Next lLstCnt
            Case "DIR"  '指定ディレクトリ内
                ' Only *.COB files directly inside the folder are taken; the first listing sizes
                ' the array and the second fills it from index 1.
                g_lListMax = IO.Directory.GetFiles(g_sCurPath, FILE_FILTER, IO.SearchOption.TopDirectoryOnly).Count
                ReDim g_sFileLst(g_lListMax)
                Dim sCurFile As String
                For Each sCurFile In IO.Directory.GetFiles(g_sCurPath, FILE_FILTER, IO.SearchOption.TopDirectoryOnly)
                    lLstCnt = lLstCnt + 1
                    g_sFileLst(lLstCnt) = g_clsCmnFile.CnvFNFullPathName(sCurFile, False)
                Next sCurFile
            Case "LST"  '指定リスト内
                Dim sFileLst() As String
                ' Split returns at least one element, so an argument without commas gives a
                ' one-file list; its array is 0-based, hence the lLstCnt - 1.
                sFileLst = Split(g_sCurPath, SEND_LIST)
                g_lListMax = sFileLst.Count
                ReDim g_sFileLst(g_lListMax)
                For lLstCnt = 1 To g_lListMax
                    g_sFileLst(lLstCnt) = g_clsCmnFile.CnvFNFullPathName(sFileLst(lLstCnt - 1), False)
                Next lLstCnt
        End Select
        frmDataCreator.lbl_LstCount.Text = "対象：" & g_lListMax & "ﾌｧｲﾙ"

        Dim pSendFileName As String
        pSendFileName = Trim(Command())
        If pSendFileName <> "" And Dir(pSendFileName) <> "" Then
        End If

    End Function

    ''' <summary>
    ''' Disposes the form's default instance and drops both helper references; Main calls it after
    ''' the dialog has closed.
    ''' </summary>
    Public Function PrcExit() As Boolean

        frmDataCreator.Dispose()
        g_clsCmnFile = Nothing
        g_clsGetCopy = Nothing
    End Function

    ''' <summary>
    ''' Writes one output file per existing entry of g_sFileLst, then reports the count and closes
    ''' the form; the settings are read from the form's check boxes and option buttons at the moment
    ''' of the call.
    ''' </summary>
    Public Sub CSV_OutPut()

        Dim bChkHed As Boolean
        Dim bChkKai As Boolean
        Dim bChkCre As Boolean

        Dim h_lFileCnt As Long
        Dim h_lFldCnt As Long       '項目位置の指定 
        Dim h_lFldNo As Integer = 1
        Dim h_lColCnt As Long
        Dim h_lRecCnt As Long       'レコード位置の指定
        Dim h_lNumCnt As Long       'NUMBERタイプの値の指定 
        Dim h_lChrCnt As Long
        Dim h_lFldMax As Integer    '項目数の指定
        Dim h_lOtpDat As Integer    'CSVタイプの指定  1:CSV  2:DAT  3:SQL
        Dim h_sTmpDat As String
        Dim sMsg As String
        Dim h_lJkyPrg As Long = 0

        bChkHed = frmDataCreator.chkHed.Checked
        bChkKai = frmDataCreator.chkKai.Checked
        bChkCre = frmDataCreator.chkCre.Checked

        Select Case True
            Case frmDataCreator.optType_1.Checked
                h_lOtpDat = 1
            Case frmDataCreator.optType_2.Checked
                h_lOtpDat = 2
            Case frmDataCreator.optType_3.Checked
                h_lOtpDat = 3
        End Select

        ' CSV and SQL rows always end with a line break; only DAT follows the line-break box, so
        ' unchecked DAT output is one continuous fixed-width stream.
        If h_lOtpDat = 1 Or h_lOtpDat = 3 Then
            bChkKai = True
        End If

        For h_lFileCnt = 1 To g_lListMax
            Application.DoEvents()
            ' Entries that are not existing files are skipped without a message but still count
            ' toward the final total.
            If (g_clsCmnFile.ChkFNFile(g_clsCmnFile.CnvFNFullPathName(g_sFileLst(h_lFileCnt), False))) Then
                Dim sCurFile As String
                sCurFile = g_clsCmnFile.CnvFNFullPathName(g_sFileLst(h_lFileCnt), False)
                frmDataCreator.lbl_FileName.Text = "ﾌｧｲﾙ名：" & g_clsCmnFile.CnvFNFileName(sCurFile, False)
                frmDataCreator.lbl_LstCount.Text = "ﾌｧｲﾙ：" & h_lFileCnt & "/" & g_lListMax
                Dim h_bRetVal As Boolean
                ' The parser is cleared before each file, then given the file, checked and loaded,
                ' and only after that is its field count read.
                g_clsGetCopy.Clear()
                g_clsGetCopy.ptyCpyFile = g_clsCmnFile.CnvFNFullPathName(sCurFile, False)
                h_bRetVal = g_clsGetCopy.ChkAllProperty()
                h_bRetVal = g_clsGetCopy.GetCopyData(False)
                h_lFldMax = g_clsGetCopy.ptyFldCount()
                ' The last four characters, the extension such as .COB, are replaced, so ABC.COB
                ' becomes ABC.CSV in the same folder; any type other than 1 or 2 gets .SQL, and
                ' file number 2 serves every Print and FileClose below.
                FileOpen(2, Left(sCurFile, Len(sCurFile) - 4) & IIf(h_lOtpDat = 1, OUT_STR_CSV, IIf(h_lOtpDat = 2, OUT_STR_DAT, OUT_STR_SQL)), OpenMode.Output)
                If h_lFldMax > 0 Then
                    Application.DoEvents()
                    ' Only the first field's name is shown, because h_lFldNo stays 1.
                    frmDataCreator.lbl_FieldName.Text = "項目名：" & g_clsGetCopy.typFld(h_lFldNo).FldName
                    '項目名作成
                    If bChkHed And h_lOtpDat = 1 Then
                        h_sTmpDat = ""
                        For h_lFldCnt = 1 To h_lFldMax
                            h_sTmpDat = h_sTmpDat & IIf(h_lFldCnt = 1, "", ",") & """" & g_clsGetCopy.typFld(h_lFldCnt).FldName & """"
                        Next h_lFldCnt
                        Print(2, h_sTmpDat & vbCrLf)
                    End If
                    '項目リスト作成
                    If bChkCre And h_lOtpDat = 3 Then
                        h_sTmpDat = ""
                        ' The table name is T_ plus the name returned by CnvFNFileName with True;
                        ' X and N fields become VARCHAR2 and 9 and S fields NUMBER, sized by
                        ' FldByte, while other types are left out.
                        h_sTmpDat = h_sTmpDat & "CREATE TABLE T_" & g_clsCmnFile.CnvFNFileName(sCurFile, True) & " (" & vbCrLf
                        For h_lFldCnt = 1 To h_lFldMax
                            Select Case g_clsGetCopy.typFld(h_lFldCnt).FldType
                                Case "X"
                                    h_sTmpDat = h_sTmpDat & g_clsGetCopy.typFld(h_lFldCnt).FldName & " " & "VARCHAR2(" & g_clsGetCopy.typFld(h_lFldCnt).FldByte & ")" & IIf(h_lFldCnt = h_lFldMax, "", ",") & vbCrLf
                                Case "N"
                                    h_sTmpDat = h_sTmpDat & g_clsGetCopy.typFld(h_lFldCnt).FldName & " " & "VARCHAR2(" & g_clsGetCopy.typFld(h_lFldCnt).FldByte & ")" & IIf(h_lFldCnt = h_lFldMax, "", ",") & vbCrLf
                                Case "9"
                                    h_sTmpDat = h_sTmpDat & g_clsGetCopy.typFld(h_lFldCnt).FldName & " " & "NUMBER  (" & g_clsGetCopy.typFld(h_lFldCnt).FldByte & ")" & IIf(h_lFldCnt = h_lFldMax, "", ",") & vbCrLf
                                Case "S"
                                    h_sTmpDat = h_sTmpDat & g_clsGetCopy.typFld(h_lFldCnt).FldName & " " & "NUMBER  (" & g_clsGetCopy.typFld(h_lFldCnt).FldByte & ")" & IIf(h_lFldCnt = h_lFldMax, "", ",") & vbCrLf
                            End Select
                        Next
                        h_sTmpDat = h_sTmpDat & "); "
                        Print(2, h_sTmpDat & vbCrLf)
                    End If
                End If
                h_lJkyPrg = 0
                ' The first 100 records each show their number; after that the label changes only
                ' when the integer percentage rises. For example, with g_lRecMax 1000, record 101
                ' shows 10％, records 102 to 109 leave it unchanged, and record 110 shows 11％.
                For h_lRecCnt = 1 To g_lRecMax
                    Application.DoEvents()
                    If (h_lRecCnt <= 100) Then
                        frmDataCreator.lbl_RecCount.Text = "ﾚｺｰﾄﾞ：" & h_lRecCnt & "/" & g_lRecMax
                    ElseIf h_lRecCnt * 100 \ g_lRecMax > h_lJkyPrg Then
                        h_lJkyPrg = h_lRecCnt * 100 \ g_lRecMax
                        frmDataCreator.lbl_RecCount.Text = "" & h_lJkyPrg & "％完了"
                    End If
                    h_sTmpDat = ""
                    ' Both counters restart for each record, so in every record the first numeric
                    ' field gets digit 1 and the first character field gets letter A, because
                    ' CnvChrDat raises 1 to 65.
                    h_lNumCnt = 1

                    h_lChrCnt = 1
                    For h_lFldCnt = 1 To h_lFldMax
                        Application.DoEvents()
                        ' 1:CSV  2:DAT  3:SQL
                        Select Case h_lOtpDat
                            ' Character values are double-quoted and numbers left bare; S fields
                            ' go through CnvNumDat here, so CSV output carries no sign.
                            Case 1  'CSVタイプ
                                Select Case g_clsGetCopy.typFld(h_lFldCnt).FldType
                                    Case "X", "N"
                                        h_sTmpDat = h_sTmpDat & IIf(h_lFldCnt = 1, "", ",") & """" & CnvChrDat(h_lFldCnt, h_lChrCnt, h_lRecCnt) & """"
                                    Case "9", "S"
                                        h_sTmpDat = h_sTmpDat & IIf(h_lFldCnt = 1, "", ",") & CnvNumDat(h_lFldCnt, h_lNumCnt, h_lRecCnt)
                                    Case Else
                                        h_sTmpDat = h_sTmpDat & IIf(h_lFldCnt = 1, "", ",") & """" & "ERROR" & """"
                                End Select
                            Case 2  'DATタイプ
                                Select Case g_clsGetCopy.typFld(h_lFldCnt).FldType
                                    Case "X", "N"
                                        h_sTmpDat = h_sTmpDat & CnvChrDat(h_lFldCnt, h_lChrCnt, h_lRecCnt)
                                    Case "9"
                                        h_sTmpDat = h_sTmpDat & CnvNumDat(h_lFldCnt, h_lNumCnt, h_lRecCnt)
                                    ' Only DAT sends S through CnvSinDat, whose leading + makes
                                    ' the value one character longer than FldByte.
                                    Case "S"
                                        h_sTmpDat = h_sTmpDat & CnvSinDat(h_lFldCnt, h_lNumCnt, h_lRecCnt)
                                    Case Else
                                        '未定義項目は「ERROR」3バイトで出力する（項目長が3バイト未満の場合は詰める）2003/04/17
                                        h_sTmpDat = h_sTmpDat & Left("ERROR" & Space(g_clsGetCopy.typFld(h_lFldCnt).FldByte), g_clsGetCopy.typFld(h_lFldCnt).FldByte)
                                End Select
                            Case 3  'SQLタイプ
                                ' The INSERT prefix with the full column list is emitted before
                                ' the first field, and the closing ); after the last, so each
                                ' record forms one complete statement.
                                If h_lFldCnt = 1 Then
                                    h_sTmpDat = h_sTmpDat & "INSERT INTO T_" & g_clsCmnFile.CnvFNFileName(sCurFile, True) & " ("
                                    For h_lColCnt = 1 To h_lFldMax
                                        h_sTmpDat = h_sTmpDat & g_clsGetCopy.typFld(h_lColCnt).FldName & IIf(h_lColCnt = h_lFldMax, "", ",")
                                    Next
                                    h_sTmpDat = h_sTmpDat & ") " & "VALUES("
                                End If
                                Select Case g_clsGetCopy.typFld(h_lFldCnt).FldType
                                    Case "X"
                                        h_sTmpDat = h_sTmpDat & "'" & CnvChrDat(h_lFldCnt, h_lChrCnt, h_lRecCnt) & "'" & IIf(h_lFldCnt = h_lFldMax, "", ",")
                                    Case "N"
                                        h_sTmpDat = h_sTmpDat & "'" & CnvChrDat(h_lFldCnt, h_lChrCnt, h_lRecCnt) & "'" & IIf(h_lFldCnt = h_lFldMax, "", ",")
                                    Case "9"
                                        h_sTmpDat = h_sTmpDat & "" & CnvNumDat(h_lFldCnt, h_lNumCnt, h_lRecCnt) & "" & IIf(h_lFldCnt = h_lFldMax, "", ",")
                                    Case "S"
                                        h_sTmpDat = h_sTmpDat & "" & CnvNumDat(h_lFldCnt, h_lNumCnt, h_lRecCnt) & "" & IIf(h_lFldCnt = h_lFldMax, "", ",")
                                    Case Else
                                        '未定義項目は「ERROR」3バイトで出力する（項目長が3バイト未満の場合は詰める）2003/04/17
                                        h_sTmpDat = h_sTmpDat & "'" & Left("ERROR" & Space(g_clsGetCopy.typFld(h_lFldCnt).FldByte), g_clsGetCopy.typFld(h_lFldCnt).FldByte) & "'" & IIf(h_lFldCnt = h_lFldMax, "", ",")
                                End Select
                                If h_lFldCnt = h_lFldMax Then
                                    h_sTmpDat = h_sTmpDat & "); "
                                End If
                        End Select
                    Next h_lFldCnt
                    ' Print adds no line end of its own, so the line break is appended only when
                    ' bChkKai is set.
                    If bChkKai Then
                        Print(2, h_sTmpDat & vbCrLf)
                    Else
                        Print(2, h_sTmpDat)
                    End If
                Next h_lRecCnt
                FileClose(2)
            End If
        Next h_lFileCnt
        ' After the For loop h_lFileCnt is g_lListMax + 1, so this reports the list size, skipped
        ' entries included.
        sMsg = h_lFileCnt - 1 & " 個のファイルを処理しました。" & vbCrLf
        MsgBox(sMsg, MsgBoxStyle.Information, "完了!")
        frmDataCreator.Close()
    End Sub

    ''' <summary>
    ''' Builds a FldByte-wide digit string from the record number, zero-padded to FldByte - 1
    ''' digits, with the digit h_lNumCnt in front of it. The counter cycles from 1 to 9 and is
    ''' advanced by reference for the next numeric field. For example, width 5, record 12 and
    ''' counter 3 give 30012.
    ''' </summary>
    Private Function CnvNumDat(ByVal h_lFldCnt As Long, ByRef h_lNumCnt As Long, ByVal h_lRecCnt As Long) As String

        Dim h_lFldLen As Long
        Dim h_sTmpNum As String
        Dim h_sTmpPad As String
        Dim h_sRetVal As String

        '項目長の取得
        h_lFldLen = g_clsGetCopy.typFld(h_lFldCnt).FldByte
        '値設定変数の初期化
        If h_lNumCnt >= 10 Then h_lNumCnt = 1

        'レコード数を設定する
        If h_lFldLen > 1 Then
            h_sTmpPad = h_lRecCnt
            ' Right keeps the low digits, so a record number longer than FldByte - 1 loses its
            ' leading digits: width 3 and record 123 give 23.
            h_sTmpPad = Right(Replace(Space(h_lFldLen - 1), " ", "0") & h_sTmpPad, h_lFldLen - 1)
        Else
            h_sTmpPad = h_lRecCnt
        End If

        ' For widths over 8, a leading 0 makes the string FldByte long, and the counter digit
        ' replaces the character at position FldByte - 7. For example, width 10, record 12 and
        ' counter 2 turn 0000000012 into 0020000012.
        If h_lFldLen > 8 Then
            h_sTmpNum = "0" & h_sTmpPad
            h_sTmpNum = Mid(h_sTmpNum, 1, h_lFldLen - 8) & h_lNumCnt & Mid(h_sTmpNum, h_lFldLen - 8 + 2)
        Else
            h_sTmpNum = h_lNumCnt & h_sTmpPad
        End If

        ' With width 1 the pad is the bare record number, and Right keeps only its last digit, so
        ' record 12 gives 2.
        h_sTmpNum = Right(h_sTmpNum, h_lFldLen)
        h_sRetVal = h_sTmpNum

        h_lNumCnt = h_lNumCnt + 1

        Return (h_sRetVal)

    End Function

    ''' <summary>
    ''' Builds a character value from the letter h_lChrCnt followed by the record number zero-padded
    ''' to width - 1, then advances the letter by reference. For example, width 4, record 7 and
    ''' counter 66 give B007.
    ''' </summary>
    Private Function CnvChrDat(ByVal h_lFldCnt As Long, ByRef h_lChrCnt As Long, ByVal h_lRecCnt As Long) As String

        Dim h_lFldLen As Long
        Dim h_sTmpChr As String
        Dim h_sTmpPad As String
        Dim h_sRetVal As String

        '項目長の取得
        h_lFldLen = g_clsGetCopy.typFld(h_lFldCnt).FldByte
        If g_clsGetCopy.typFld(h_lFldCnt).FldType = "N" Then
            ' N fields take two bytes per character, so the width is halved; assigning the Double
            ' to Long rounds odd byte counts, so 5 becomes 2 and 7 becomes 4.
            h_lFldLen = h_lFldLen / 2
        End If

        '値設定変数の初期化
        If h_lChrCnt < 65 Then h_lChrCnt = 65
        ' Resetting at 90 makes the letters cycle from A through Y, so Z is never produced.
        If h_lChrCnt >= 90 Then h_lChrCnt = 65  'すべてA文字

        'レコード数を設定する
        If h_lFldLen > 1 Then
            h_sTmpPad = h_lRecCnt
            h_sTmpPad = Right(Replace(Space(h_lFldLen - 1), " ", "0") & h_sTmpPad, h_lFldLen - 1)
        Else
            h_sTmpPad = h_lRecCnt
        End If

        '英語の設定
        h_sTmpChr = Chr(h_lChrCnt) & h_sTmpPad
        ' With width 1 only the last digit of the record number survives and the letter is cut
        ' off.
        h_sTmpChr = Right(h_sTmpChr, h_lFldLen)

        If g_clsGetCopy.typFld(h_lFldCnt).FldType = "N" Then
            ' StrConv with vbWide turns the half-width letter and digits into full-width
            ' characters for N fields.
            h_sTmpChr = StrConv(h_sTmpChr, vbWide, 0)
        End If

        h_sRetVal = h_sTmpChr

        h_lChrCnt = h_lChrCnt + 1

        Return (h_sRetVal)

    End Function


    ''' <summary>
    ''' Uses the same digit layout as CnvNumDat and shares its h_lNumCnt sequence, but prefixes a +,
    ''' so the result is FldByte + 1 characters long. For example, width 4, record 5 and counter 1
    ''' give +1005.
    ''' </summary>
    Private Function CnvSinDat(ByVal h_lFldCnt As Long, ByRef h_lNumCnt As Long, ByVal h_lRecCnt As Long) As String

        Dim h_lFldLen As Long
        Dim h_sTmpNum As String
        Dim h_sTmpPad As String
        Dim h_sRetVal As String
        Dim h_sSin As String

        h_sSin = "+"
        '項目長の取得
        h_lFldLen = g_clsGetCopy.typFld(h_lFldCnt).FldByte
        '値設定変数の初期化
        If h_lNumCnt >= 10 Then h_lNumCnt = 1

        'レコード数を設定する
        If h_lFldLen > 1 Then
            h_sTmpPad = h_lRecCnt
            h_sTmpPad = Right(Replace(Space(h_lFldLen - 1), " ", "0") & h_sTmpPad, h_lFldLen - 1)
        Else
            h_sTmpPad = h_lRecCnt
        End If

        If h_lFldLen > 8 Then
            h_sTmpNum = "0" & h_sTmpPad
            h_sTmpNum = Mid(h_sTmpNum, 1, h_lFldLen - 8) & h_lNumCnt & Mid(h_sTmpNum, h_lFldLen - 8 + 2)
        Else
            h_sTmpNum = h_lNumCnt & h_sTmpPad
        End If

        h_sTmpNum = Right(h_sTmpNum, h_lFldLen)
        h_sRetVal = h_sSin & h_sTmpNum

        h_lNumCnt = h_lNumCnt + 1

        Return (h_sRetVal)

    End Function

End Module
