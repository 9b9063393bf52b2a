' Lets the user pick a table from a list and passes the choice back through module-level globals
' instead of a return value. On load, the list is filled with the trimmed names that conCSV
' returns for g_strFLN. A double-click records the selected table and closes the form. A
' right-click records the table, opens the field selector modally, and closes only if that dialog
' left a field name set.
Imports ZenvaVex.Database
Public Class frmTableSelector

    '-- テーブルリストへテーブルデータを追加
    Private Sub frmTableSelector_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cls_conCSV As New conCSV(g_strFLN, g_strHdr, True)
        Dim intCnt As Integer
        Dim strValue() As String

        ListBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        strValue = cls_conCSV.gfnc_strFileList(g_strFLN)
        ' Clearing first stops reopened forms from showing duplicate entries, and a Nothing result
        ' from the file list leaves the box empty.
        ListBox1.Items.Clear()
        If strValue Is Nothing = False Then
            For intCnt = 0 To strValue.Length - 1
                ListBox1.Items.Add(strValue(intCnt).Trim)
            Next
        End If
    End Sub

    '-- テーブル選択イベント
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        If ListBox1.SelectedItem IsNot Nothing Then
            ' Clearing the field name lets callers tell a table-only pick apart from a
            ' table-and-field pick.
            g_strSelectFieldName = ""
            g_strSelectTableName = ListBox1.SelectedItem.ToString
            Me.Close()
        End If
    End Sub

    '-- テーブル選択イベント
    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Acts on whatever item is already selected, with no mouse-position lookup.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso ListBox1.SelectedItem IsNot Nothing Then
            g_strSelectFieldName = ""
            g_strSelectTableName = ListBox1.SelectedItem.ToString
            frmFieldSelector.ShowDialog()
            ' If the field name is still empty after the field dialog, this form stays open for
            ' another pick.
            If g_strSelectFieldName <> "" Then
                Me.Close()
            End If
        End If
    End Sub

    '-- テーブル選択イベント
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
End Class
