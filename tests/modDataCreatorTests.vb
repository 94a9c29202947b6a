''' <summary>
''' 開始ボタンから CSV_OutPut までを、プログラムと同じつなぎ方で試す。
''' </summary>
Public Class modDataCreatorTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own random folder, which
    ''' Dispose removes along with all outputs.
    ''' </summary>
    Private ReadOnly m_sTmpDir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly m_sCpyFile As String = IO.Path.Combine(m_sTmpDir, "CUST.COB")

    Public Sub Dispose() Implements IDisposable.Dispose
        IO.Directory.Delete(m_sTmpDir, True)
    End Sub

    ''' <summary>
    ''' data/CUST.COB を作業フォルダに置き、PrcInit がファイル指定で残す状態にしてフォームを開く
    ''' </summary>
    Private Function OpnForm() As frmDataCreator
        IO.Directory.CreateDirectory(m_sTmpDir)
        ' The member comes from the data folder beside the test assembly, and overwriting lets a
        ' test open the form twice.
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(modDataCreatorTests).Assembly.Location), "data", "CUST.COB"), m_sCpyFile, True)
        g_clsCmnFile = New clsCmnFile.clsCmnFile()
        g_clsGetCopy = New clsGetCopy.clsGetCopy()
        ' ReDim gives indices 0 to 1, and only index 1 is filled.
        g_lListMax = 1
        ReDim g_sFileLst(g_lListMax)
        g_sFileLst(1) = m_sCpyFile
        ' Show is modeless, so OpnForm returns at once. After a run has disposed the form,
        ' My.Forms hands out a new instance.
        My.MyProject.Forms.frmDataCreator.Show()
        Return My.MyProject.Forms.frmDataCreator
    End Function

    ''' <summary>
    ''' ﾚｺｰﾄﾞ数を入れて開始を押す。出たメッセージは閉じ、その見出しを返す。
    ''' </summary>
    Private Function ClkStart(ByVal frm As frmDataCreator, ByVal sRecMax As String) As List(Of String)
        Dim lstTitle As New List(Of String)
        Dim tmrClose As New Timer() With {.Interval = 100}
        AddHandler tmrClose.Tick, Sub()
                                      ' The list is copied before closing, because closing forms
                                      ' changes Application.OpenForms while it is being walked.
                                      For Each frmMsg As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is frmDataCreator).ToList()
                                          lstTitle.Add(frmMsg.Text)
                                          frmMsg.Close()
                                      Next
                                  End Sub
        tmrClose.Start()
        frm.txtRec.Text = sRecMax
        ' PerformClick runs the handler synchronously. While a message is open, its modal loop
        ' still pumps the timer, which records the message and closes it.
        frm.cmdStart.PerformClick()
        tmrClose.Dispose()
        Return lstTitle
    End Function

    Private Function GetOutPut(ByVal sExt As String) As String
        ' Outputs are expected beside the member under its name, such as CUST.CSV.
        Return IO.File.ReadAllText(IO.Path.ChangeExtension(m_sCpyFile, sExt))
    End Function

    <Fact>
    Public Sub cmdStart_ChkRecMax()
        Dim frm As frmDataCreator = OpnForm()
        Assert.Equal({"ERR"}, ClkStart(frm, ""))
        Assert.Equal({"ERR"}, ClkStart(frm, "abc"))
        ' An 11-digit count above Int32.MaxValue is refused, just like empty and non-numeric
        ' input.
        Assert.Equal({"ERR"}, ClkStart(frm, "99999999999"))
        frm.Close()
        ' Only the copied member remains, so none of the refused runs wrote a file.
        Assert.Equal({m_sCpyFile}, IO.Directory.GetFiles(m_sTmpDir))
    End Sub

    <Fact>
    Public Sub txtRec_EnterMovesFocus()
        Dim frm As frmDataCreator = OpnForm()
        Dim sActive As String = ""
        Dim tmrKey As New Timer() With {.Interval = 200}
        AddHandler tmrKey.Tick, Sub()
                                    If sActive = "" Then
                                        frm.txtRec.Focus()
                                        SendKeys.Send("{ENTER}")
                                        sActive = "-"
                                    Else
                                        sActive = frm.ActiveControl.Name
                                        frm.Close()
                                    End If
                                End Sub
        tmrKey.Start()
        ' Application.Run shows the form in its own loop. The first tick sends Enter to txtRec,
        ' and the second, 200 ms later, records the focused control and closes the form to end the
        ' loop.
        Application.Run(frm)
        tmrKey.Dispose()
        Assert.Equal("cmdStart", sActive)
    End Sub

    <Fact>
    Public Sub CSV_OutPut_CsvWithHeader()
        Dim frm As frmDataCreator = OpnForm()
        frm.chkHed.Checked = True
        Assert.Equal({"完了!"}, ClkStart(frm, "2"))
        ' A finished run shows one "完了!" message and closes the form.
        Assert.True(frm.IsDisposed)
        ' With chkHed, the first line lists the quoted field names, and numeric values are left
        ' unquoted.
        Assert.Equal("""CUST-ID"",""CUST-NAME"",""CUST-KANA"",""CUST-BAL"",""CUST-FLAG"",""CUST-CODE""" & vbCrLf &
                     "10001,""A0000001"",""Ｂ００１"",2000001,""1"",""ERROR""" & vbCrLf &
                     "10002,""A0000002"",""Ｂ００２"",2000002,""2"",""ERROR""" & vbCrLf, GetOutPut(".CSV"))
    End Sub

    <Fact>
    Public Sub CSV_OutPut_DatWithAndWithoutLineBreak()
        Dim sRec1 As String = "10001A0000001Ｂ００１+20000011ERR"
        Dim sRec2 As String = "10002A0000002Ｂ００２+20000022ERR"
        Dim frm As frmDataCreator = OpnForm()
        frm.optType_2.Checked = True
        ClkStart(frm, "2")
        ' Without chkKai, the fixed-length records run together with no separator.
        Assert.Equal(sRec1 & sRec2, GetOutPut(".DAT"))
        ' The second run writes to the same .DAT file, and the assert shows the file is replaced,
        ' not appended to.
        frm = OpnForm()
        frm.optType_2.Checked = True
        frm.chkKai.Checked = True
        ClkStart(frm, "2")
        Assert.Equal(sRec1 & vbCrLf & sRec2 & vbCrLf, GetOutPut(".DAT"))
    End Sub

    <Fact>
    Public Sub CSV_OutPut_SqlWithCreate()
        Dim sIns As String = "INSERT INTO T_CUST (CUST-ID,CUST-NAME,CUST-KANA,CUST-BAL,CUST-FLAG,CUST-CODE) VALUES("
        Dim frm As frmDataCreator = OpnForm()
        frm.optType_3.Checked = True
        frm.chkCre.Checked = True
        ClkStart(frm, "2")
        ' Expects table T_CUST for CUST.COB, with NUMBER for numeric fields and VARCHAR2 for the
        ' others, each with its size.
        Assert.Equal("CREATE TABLE T_CUST (" & vbCrLf & "CUST-ID NUMBER  (5)," & vbCrLf & "CUST-NAME VARCHAR2(8)," & vbCrLf &
                     "CUST-KANA VARCHAR2(8)," & vbCrLf & "CUST-BAL NUMBER  (7)," & vbCrLf & "CUST-FLAG VARCHAR2(1)," & vbCrLf & "); " & vbCrLf &
                     sIns & "10001,'A0000001','Ｂ００１',2000001,'1','ERR'); " & vbCrLf &
                     sIns & "10002,'A0000002','Ｂ００２',2000002,'2','ERR'); " & vbCrLf, GetOutPut(".SQL"))
    End Sub

End Class
