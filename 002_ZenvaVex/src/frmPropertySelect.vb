''' <summary>
''' Parameter picker: lists every name of g_strFieldName, and a double-click on an entry puts that
''' name into g_strProperty and closes the dialog. A double-click that lands on no item changes
''' nothing, and because the field is reset at every load, a value left over from an earlier pick is
''' never reused.
''' </summary>
Public Class frmPropertySelect

    '-- パラメータ名の一覧を表示
    Private Sub frmPropertySelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intCnt As Integer

        ListBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        ' Closing without a choice leaves g_strProperty empty, so nothing is inserted.
        g_strProperty = ""
        ListBox1.Items.Clear()
        For intCnt = 0 To UBound(g_strFieldName)
            ListBox1.Items.Add(g_strFieldName(intCnt))
        Next
    End Sub

    '-- パラメータ選択イベント
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.SelectedItem IsNot Nothing Then
            g_strProperty = ListBox1.SelectedItem.ToString
            Me.Close()
        End If
    End Sub
End Class
