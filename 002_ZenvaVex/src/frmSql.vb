' Edits a query text that can carry {name} placeholders, loads it from and saves it to files, and
' runs it against CSV data through ZenvaVex.Database.conCSV, handing the resulting table to
' mngExcelD to open it in a spreadsheet. mfnc_blnGetProperty collects the placeholder names into
' the shared arrays g_strFieldName, g_strValue and g_strEdit, and mfnc_sqlGetTable later reads the
' first two to fill the placeholders before the query runs. The dialogs opened from the menus hand
' their choices back through module-level variables, which the handlers read once the dialog
' closes. m_blnEdit marks unsaved edits, appears in the title through gsub_setTitle, and is
' checked through mfnc_blnEditClear before new, open, re-logon and exit.
Option Explicit On

Imports System.Text

Public Class frmSql

#Region "宣言部"

    'Exceな出力サービス
    Private Const mcst_strProgramName As String = "CSV to Excel"

    Private m_strTitle As String
    ''' <summary>
    ''' Full path of the file the text was last loaded from or saved to; an empty string means the
    ''' text has no file yet.
    ''' </summary>
    Private m_strFileName As String
    ''' <summary>
    ''' True once the text has changed since the last new, open or save. TextChanged sets it, and
    ''' the handlers that load or clear the text reset it afterwards.
    ''' </summary>
    Private m_blnEdit As Boolean
    ''' <summary>
    ''' Kept between calls so that msub_setFormInit, which also runs on every resize and activation,
    ''' makes a new font only when the size setting differs.
    ''' </summary>
    Private m_objFont As Drawing.Font

    ''' <summary>
    ''' Placeholder names in the order they appear in the text, duplicates included. It is filled by
    ''' the first pass of mfnc_blnGetProperty.
    ''' </summary>
    Private m_strBUFF() As String
    Private m_strMarge() As String

#End Region

