' Holds state that the forms share directly, including the CSV file and header settings,
' connection strings, edit buffers, font and row limits, the open SQL file path, and the table and
' field picked in the selector. Because any form can overwrite these fields, each value is
' whatever the last form wrote. gsub_setTitle builds a window caption from a file name, an edit
' flag, a program name and a connection label.
Imports ZenvaVex.Database
Module mbas_ExcelOutputTest
    Public g_strFLN As String '-- CSVファイル名
    Public g_strPRT As String '-- フォルダファイル名
    Public g_strCON As String '-- 接続文字列
    Public g_strViewCON As String '-- 接続文字列
    Public g_strFieldName() As String '-- フィールド名バッファ
    Public g_strValue() As String '-- 値バッファ
    Public g_strEdit() As String '-- 編集バッファ
    Public g_blnOpen As Boolean '-- オープン状態
    Public g_strVbSource As String '-- VBソースバッファ
    Public Const gcst_intRowMax As Integer = 65535 '-- 行数最大
    Public g_intRowMax As Integer '-- 表示行数最大
    Public g_intFontSize As Integer '-- フォントサイズ
    Public g_strHdr As String '-- ヘッダサイズ
    Public g_strProperty As String '-- プロパティ
    '-- ヘルプ
    Public Const gcst_strHomePage As String = "http://www.maker-site.example/" '-- ホームページ
    Public Const gcst_strHelpPath As String = "http://www.maker-site.example/help/putC2E_2_0/help_frame.html" '-- ヘルプファイルパス
    Public Const gcst_strVersion As String = "http://www.maker-site.example/Version/putC2E.html" '-- バージョンファイル
    '-- 再ログイン
    Public g_blnReLogon As Boolean '-- 再ログインフラグ
    '-- SQlテキストファイル
    Public g_strPath As String '-- パス
    Public g_strOpenFileName As String '-- ファイル名

    '-- テーブル選択
    Public g_strSelectTableName As String '-- テーブル名
    ''' <summary>
    ''' The table selector empties this before each pick, and a non-empty value after the field
    ''' dialog closes is what makes the selector close.
    ''' </summary>
    Public g_strSelectFieldName As String '-- フィールド名
    '----------------------------------------
    '-- サブルーチン
    '----------------------------------------
    '-- タイトル設定
    Public Sub gsub_setTitle(ByVal objForm As Form, _
                            ByVal strProgramName As String, _
                            ByVal strFileName As String, _
                            ByVal blnEdit As Boolean, _
                            ByVal strConnect As String)
        Dim strTitle As String

        strTitle = ""
        ' A blank or whitespace-only name is shown as (無題). For example, "a.sql" with editing on,
        ' program "P" and connection "C" gives "a.sql (編集) - P [ C ]".
        If strFileName.Trim = "" Then
            strTitle = strTitle & "(無題)"
        Else
            strTitle = strTitle & strFileName
        End If
        If blnEdit = True Then
            strTitle = strTitle & " (編集)"
        End If
        strTitle = strTitle & " - " & strProgramName & " [ " & strConnect & " ]"
        objForm.Text = strTitle
    End Sub

End Module
