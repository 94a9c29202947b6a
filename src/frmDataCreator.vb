''' <summary>
''' Takes a record count from txtRec, checks that it is present, numeric and within Integer range,
''' stores it in the shared g_lRecMax and then calls CSV_OutPut. The count is handed over only
''' through g_lRecMax, not passed as an argument, so the assignment has to come before the call. The
''' KeyDown handlers on the option buttons, the text box and the check boxes turn Enter into Tab, so
''' the user can step through the inputs with Enter.
''' </summary>
Public Class frmDataCreator

    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        Dim sRecMax As String
        ' Trimming makes input made only of spaces count as empty, so "   " gets the first
        ' message.
        sRecMax = Trim(txtRec.Text)
        If sRecMax = "" Then
            MsgBox("ﾚｺｰﾄﾞ数を指定してください", MsgBoxStyle.Exclamation, "ERR")
            Exit Sub
        End If
        ' Zero and negative values pass this check and the conversion below, so "0" or "-5"
        ' reaches CSV_OutPut.
        If IsNumeric(sRecMax) = False Then
            MsgBox("ﾚｺｰﾄﾞ数が不正です", MsgBoxStyle.Exclamation, "ERR")
            Exit Sub
        End If
        ' CInt rounds fractions to even, so "2.5" becomes 2. A count outside the Integer range
        ' gets the same message as a non-numeric one.
        Try
            g_lRecMax = CInt(sRecMax)
        Catch ex As OverflowException
            MsgBox("ﾚｺｰﾄﾞ数が不正です", MsgBoxStyle.Exclamation, "ERR")
            Exit Sub
        End Try
        ' Reached only after every check has passed and g_lRecMax holds the new count.
        Call CSV_OutPut()
    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        '終了
        Me.Close()
    End Sub

    Private Sub frmDataCreator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    Private Sub optType_1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles optType_1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendKeys queues a Tab keystroke to the active window, which moves focus to the next
            ' control in tab order.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub optType_2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles optType_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub optType_3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles optType_3.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub txtRec_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRec.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub chkHed_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkHed.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub chkKai_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKai.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub chkCre_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkCre.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

    End Sub
End Class