#Region "ローカルプロシージャ"
    ''' <summary>
    ''' データクリア確認
    ''' </summary>
    ''' <param name="strAction"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function mfnc_blnEditClear(ByVal strAction As String) As Boolean

        ' Returns True when the caller may go on. With no unsaved edits it returns True straight
        ' away. Otherwise the user is asked, and strAction is inserted into the question. Either
        ' way, going on clears the edit flag and refreshes the title.
        mfnc_blnEditClear = False
        If m_blnEdit Then
            Dim strMessage As String = "データは編集されています。" & vbCrLf & strAction & _
                                       "してよろしいですか？"

            ' Answering No leaves the flag and the title as they are and returns False, so the
            ' calling handler stops.
            If MsgBox(strMessage, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, _
                      mcst_strProgramName) = MsgBoxResult.Yes Then
                m_blnEdit = False
                gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, _
                              g_strViewCON)
                mfnc_blnEditClear = True
            End If
        Else
            m_blnEdit = False
            gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, _
                          g_strViewCON)
            mfnc_blnEditClear = True
        End If
    End Function

    ''' <summary>
    ''' Also runs from Load, Activated, Resize and the options menu, so the font and the layout
    ''' follow the current settings and window size.
    ''' </summary>
    Private Sub msub_setFormInit()
        '画面初期値セット
        ' One font serves all three; it is made again only when the size setting has changed.
        If m_objFont Is Nothing OrElse m_objFont.Size <> g_intFontSize Then
            m_objFont = New Drawing.Font("ＭＳ ゴシック", g_intFontSize, FontStyle.Regular)
        End If
        txtSQL.Font = m_objFont

        lblGauge.Font = m_objFont
        lblFigure.Font = m_objFont

        ' The text box fills the space between the bottom of Panel1 and the top of StatusStrip1
        ' and spans the full client width.
        txtSQL.Top = Panel1.Top + Panel1.Height
        txtSQL.Width = Me.ClientSize.Width
        txtSQL.Height = StatusStrip1.Top - txtSQL.Top
    End Sub
    ''' <summary>
    ''' Runs the current query on the CSV data and opens the result in a spreadsheet. A failed query
    ''' or a failed spreadsheet step shows the exception message and returns. An empty result or one
    ''' above the row limit is reported instead of opened.
    ''' </summary>
    Private Sub msub_putExcel()

        Dim objDB As ZenvaVex.Database.conCSV
        ' The file name and header setting come from module-level settings. The query text itself
        ' comes from mfnc_sqlGetTable, with its placeholders already filled.
        objDB = New ZenvaVex.Database.conCSV(g_strFLN, g_strHdr, False)

        Dim dtTable As DataTable
        Try
            'データテーブルを取得
            dtTable = objDB.gfnc_getDataTable(mfnc_sqlGetTable)
        Catch errExcel As Exception
            MsgBox(errExcel.Message, MsgBoxStyle.Critical)
            Exit Sub
        Finally

        End Try

        'データテーブルを取得後の処理
        If dtTable Is Nothing = False Then

            Dim intRowCnt As Integer

            intRowCnt = dtTable.Rows.Count

            If dtTable Is Nothing Then
                MsgBox("データの取得に失敗しました。", MsgBoxStyle.Information, mcst_strProgramName)

            ElseIf intRowCnt = 0 Then
                MsgBox("対象データがありませんでした。", MsgBoxStyle.Information, mcst_strProgramName)

            ElseIf intRowCnt > g_intRowMax Then
                ' The row limit is the same g_intRowMax setting that the status bar footer shows.
                MsgBox("抽出データが最大行数を超えました。" & vbCrLf & _
                       "条件を絞り込んで再出力してください", MsgBoxStyle.Information, mcst_strProgramName)
            Else
                ' The whole table is passed to mngExcelD and then shown.
                Try
                    'ExceL起動
                    Dim objDBtoExcel As New mngExcelD

                    'エクセル出力
                    objDBtoExcel.gsub_setDataTable(dtTable)

                    objDBtoExcel.gsub_ShowFile()

                Catch errExcel As Exception
                    MsgBox(errExcel.Message, MsgBoxStyle.Critical)
                    Exit Sub
                Finally

                End Try

            End If

        End If

    End Sub
    ''' <summary>
    ''' Builds the query that actually runs. It trims the text, replaces each {name} with the value
    ''' at the same index in g_strValue, and then strips trailing spaces, semicolons, CR and LF.
    ''' </summary>
    Private Function mfnc_sqlGetTable() As String
        'SQL取得

        '前後のSPやタブを取り除く
        Dim strSQL As String = txtSQL.Text.Trim

        Dim i As Integer
        Dim strCHR As String

        'パラメータの値を反映
        If g_strFieldName Is Nothing Then
        Else
            ' g_strFieldName and g_strValue are read by index, so they must have the same length.
            ' mfnc_blnGetProperty resizes them together. A value is inserted as plain text, and a
            ' name with no matching placeholder changes nothing.
            For i = 0 To UBound(g_strFieldName)
                If g_strFieldName(i) <> "" Then
                    strSQL = strSQL.Replace("{" & g_strFieldName(i) & "}", g_strValue(i))
                End If
            Next
        End If

        'SQL文後にスペースやセミコロンがあればとりのぞく
        For i = strSQL.Length To 1 Step -1
            ' i always equals the current length, because each pass removes one character and the
            ' loop counts down by one. For example, "SELECT 1 ;" loses ";" and then " ", and stops
            ' at "1". A tab stops the loop.
            strCHR = Mid(strSQL, i, 1)
            If strCHR = " " Then
                strSQL = Mid(strSQL, 1, strSQL.Length - 1)
            ElseIf strCHR = ";" Then
                strSQL = Mid(strSQL, 1, strSQL.Length - 1)
            ElseIf strCHR = ControlChars.Cr Then
                strSQL = Mid(strSQL, 1, strSQL.Length - 1)
            ElseIf strCHR = ControlChars.Lf Then
                strSQL = Mid(strSQL, 1, strSQL.Length - 1)
            Else
                Exit For
            End If
        Next
        Return strSQL
    End Function

    ''' <summary>
    ''' Any exception from ReleaseComObject is swallowed, so a caller's cleanup sequence carries on.
    ''' </summary>
    Private Sub msub_setReleaseComObject(ByVal target As Object)
        'COMオブジェクト開放
        Try
            If target Is Nothing = False Then

                Runtime.InteropServices.Marshal.ReleaseComObject(target)
            End If
        Catch ex As Exception
        Finally
            target = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works in two passes. The first collects every {…} name from the text into m_strBUFF. The
    ''' second inserts the distinct names into g_strFieldName in ascending string order. For
    ''' example, "{x} {a} {x}" gives m_strBUFF = x, a, x and g_strFieldName = a, x. It returns False
    ''' when no name was found.
    ''' </summary>
    Private Function mfnc_blnGetProperty() As Boolean
        '入力されたSQL文からパラメータを取り出し
        Dim blnGet As Boolean

        Dim i, j, k, m As Integer

        Dim blnFirst As Boolean
        Dim strSQL As String
        Dim strGET As String


        strSQL = txtSQL.Text.Trim

        strGET = ""
        k = 0
        blnGet = False
        blnFirst = True
        ReDim m_strBUFF(k)

        ' blnGet is True between "{" and "}". Each "{" after the first opens a new slot in
        ' m_strBUFF, and its characters build up in strGET.
        For j = 1 To strSQL.Length
            If Mid(strSQL, j, 1) = "{" Then
                blnGet = True
                If blnFirst Then
                    blnFirst = False
                Else
                    k = k + 1
                    ReDim Preserve m_strBUFF(k)
                End If
                strGET = ""
            ElseIf Mid(strSQL, j, 1) = "}" Then
                ' The name is stored only when "}" closes it, so the text of an unclosed brace
                ' never reaches m_strBUFF.
                m_strBUFF(k) = strGET
                blnGet = False
            Else
                If blnGet Then
                    strGET = strGET & Mid(strSQL, j, 1)
                End If
            End If
        Next

        k = 0
        blnFirst = True

        ' These plain ReDims drop the previous names, values and edit entries, so values entered
        ' in an earlier run do not carry over.
        ReDim g_strFieldName(k)
        ReDim g_strValue(k)
        ReDim g_strEdit(k)

        Dim strTarget As String
        ' Each name is compared from the top of the sorted array downward until a place is found.
        ' An equal name stops the search, so duplicates are skipped.
        For j = 0 To UBound(m_strBUFF)
            If m_strBUFF(j) = "" Then
                ' A "{" that is never closed leaves an empty slot, which names no parameter.
            ElseIf blnFirst Then
                g_strFieldName(k) = m_strBUFF(j)
                blnFirst = False
            Else
                For k = UBound(g_strFieldName) To 0 Step -1
                    strTarget = m_strBUFF(j)
                    ' When the name is smaller, the loop moves to a lower index. Only at index 0
                    ' is it known to be smaller than every entry, so the array grows and every
                    ' entry shifts up one place.
                    If strTarget < g_strFieldName(k) Then
                        If k = 0 Then
                            '最小よりも小さいデータの追加
                            ReDim Preserve g_strFieldName(UBound(g_strFieldName) + 1)

                            '項目の追加
                            For m = UBound(g_strFieldName) To 1 Step -1
                                If g_strFieldName(m - 1) <= m_strBUFF(j) Then
                                    Exit For
                                Else
                                    g_strFieldName(m) = g_strFieldName(m - 1)
                                End If
                            Next

                            g_strFieldName(0) = m_strBUFF(j)
                        End If
                    ElseIf strTarget = g_strFieldName(k) Then
                        Exit For
                    ElseIf strTarget > g_strFieldName(k) Then
                        ' This is the first entry from the top that is smaller than the name, so
                        ' the name belongs at k + 1. If it is larger than the old last entry it is
                        ' appended. Otherwise the larger entries shift up by one.
                        ReDim Preserve g_strFieldName(UBound(g_strFieldName) + 1)

                        If g_strFieldName(UBound(g_strFieldName) - 1) < m_strBUFF(j) Then
                            g_strFieldName(UBound(g_strFieldName)) = m_strBUFF(j)
                            Exit For
                        Else
                            ' The shift stops at m = k + 1, because g_strFieldName(k) is smaller
                            ' than the name, and the name is written into the gap left there.
                            For m = UBound(g_strFieldName) To k + 1 Step -1
                                If g_strFieldName(m - 1) <= m_strBUFF(j) Then
                                    Exit For
                                Else
                                    g_strFieldName(m) = g_strFieldName(m - 1)
                                End If
                            Next

                            g_strFieldName(m) = m_strBUFF(j)
                            Exit For
                        End If
                    End If
                Next
            End If
        Next

        ' Grows the value and edit arrays to one slot per name, so mfnc_sqlGetTable and the
        ' property dialog can index all three arrays alike.
        For j = 0 To UBound(g_strFieldName)
            ReDim Preserve g_strValue(j)
            ReDim Preserve g_strEdit(j)
        Next

        ' blnFirst is still True when every slot was empty, meaning only unclosed braces were
        ' found.
        If g_strFieldName(0) = Nothing Then
            Return False
        Else
            If blnFirst Then
                Return False
            Else
                Return True
            End If
        End If

    End Function
    Private Sub msub_setFooter()
        'フッダーに最大行数、フォントサイズ、フィールド名、デフォルトパスを表示
        Dim strFooter As String
        strFooter = ""

        ' Shows the row limit with thousands separators, for example 65536 as "65,536", followed
        ' by the font size, header setting and default path.
        strFooter = strFooter & ("最大表示行数：" & Format(g_intRowMax, "#,##0") & ", ")
        strFooter = strFooter & "フォントサイズ：" & g_intFontSize & ", "
        strFooter = strFooter & "フィールド名：" & g_strHdr & ", "
        strFooter = strFooter & "デフォルトパス：" & g_strPath

        ToolStripStatusLabel1.Text = strFooter


    End Sub

