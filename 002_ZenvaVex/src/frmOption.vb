' Runs an options dialog for the row limit, font size, default folder and header flag. Load copies
' the global settings into the controls, and the Validating handlers keep the two numeric boxes in
' range by holding focus until the input is valid. Button1 writes each value back to its global
' and saves it to the registry under "putC2E" through edtRegistryD, then closes. Button2 closes
' without saving, so the globals change only through Button1.
Imports System.Windows.Forms

Public Class frmOption
    ''' <summary>
    ''' Registry helper, used only when saving in Button1.
    ''' </summary>
    Private objRegistry As New edtRegistryD

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtRowMax.Text = Format(g_intRowMax, "#,##0")           '非表示項目 最大行数
        txtFontSize.Text = Format(g_intFontSize, "#,##0")       'フォントサイズ
        txtPath.Text = g_strPath
        ' The header flag is held as text: "YES" selects optHdr_01, and any other value selects
        ' optHdr_00.
        If g_strHdr = "YES" Then
            optHdr_01.Checked = True
            optHdr_00.Checked = False
        Else
            optHdr_01.Checked = False
            optHdr_00.Checked = True
        End If


    End Sub

    Private Sub txtRowMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRowMax.LostFocus
        If IsNumeric(txtRowMax.Text) = True Then
            ' Rounds to a whole number and adds thousands separators, so "1234.6" becomes "1,235";
            ' non-numeric text is left for Validating to reject.
            txtRowMax.Text = Format(Math.Round(CDbl(txtRowMax.Text)), "#,##0")
        End If
    End Sub

    Private Sub txtRowMax_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRowMax.Validating
        Dim strMsgAns As String
        Dim bolMsg As Boolean

        strMsgAns = "入力された値が不正です。" & vbCrLf & "1 ～ 65,535 の数値を入力してください"
        bolMsg = False

        If IsNumeric(txtRowMax.Text) = True Then
            ' The lower bound tests the rounded value, so 0.4 rounds to 0 and fails, while the
            ' upper bound tests the unrounded value.
            If Math.Round(CDbl(txtRowMax.Text)) <= 0 Then
                bolMsg = True
            ElseIf CDbl(txtRowMax.Text) > gcst_intRowMax Then
                bolMsg = True
            End If
        Else
            bolMsg = True
        End If

        If bolMsg = True Then
            Call MsgBox(strMsgAns, vbCritical)
            ' Cancelling keeps focus in the box until the value passes.
            e.Cancel = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        g_intRowMax = CInt(txtRowMax.Text)                  '最大出力行数
        ' Caps the row count at gcst_intRowMax before it is stored.
        If g_intRowMax > gcst_intRowMax Then
            g_intRowMax = gcst_intRowMax
        End If
        Call objRegistry.gfnc_blnSetRegistry("putC2E", "intRowMax_CSV", g_intRowMax, False)
        g_intFontSize = CInt(txtFontSize.Text)              'フォントサイズ
        Call objRegistry.gfnc_blnSetRegistry("putC2E", "intFontSize_CSV", g_intFontSize, False)
        ' The path is trimmed before it is kept and saved.
        g_strPath = txtPath.Text.Trim       'デフォルトパス
        Call objRegistry.gfnc_blnSetRegistry("putC2E", "strPath_CSV", g_strPath, False)
        If optHdr_01.Checked = True Then
            g_strHdr = "YES"
        Else
            g_strHdr = "NO"
        End If
        Call objRegistry.gfnc_blnSetRegistry("putC2E", "strHdr_CSV", g_strHdr, False)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub txtFontSize_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFontSize.Validating
        Dim strMsgAns As String
        Dim bolMsg As Boolean

        strMsgAns = "入力された値が不正です。" & vbCrLf & "8 ～ 16 の数値を入力してください"
        bolMsg = False

        If IsNumeric(txtFontSize.Text) = True Then
            ' Rounding also applies here, so 7.6 rounds to 8 and passes.
            If Math.Round(CDbl(txtFontSize.Text)) < 8 Then
                bolMsg = True
            ElseIf CDbl(txtFontSize.Text) > 16 Then
                bolMsg = True
            End If
        Else
            bolMsg = True
        End If

        If bolMsg = True Then
            Call MsgBox(strMsgAns, vbCritical)
            e.Cancel = True
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim strPath As String
        strPath = txtPath.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPath.Text = FolderBrowserDialog1.SelectedPath.Trim
        Else
            ' If the folder dialog is cancelled, the earlier path text is put back.
            txtPath.Text = strPath
        End If

    End Sub

    Private Sub optHdr_01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHdr_01.CheckedChanged, optHdr_00.CheckedChanged

    End Sub

    Private Sub optHdr_00_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optHdr_00.Click

    End Sub

End Class
