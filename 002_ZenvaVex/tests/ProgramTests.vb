Imports Microsoft.Win32

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' Drives the real forms from start to end on the STA thread that the assembly attribute requests.
''' Modal dialogs are answered through the timers set up by Dialogs. Each test gets a fresh
''' temporary folder with two CSV files and a cleared settings key, so no result depends on an
''' earlier run.
''' </summary>
Public Class ProgramTests
    ''' <summary>
    ''' Folder for one test: created in SetUp and deleted with its contents in TearDown.
    ''' </summary>
    Private m_strFolder As String

    <SetUp>
    Public Sub MakeFolderAndClearSettings()
        m_strFolder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(m_strFolder)
        ' sales.csv has a header and three rows. It feeds the field list (item, qty) and the
        ' filters: qty > 2 keeps apple 3 and plum 5.
        IO.File.WriteAllText(IO.Path.Combine(m_strFolder, "sales.csv"), "item,qty" & vbCrLf & "apple,3" & vbCrLf & "pear,1" & vbCrLf & "plum,5" & vbCrLf)
        ' stock.csv holds only a header, which gives the table list a second entry.
        IO.File.WriteAllText(IO.Path.Combine(m_strFolder, "stock.csv"), "name,count" & vbCrLf)
        ' Passing False means a missing key raises no error. Once the key is gone, every read
        ' returns 0 or "", so the program falls back to its defaults.
        Registry.CurrentUser.DeleteSubKeyTree("Software\putC2E", False)
        ' Globals keep their values between tests in the same process, so the ones the tests read
        ' are reset here.
        g_blnReLogon = False
        g_strFieldName = Nothing
        g_strSelectFieldName = ""
    End Sub

    <TearDown>
    Public Sub CloseForms()
        ' ToList takes a snapshot, because each Close removes the form from OpenForms while the
        ' loop runs.
        For Each objForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            objForm.Close()
        Next
        IO.Directory.Delete(m_strFolder, True)
    End Sub

    ''' <summary>The folder screen, as the program starts it.</summary>
    Private Function StartLogon() As frmLogon
        Dim objLogon As New frmLogon
        ' Show, not ShowDialog, hands control straight back to the test; the form's load still
        ' runs and reads the settings.
        objLogon.Show()
        Return objLogon
    End Function

    ''' <summary>The SQL editor on the test folder, as the folder screen opens it.</summary>
    Private Function StartSql(Optional ByVal strSQL As String = "") As frmSql
        Dim objLogon As frmLogon = StartLogon()
        objLogon.txtFileName.Text = m_strFolder
        ' With a non-empty name the button saves it and opens the editor; Single also checks that
        ' exactly one editor is open.
        objLogon.cmdLogon.PerformClick()
        Dim objSql As frmSql = Application.OpenForms.OfType(Of frmSql)().Single()
        objSql.txtSQL.Text = strSQL
        Return objSql
    End Function

    <Test>
    Public Sub StartTakesTheDefaultsThenTheSavedSettings()
        ' With the settings key cleared, the folder screen's load sets the defaults: 65535 rows,
        ' font size 9, path C:\temp, header YES.
        StartLogon().Close()
        Assert.AreEqual({65535, 9}, {g_intRowMax, g_intFontSize})
        Assert.AreEqual({"C:\temp", "YES"}, {g_strPath, g_strHdr})

        Dim objRegistry As New edtRegistryD
        ' Every setting name ends in _CSV and lives under the same application key that SetUp
        ' clears.
        objRegistry.gfnc_blnSetRegistry("putC2E", "intRowMax_CSV", 100, False)
        objRegistry.gfnc_blnSetRegistry("putC2E", "intFontSize_CSV", 12, False)
        objRegistry.gfnc_blnSetRegistry("putC2E", "strPath_CSV", "/tmp", False)
        objRegistry.gfnc_blnSetRegistry("putC2E", "strHdr_CSV", "NO", False)
        objRegistry.gfnc_blnSetRegistry("putC2E", "strFileName_CSV", m_strFolder, False)
        Dim objLogon As frmLogon = StartLogon()
        Assert.AreEqual({100, 12}, {g_intRowMax, g_intFontSize})
        Assert.AreEqual({"/tmp", "NO"}, {g_strPath, g_strHdr})
        ' The saved folder name is written into the text box at start.
        Assert.AreEqual(m_strFolder, objLogon.txtFileName.Text)
    End Sub

    <Test>
    Public Sub FolderChoiceRefusesAnEmptyNameAndSavesAChosenOne()
        Dim objLogon As frmLogon = StartLogon()
        ' The answer is armed before the click, because the message box blocks. The timer presses
        ' OK from inside the box's own loop, and the returned function reads the captured text
        ' afterwards.
        Dim strMessage As Func(Of String) = AnswerMessage(DialogResult.OK)
        objLogon.cmdLogon.PerformClick()
        StringAssert.StartsWith("ファイル名が入力されていません", strMessage())
        ' After the refusal, the folder screen stays open and no folder name has been saved.
        Assert.IsTrue(objLogon.Visible)
        Assert.AreEqual("", New edtRegistryD().gfnc_strRegistry("putC2E", "strFileName_CSV", False))

        objLogon.txtFileName.Text = m_strFolder
        objLogon.cmdLogon.PerformClick()
        ' The folder screen hides instead of closing, and the editor's title ends with the chosen
        ' folder in brackets.
        Assert.IsFalse(objLogon.Visible)
        StringAssert.EndsWith("[ " & m_strFolder & " ]", Application.OpenForms.OfType(Of frmSql)().Single().Text)
        Assert.AreEqual(m_strFolder, New edtRegistryD().gfnc_strRegistry("putC2E", "strFileName_CSV", False))
    End Sub

    <Test>
    Public Sub OptionsRefuseOutOfRangeValuesAndSaveTheOthersForTheNextStart()
        Dim objSql As frmSql = StartSql()
        Dim blnValid As Boolean = True
        Dim strMessage As Func(Of String) = Nothing
        Dim lstBeyondInteger As New List(Of String)
        ' frmOption opens modally from the menu click below, so the whole interaction is queued
        ' here and runs inside that dialog's loop.
        WhenShown("frmOption",
                  Sub(form)
                      Dim objForm As frmOption = CType(form, frmOption)
                      ' Each box gets 11 digits, more than Integer.MaxValue (2147483647).
                      ' Validation must fail with that box's range message. The old text is then
                      ' restored, so each check sees only one bad field.
                      For Each objBox As TextBox In {objForm.txtRowMax, objForm.txtFontSize}
                          Dim strKept As String = objBox.Text
                          objBox.Text = "99999999999"
                          Dim strBeyond As Func(Of String) = AnswerMessage(DialogResult.OK)
                          ' Each entry joins the validation result and the message, for example
                          ' "False 入力された値が不正です。…".
                          lstBeyondInteger.Add(objForm.ValidateChildren() & " " & strBeyond())
                          objBox.Text = strKept
                      Next
                      ' 17 is one above the upper font limit of 16 that the message names.
                      objForm.txtFontSize.Text = "17"
                      strMessage = AnswerMessage(DialogResult.OK)
                      blnValid = objForm.ValidateChildren()
                      ' "1,000" with a thousands separator is accepted and comes back as 1000
                      ' after the restart below.
                      objForm.txtRowMax.Text = "1,000"
                      objForm.txtFontSize.Text = "12"
                      objForm.txtPath.Text = m_strFolder
                      ' optHdr_00 is the choice the status bar reports as フィールド名：NO.
                      objForm.optHdr_00.Checked = True
                      objForm.Button1.PerformClick()
                  End Sub)
        ' PerformClick returns only after frmOption has closed, so the assertions below see
        ' everything it did.
        objSql.オプション設定OToolStripMenuItem.PerformClick()
        Assert.IsFalse(blnValid)
        StringAssert.Contains("8 ～ 16", strMessage())
        Assert.AreEqual(2, lstBeyondInteger.Count)
        StringAssert.StartsWith("False 入力された値が不正です。", lstBeyondInteger(0))
        StringAssert.Contains("1 ～ 65,535", lstBeyondInteger(0))
        StringAssert.Contains("8 ～ 16", lstBeyondInteger(1))
        Assert.AreEqual("最大表示行数：1,000, フォントサイズ：12, フィールド名：NO, デフォルトパス：" & m_strFolder,
                        objSql.ToolStripStatusLabel1.Text)
        Assert.AreEqual(12, CInt(objSql.txtSQL.Font.Size))

        ' Zeroing the global proves that the 1000 seen after the restart comes from the saved
        ' settings and not from a leftover value.
        g_intRowMax = 0
        StartLogon()
        Assert.AreEqual({1000, 12}, {g_intRowMax, g_intFontSize})
        Assert.AreEqual({m_strFolder, "NO"}, {g_strPath, g_strHdr})
    End Sub

    <Test>
    Public Sub ReloginReturnsToTheFolderScreenKeepingThisRunsSettings()
        Dim objSql As frmSql = StartSql()
        ' A value changed during this run must still be there after going back to the folder
        ' screen, as the assertion below checks.
        g_intRowMax = 7
        objSql.再ログインRToolStripMenuItem.PerformClick()
        ' Single shows that the hidden folder screen is shown again and no second one is opened.
        Dim objLogon As frmLogon = Application.OpenForms.OfType(Of frmLogon)().Single()
        Assert.IsTrue(objLogon.Visible)
        Assert.IsFalse(objSql.Visible)
        Assert.AreEqual(7, g_intRowMax)
        Assert.AreEqual(m_strFolder, objLogon.txtFileName.Text)
    End Sub

    <Test>
    Public Sub ParametersAreRegisteredSortedAndKeptByEdit()
        ' {min} occurs twice, yet the dialog must list each name once, sorted: item, min.
        Dim objSql As frmSql = StartSql("SELECT * FROM [sales.csv] WHERE item = '{item}' AND qty > {min} OR qty = {min}")
        Dim lstNames As New List(Of String)
        WhenShown("frmProperty",
                  Sub(form)
                      Dim objForm As frmProperty = CType(form, frmProperty)
                      lstNames.AddRange(objForm.lstField.Items.Cast(Of String)())
                      ' Selecting an entry loads its buffered value, and the typed text then
                      ' replaces it through TextChanged.
                      objForm.lstField.SelectedIndex = 0
                      objForm.txtValue.Text = "apple"
                      objForm.lstField.SelectedIndex = 1
                      objForm.txtValue.Text = "2"
                      objForm.Button1.PerformClick()
                  End Sub)
        objSql.登録AToolStripMenuItem.PerformClick()
        Assert.AreEqual({"item", "min"}, lstNames)
        Assert.AreEqual({"apple", "2"}, g_strValue)

        Dim strShown As String = Nothing
        WhenShown("frmProperty",
                  Sub(form)
                      Dim objForm As frmProperty = CType(form, frmProperty)
                      ' The edit dialog opens with the saved value. Cancel must throw away "pear"
                      ' and leave g_strValue as it was.
                      strShown = objForm.txtValue.Text
                      objForm.txtValue.Text = "pear"
                      objForm.Button2.PerformClick()
                  End Sub)
        objSql.編集EToolStripMenuItem1.PerformClick()
        Assert.AreEqual("apple", strShown)
        Assert.AreEqual({"apple", "2"}, g_strValue)

        ' With no braces left, registering shows a message instead of the dialog.
        objSql.txtSQL.Text = "SELECT * FROM [sales.csv]"
        Dim strMessage As Func(Of String) = AnswerMessage(DialogResult.OK)
        objSql.登録AToolStripMenuItem.PerformClick()
        Assert.AreEqual("パラメータの設定がありません", strMessage())
    End Sub

    <Test>
    Public Sub InsertExistingPutsTheChosenNameAndNothingWhenCancelled()
        ' The names {b} and {a} are listed sorted as a, b, so index 1 picks b.
        Dim objSql As frmSql = StartSql("a = {b} AND c = {a} ")
        ' Mono's own TextBox menu, kept in this field, would show instead of ContextMenuStrip1.
        Assert.IsNull(GetType(Control).GetField("context_menu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(objSql.txtSQL))
        ' Putting the caret at the end makes the insertion an append.
        objSql.txtSQL.Select(objSql.txtSQL.TextLength, 0)
        WhenShown("frmPropertySelect", Sub(form) DoubleClick(CType(form, frmPropertySelect).ListBox1, 1))
        objSql.既存項目挿入ToolStripMenuItem.PerformClick()
        Assert.AreEqual("a = {b} AND c = {a} {b}", objSql.txtSQL.Text)

        ' Closing without a choice must insert nothing.
        WhenShown("frmPropertySelect", Sub(form) form.Close())
        objSql.既存項目挿入ToolStripMenuItem.PerformClick()
        Assert.AreEqual("a = {b} AND c = {a} {b}", objSql.txtSQL.Text)
    End Sub

    <Test>
    Public Sub TableSelectorInsertsATableOrAFieldAndNothingWhenCancelled()
        Dim objSql As frmSql = StartSql()
        Dim lstTables As New List(Of String)
        WhenShown("frmTableSelector",
                  Sub(form)
                      Dim objList As ListBox = CType(form, frmTableSelector).ListBox1
                      ' The list is sorted here, so the assertion does not depend on the order in
                      ' which the folder lists its files.
                      lstTables.AddRange(objList.Items.Cast(Of String)().OrderBy(Function(n) n))
                      ' A double-click on a table inserts its name in brackets, [sales.csv].
                      DoubleClick(objList, objList.Items.IndexOf("sales.csv"))
                  End Sub)
        objSql.mnuTableSelect.PerformClick()
        Assert.AreEqual({"sales.csv", "stock.csv"}, lstTables)
        Assert.AreEqual("[sales.csv]", objSql.txtSQL.Text)

        Dim lstFields As New List(Of String)
        WhenShown("frmTableSelector",
                  Sub(form)
                      Dim objList As ListBox = CType(form, frmTableSelector).ListBox1
                      objList.SelectedItem = "sales.csv"
                      ' The field dialog is modal inside the table dialog, so its handler must be
                      ' queued before the right-click that opens it. Index 1 is qty, which is
                      ' appended as [qty].
                      WhenShown("frmFieldSelector",
                                Sub(fields)
                                    Dim objFields As ListBox = CType(fields, frmFieldSelector).ListBox1
                                    lstFields.AddRange(objFields.Items.Cast(Of String)())
                                    DoubleClick(objFields, 1)
                                End Sub)
                      RightClick(objList)
                  End Sub)
        objSql.mnuTableSelect.PerformClick()
        Assert.AreEqual({"item", "qty"}, lstFields)
        Assert.AreEqual("[sales.csv][qty]", objSql.txtSQL.Text)

        WhenShown("frmTableSelector", Sub(form) form.Close())
        objSql.mnuTableSelect.PerformClick()
        Assert.AreEqual("[sales.csv][qty]", objSql.txtSQL.Text)
    End Sub

    <Test>
    Public Sub TableSelectorOnAFolderWithoutCsvIsEmptyAndInsertsNothing()
        ' Both files are removed, so the table list has nothing to show.
        IO.File.Delete(IO.Path.Combine(m_strFolder, "sales.csv"))
        IO.File.Delete(IO.Path.Combine(m_strFolder, "stock.csv"))
        Dim objSql As frmSql = StartSql("SELECT ")
        Dim intCount As Integer = -1
        WhenShown("frmTableSelector",
                  Sub(form)
                      intCount = CType(form, frmTableSelector).ListBox1.Items.Count
                      form.Close()
                  End Sub)
        objSql.mnuTableSelect.PerformClick()
        Assert.AreEqual(0, intCount)
        Assert.AreEqual("SELECT ", objSql.txtSQL.Text)
        ' Closing the empty list leaves the editor shown with its text unchanged.
        Assert.IsTrue(objSql.Visible)
    End Sub

    <Test>
    Public Sub SqlFileIsSavedAndOpenedInShiftJisWithTheTitle()
        ' The Japanese text makes the saved bytes show the encoding: code page 932, Shift-JIS.
        Dim strText As String = "SELECT * FROM [売上.csv] WHERE 品名 = '林檎'"
        Dim strFile As String = IO.Path.Combine(m_strFolder, "問い合わせ.c2e")
        Dim objSql As frmSql = StartSql(strText)
        ' An unsaved, edited text is titled (無題) with the (編集) mark.
        StringAssert.StartsWith("(無題) (編集) - CSV to Excel", objSql.Text)
        ' The file dialog is armed before the menu click, because it blocks too.
        ChooseFile(objSql.SaveFileDialog1, strFile)
        objSql.名前を付けて保存AToolStripMenuItem.PerformClick()
        Assert.AreEqual(Text.Encoding.GetEncoding(932).GetBytes(strText), IO.File.ReadAllBytes(strFile))
        Assert.AreEqual(strFile & " - CSV to Excel [ " & m_strFolder & " ]", objSql.Text)

        objSql.txtSQL.Text = "edited"
        ' Answering No to the confirmation keeps the edited text.
        Dim strQuestion As Func(Of String) = AnswerMessage(DialogResult.No)
        objSql.新規作成NToolStripMenuItem.PerformClick()
        StringAssert.Contains("新規作成してよろしいですか", strQuestion())
        Assert.AreEqual("edited", objSql.txtSQL.Text)
        ' Yes clears the text and drops the (編集) mark from the title.
        AnswerMessage(DialogResult.Yes)
        objSql.新規作成NToolStripMenuItem.PerformClick()
        Assert.AreEqual("", objSql.txtSQL.Text)
        StringAssert.StartsWith("(無題) - ", objSql.Text)

        objSql.txtSQL.Text = "edited"
        ' Each timer waits for its own form type, so the order in which the file dialog and the
        ' question appear does not matter. After No, the title still marks the text as untitled
        ' and edited.
        ChooseFile(objSql.OpenFileDialog1, strFile)
        strQuestion = AnswerMessage(DialogResult.No)
        objSql.開くOToolStripMenuItem.PerformClick()
        StringAssert.Contains("ファイル読込してよろしいですか", strQuestion())
        Assert.AreEqual("edited", objSql.txtSQL.Text)
        StringAssert.StartsWith("(無題) (編集) - ", objSql.Text)
        ChooseFile(objSql.OpenFileDialog1, strFile)
        AnswerMessage(DialogResult.Yes)
        objSql.開くOToolStripMenuItem.PerformClick()
        Assert.AreEqual(strText, objSql.txtSQL.Text)
        Assert.AreEqual(strFile & " - CSV to Excel [ " & m_strFolder & " ]", objSql.Text)
    End Sub

    <Test>
    Public Sub EditMenuActsOnTheSqlText()
        Dim objSql As frmSql = StartSql("SELECT 品名")
        ' Cut removes the selected 品名 and leaves it on the clipboard, so the later paste over the
        ' whole selection leaves only 品名.
        objSql.txtSQL.Select(7, 2)
        objSql.コピーCToolStripMenuItem.PerformClick()
        Assert.AreEqual("SELECT 品名", Clipboard.GetText())
        objSql.切り取りTToolStripMenuItem.PerformClick()
        Assert.AreEqual("SELECT ", objSql.txtSQL.Text)
        objSql.元に戻すRToolStripMenuItem.PerformClick()
        Assert.AreEqual("SELECT 品名", objSql.txtSQL.Text)
        objSql.全選択AToolStripMenuItem.PerformClick()
        Assert.AreEqual(objSql.txtSQL.TextLength, objSql.txtSQL.SelectionLength)
        objSql.貼り付けVToolStripMenuItem.PerformClick()
        Assert.AreEqual("品名", objSql.txtSQL.Text)
    End Sub

    ''' <summary>
    ''' Sets the SQL, opens the converter and captures the generated source before closing it.
    ''' </summary>
    Private Function VbSource(ByVal objSql As frmSql, ByVal strSQL As String) As String
        Dim strSource As String = Nothing
        objSql.txtSQL.Text = strSQL
        WhenShown("frmVbSource",
                  Sub(form)
                      strSource = CType(form, frmVbSource).txtSource.Text
                      form.Close()
                  End Sub)
        objSql.VBソース変換VToolStripMenuItem.PerformClick()
        Return strSource
    End Function

    <Test>
    Public Sub VbSourceBuildsStrSqlLineByLine()
        Dim objSql As frmSql = StartSql()
        ' Each SQL line becomes a strSQL += line, all but the last ending in & vbCrLf, and the
        ' trailing semicolon is dropped.
        Assert.AreEqual("Dim strSQL As String" & vbCrLf & "strSQL = """"" & vbCrLf &
                        "strSQL += ""SELECT a"" & vbCrLf" & vbCrLf & "strSQL += ""FROM t""" & vbCrLf &
                        "Return strSQL", VbSource(objSql, "SELECT a" & vbCrLf & "FROM t;"))
        ' Double quotes in the SQL are doubled inside the VB string literal.
        StringAssert.Contains("strSQL += ""SELECT """"a b"""" FROM t""" & vbCrLf, VbSource(objSql, "SELECT ""a b"" FROM t"))
    End Sub

    ''' <summary>
    ''' The Excel object prints each sheet to standard output when it is made visible, so the
    ''' console is captured; Finally restores it even when the click throws.
    ''' </summary>
    Private Function ExcelOutput(ByVal objSql As frmSql) As String
        Dim objOut As New IO.StringWriter
        Dim objConsole As IO.TextWriter = Console.Out
        Console.SetOut(objOut)
        Try
            objSql.Excel出力EToolStripMenuItem.PerformClick()
        Finally
            Console.SetOut(objConsole)
        End Try
        Return objOut.ToString()
    End Function

    <Test>
    Public Sub ExcelOutputShowsTheRowsWithTheParameterFilledIn()
        Dim objSql As frmSql = StartSql("SELECT item, qty FROM [sales.csv] WHERE qty > {min};")
        ' The globals are set directly instead of through the dialog. {min} becomes 2, so qty > 2
        ' keeps apple and plum.
        g_strFieldName = {"min"}
        g_strValue = {"2"}
        ' Carriage returns are removed, so the test does not depend on how lines end.
        Assert.AreEqual("item" & vbTab & "qty" & vbLf & "apple" & vbTab & "3" & vbLf & "plum" & vbTab & "5" & vbLf,
                        ExcelOutput(objSql).Replace(vbCr, ""))
    End Sub

    <Test>
    Public Sub ExcelOutputOverTheMaxRowsIsRefused()
        Dim objSql As frmSql = StartSql("SELECT item, qty FROM [sales.csv] WHERE qty > 2")
        ' Two rows match but the limit is 1, so a message appears and nothing is written.
        g_intRowMax = 1
        Dim strMessage As Func(Of String) = AnswerMessage(DialogResult.OK)
        Assert.AreEqual("", ExcelOutput(objSql))
        StringAssert.StartsWith("抽出データが最大行数を超えました。", strMessage())
    End Sub

    <Test>
    Public Sub VersionDialogShowsTheAssemblyVersion()
        Dim objSql As frmSql = StartSql()
        Dim strVersion As String = Nothing
        WhenShown("frmAbout",
                  Sub(form)
                      strVersion = CType(form, frmAbout).lblVersion.Text
                      CType(form, frmAbout).Button1.PerformClick()
                  End Sub)
        objSql.バージョン情報ToolStripMenuItem.PerformClick()
        ' The label must end with the version of the assembly that holds frmAbout.
        StringAssert.EndsWith(GetType(frmAbout).Assembly.GetName().Version.ToString(), strVersion)
    End Sub
End Class