#End Region

#Region "フォームイベント"

    ''' <summary>
    ''' Re-applies the font and layout, the title and the footer each time the form is activated, so
    ''' changes made in other forms are shown.
    ''' </summary>
    Private Sub frmSql_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
                                                                           Handles Me.Activated
        msub_setFormInit()
        gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, g_strViewCON)
        msub_setFooter()
    End Sub

    Private Sub frmSql_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate

        Dim strBUFF() As String
        ' On deactivation the title shows only the part after the last backslash. Activated shows
        ' the full path again. An empty name splits into one empty element.
        strBUFF = m_strFileName.Split("\"c)
        gsub_setTitle(Me, mcst_strProgramName, strBUFF(UBound(strBUFF)), m_blnEdit, g_strViewCON)
    End Sub

    Private Sub frmSql_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_strFileName = ""
        m_blnEdit = False
        ' Resets the shared open flag each time this form loads.
        g_blnOpen = False
        ' Mono's TextBox shows its own menu over ContextMenuStrip1 unless this is cleared.
        txtSQL.ContextMenu = Nothing
        msub_setFormInit()
        gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, g_strViewCON)
    End Sub
    Private Sub frmSql_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        msub_setFormInit()
    End Sub

#End Region

#Region "コントロールイベント"

#Region "テキストボックスイベント（m_blnEdit）"

    Private Sub txtSql_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSQL.TextChanged
        ' Any change marks the text as edited, including changes made by code. That is why the
        ' handlers that set Text clear the flag again afterwards.
        m_blnEdit = True
        gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, g_strViewCON)
    End Sub

