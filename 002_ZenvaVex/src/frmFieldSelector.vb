Public Class frmFieldSelector

    '-- フィールドリストへ選択テーブルのフィールドを追加
    Private Sub frmFieldSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The header setting decides between the first line's names and F1, F2...
        Dim cls_conCSV As New ZenvaVex.Database.conCSV(g_strFLN, g_strHdr, True)
        Dim intCnt As Integer
        Dim strValue() As String

        ListBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        Me.Text = "フィールド選択 - " & g_strSelectTableName
        strValue = cls_conCSV.gfnc_strFieldList(IO.Path.Combine(g_strFLN, g_strSelectTableName), g_strHdr)
        ListBox1.Items.Clear()
        For intCnt = 0 To strValue.Length - 1
            ListBox1.Items.Add(strValue(intCnt).Trim)
        Next
    End Sub

    '-- フィールド選択イベント
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' Closing without a choice leaves g_strSelectFieldName empty, so frmTableSelector stays.
        If ListBox1.SelectedItem IsNot Nothing Then
            g_strSelectFieldName = ListBox1.SelectedItem.ToString
            Me.Close()
        End If
    End Sub
End Class
