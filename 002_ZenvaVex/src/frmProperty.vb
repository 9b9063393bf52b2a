''' <summary>
''' Gives each {name} of g_strFieldName its value. The dialog edits g_strEdit (same index as the
''' name); 設定 copies it into g_strValue, and キャンセル leaves g_strValue as it was.
''' </summary>
Public Class frmProperty

    Private Sub frmProperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intCnt As Integer

        lstField.Font = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        txtValue.Font = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        lstField.Items.Clear()
        ' g_strEdit and g_strValue need at least as many slots as g_strFieldName has names.
        ' Copying the current values into the buffer here is what lets Cancel discard every edit.
        For intCnt = 0 To UBound(g_strFieldName)
            '-- 編集バッファに現在の値をセット
            g_strEdit(intCnt) = g_strValue(intCnt)
            lstField.Items.Add("" & g_strFieldName(intCnt))
        Next
        ' Selecting index 0 raises SelectedIndexChanged, which fills txtValue with the first
        ' value, so at least one name is needed.
        lstField.SelectedIndex = 0
    End Sub

    '-- 選択した項目の値を表示
    Private Sub lstField_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstField.SelectedIndexChanged
        If lstField.SelectedIndex >= 0 Then
            ' Setting txtValue.Text raises TextChanged, which writes the same text back into the
            ' same slot, a harmless round trip.
            txtValue.Text = g_strEdit(lstField.SelectedIndex)
        End If
    End Sub

    Private Sub txtValue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtValue.TextChanged
        If lstField.SelectedIndex >= 0 Then
            ' Each change lands in the buffer at once, so switching to another entry keeps what
            ' was typed.
            g_strEdit(lstField.SelectedIndex) = txtValue.Text
        End If
    End Sub

    '-- 設定
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim intCnt As Integer

        ' The whole buffer is committed only here, so Cancel leaves g_strValue untouched.
        For intCnt = 0 To UBound(g_strEdit)
            g_strValue(intCnt) = g_strEdit(intCnt)
        Next
        Me.Close()
    End Sub

    '-- キャンセル
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