#End Region

#Region "メニューイベント"

    Private Sub 新規作成NToolStripMenuItem_Click(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles 新規作成NToolStripMenuItem.Click

        If mfnc_blnEditClear("新規作成") = False Then
            Exit Sub
        End If

        txtSQL.Text = ""
        m_strFileName = ""
        ' Setting Text above raised TextChanged and set the flag, so it is cleared again here.
        m_blnEdit = False
        gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, g_strViewCON)
    End Sub

    Private Sub 開くOToolStripMenuItem_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles 開くOToolStripMenuItem.Click

        ' The file is read with the same encoding that both save menus use to write it.
        OpenFileDialog1.InitialDirectory = g_strPath
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Asked once the file is chosen, so a cancelled dialog keeps the edits marked.
            If mfnc_blnEditClear("ファイル読込") = False Then
                Exit Sub
            End If

            Dim stream As IO.Stream
            stream = OpenFileDialog1.OpenFile()

            If (stream IsNot Nothing) Then
                Dim sr As New IO.StreamReader(stream, System.Text.Encoding.GetEncoding(932))

                txtSQL.Text = sr.ReadToEnd
                txtSQL.Text = txtSQL.Text.Trim
                txtSQL.Select()

                sr.Close()
                stream.Close()
                m_strFileName = OpenFileDialog1.FileName
                ' Reading and trimming the text raised TextChanged, so the freshly loaded file is
                ' marked as unedited here.
                m_blnEdit = False
                gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, g_strViewCON)
            End If

        End If
    End Sub

    Private Sub 上書き保存SToolStripMenuItem_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles 上書き保存SToolStripMenuItem.Click
        Dim strFilename As String

        strFilename = ""
        ' With no current file this behaves like save-as. A cancelled dialog leaves the name empty
        ' and writes nothing.
        If m_strFileName.Trim = "" Then
            SaveFileDialog1.InitialDirectory = g_strPath
            If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Exit Sub
            Else
                m_strFileName = SaveFileDialog1.FileName
            End If
        End If
        strFilename = m_strFileName.Trim

        ' The file is overwritten, not appended to.
        Dim sw As New IO.StreamWriter(strFilename, False, System.Text.Encoding.GetEncoding(932))

        sw.Write(txtSQL.Text)
        sw.Close()
        m_blnEdit = False
        gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, g_strViewCON)

    End Sub

    Private Sub 名前を付けて保存AToolStripMenuItem_Click(ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles 名前を付けて保存AToolStripMenuItem.Click

        SaveFileDialog1.InitialDirectory = g_strPath
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Only a confirmed dialog writes the file. The new path then becomes the current file
            ' name for later plain saves.
            Dim sw As New IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))

            sw.Write(txtSQL.Text)
            sw.Close()
            m_strFileName = SaveFileDialog1.FileName
            m_blnEdit = False
            gsub_setTitle(Me, mcst_strProgramName, m_strFileName, m_blnEdit, g_strViewCON)
        End If

    End Sub


    Private Sub 再ログインRToolStripMenuItem_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) Handles 再ログインRToolStripMenuItem.Click
        If mfnc_blnEditClear("再ログイン") = False Then
            Exit Sub
        End If

        '再ログインフラグセット
        g_blnReLogon = True

        ' The shared re-logon flag is set before the logon form opens and this form closes.
        frmLogon.Show()
        Me.Close()

    End Sub

    Private Sub 終了QToolStripMenuItem_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles 終了QToolStripMenuItem.Click
        If mfnc_blnEditClear("終了") = False Then
            Exit Sub
        End If
        Me.Close()

    End Sub

    Private Sub 元に戻すRToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles 元に戻すRToolStripMenuItem.Click

        ' Undo runs only when the text box has something to undo.
        If txtSQL.CanUndo Then
            txtSQL.Undo()
        End If


    End Sub

    Private Sub 全選択AToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles 全選択AToolStripMenuItem.Click

        txtSQL.SelectAll()

    End Sub

    Private Sub 切り取りTToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles 切り取りTToolStripMenuItem.Click

        If txtSQL.SelectionLength > 0 Then
            txtSQL.Cut()

        End If

    End Sub

    Private Sub コピーCToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles コピーCToolStripMenuItem.Click


        ' Copies the whole text, whatever the selection is.
        Clipboard.SetDataObject(txtSQL.Text)

    End Sub

    Private Sub 貼り付けVToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) _
                                                        Handles 貼り付けVToolStripMenuItem.Click

        ' Replaces the current selection, or inserts at the caret, with the clipboard's text.
        txtSQL.SelectedText = Clipboard.GetText()

    End Sub

    Private Sub 登録AToolStripMenuItem_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles 登録AToolStripMenuItem.Click

        ' Re-reads the placeholders from the current text before the parameter dialog opens, so
        ' the dialog sees names that match the text.
        If mfnc_blnGetProperty() = False Then
            MsgBox("パラメータの設定がありません", MsgBoxStyle.Critical, mcst_strProgramName)
            Exit Sub
        End If

        frmProperty.ShowDialog()

    End Sub

    Private Sub 編集EToolStripMenuItem1_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles 編集EToolStripMenuItem1.Click

        ' Unlike registration, this opens the dialog with the names and values already held. It
        ' needs only that a registration has run at least once.
        If g_strFieldName Is Nothing Then
            MsgBox("パラメータの設定がありません", MsgBoxStyle.Critical, mcst_strProgramName)
            Exit Sub
        End If

        frmProperty.ShowDialog()

    End Sub

    Private Sub VBソース変換VToolStripMenuItem_Click(ByVal sender As System.Object, _
              ByVal e As System.EventArgs) Handles VBソース変換VToolStripMenuItem.Click

        Dim i As Integer
        Dim strBUFF() As String
        Dim strSQL As String

        ' Every semicolon is removed, including ones inside the text, before the query is turned
        ' into code lines.
        strSQL = txtSQL.Text.Trim.Replace(";", "")

        Dim strVB As String
        strVB = ""
        strVB = strVB & "Dim strSQL As String" & vbCrLf
        strVB = strVB & "strSQL = """"" & vbCrLf

        ' Collapses runs of empty CRLF lines, so "a" + CRLF + CRLF + CRLF + "b" becomes two lines.
        Do While InStr(strSQL, vbCrLf & vbCrLf) <> 0
            strSQL = strSQL.Replace(vbCrLf & vbCrLf, vbCrLf)

        Loop

        ' CRLF is converted first, and any lone LF after it, so every line break becomes a single
        ' CR before the split.
        strSQL = strSQL.Replace(vbCrLf, ControlChars.Cr)
        strSQL = strSQL.Replace(vbLf, ControlChars.Cr)

        strBUFF = strSQL.Split(ControlChars.Cr)
        ' Drops blank elements from the end, so the last element kept is the final line with text,
        ' which ends without vbCrLf in the generated code.
        For i = UBound(strBUFF) To 0 Step -1
            If strBUFF(i).Trim <> "" Then
                Exit For
            Else
                ReDim Preserve strBUFF(i - 1)
            End If

        Next


        ' "SELECT a" & vbCrLf & "FROM t" yields strSQL += "SELECT a" & vbCrLf, then strSQL +=
        ' "FROM t". Only the last line gets no vbCrLf. Placeholders are emitted unchanged; a
        ' double quote is doubled to stay inside the string literal.
        For i = 0 To UBound(strBUFF)
            If strBUFF(i).Trim <> "" Then
                If i = UBound(strBUFF) Then
                    strVB = strVB & "strSQL += """ & strBUFF(i).Replace("""", """""") & """" & vbCrLf
                Else
                    strVB = strVB & "strSQL += """ & strBUFF(i).Replace("""", """""") & """ & vbCrLf" & vbCrLf
                End If
            End If
        Next
        strVB = strVB & "Return strSQL"
        g_strVbSource = strVB
        frmVbSource.ShowDialog()

    End Sub

    Private Sub Excel出力EToolStripMenuItem_Click(ByVal sender As System.Object, _
              ByVal e As System.EventArgs) Handles Excel出力EToolStripMenuItem.Click

        '表示確定
        Me.Refresh()

        ' Centres the progress panel horizontally and places it two-fifths of the way down. For
        ' example, a height of 500 and a panel height of 100 give Top = 400 / 5 * 2 = 160.
        pnlProgress.Left = (Me.Width - pnlProgress.Width) / 2
        pnlProgress.Top = (Me.Height - pnlProgress.Height) / 5 * 2
        lblMessage.Text = "値取得中"
        pnlProgress.Visible = True
        pnlProgress.Refresh()

        ' The query runs on the UI thread, so the panel is refreshed beforehand to paint while the
        ' call blocks. It is hidden again once the call returns, whether the export succeeded or
        ' not.
        msub_putExcel()

        pnlProgress.Visible = False

    End Sub


    Private Sub オプション設定OToolStripMenuItem_Click(ByVal sender As System.Object, _
                   ByVal e As System.EventArgs) Handles オプション設定OToolStripMenuItem.Click

        ' The options dialog may change the font size, row limit, header setting or path, and the
        ' next two calls show these changes.
        frmOption.ShowDialog()
        ' Applies the changed settings right away; Mono raises no Activated after the dialog.
        msub_setFormInit()
        msub_setFooter()
    End Sub

    Private Sub 目次ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles 目次ToolStripMenuItem.Click

        Process.Start("http://help.example/help/putC2E_2_0/help_frame.html")

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs)

        Process.Start("http://dev.mysql.com/doc/refman/4.1/ja/index.html")

    End Sub


    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs)

        Process.Start("http://dev.mysql.com/doc/refman/5.1/ja/index.html")

    End Sub


    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click

        frmAbout.ShowDialog()

    End Sub


    Private Sub パラメータ挿入AToolStripMenuItem_Click(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles パラメータ挿入AToolStripMenuItem.Click


        Dim strField As String

        ' The entered name is trimmed and wrapped in braces, which makes it a placeholder that
        ' mfnc_blnGetProperty and mfnc_sqlGetTable recognise.
        strField = InputBox("パラメータの項目名を入力して下さい", mcst_strProgramName, "").Trim()

        If strField.Length > 0 Then
            strField = "{" & strField & "}"
        End If
        txtSQL.SelectedText = strField

    End Sub

    Private Sub 既存項目挿入ToolStripMenuItem_Click(ByVal sender As System.Object,
                                        ByVal e As System.EventArgs) Handles 既存項目挿入ToolStripMenuItem.Click
        If mfnc_blnGetProperty() = False Then
            MsgBox("パラメータの設定がありません", MsgBoxStyle.Critical, mcst_strProgramName)
            Exit Sub
        End If

        ' The selector returns its choice through g_strProperty. The choice is inserted as a
        ' placeholder and then cleared, so the next call starts empty.
        frmPropertySelect.ShowDialog()

        If g_strProperty <> "" Then
            txtSQL.SelectedText = "{" & g_strProperty & "}"
            g_strProperty = ""
        End If

    End Sub

    Private Sub mnuTableSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                        Handles mnuTableSelect.Click

        ' Both are cleared first so that a cancelled selector inserts nothing.
        g_strSelectTableName = ""
        g_strSelectFieldName = ""

        ' A chosen field name wins over a table name. Either one is inserted in square brackets at
        ' the caret, replacing any selection.
        frmTableSelector.ShowDialog()

        'テーブル名が選択されていれば SQL文 に追加

        If g_strSelectFieldName <> "" Then
            txtSQL.SelectedText = "[" & g_strSelectFieldName & "]"
            Exit Sub
        End If

        If g_strSelectTableName = "" Then Exit Sub
        'SQL文に追加
        txtSQL.SelectedText = "[" & g_strSelectTableName & "]"

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening


    End Sub

#End Region

#End Region


End Class
