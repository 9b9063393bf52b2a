''' <summary>
''' Logon form that collects a file name, saves it, and hands control to frmSql. On first load it
''' fills the shared settings globals from the registry, using built-in defaults where a value is
''' missing. On any load it restores the last saved file name into the text box. On logon, a
''' non-empty name is copied into the shared globals and the registry before frmSql opens and this
''' form closes.
''' </summary>
Public Class frmLogon
    Private objRegistry As New edtRegistryD
    Public Shared Function GetAppPath() As String
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    Private Sub cmdLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogon.Click
        ' An empty name leaves the function at Exit Function, which returns the default False, so
        ' nothing is saved and the form stays open.
        If Me.mfnc_blnChkConnectString Then
            ' Saving happens only after the check passes, so the registry always holds the last
            ' non-empty name that Load restores.
            objRegistry.gfnc_blnSetRegistry("putC2E", "strFileName_CSV", Me.txtFileName.Text.Trim, False)
            frmSql.Show()
            Me.Close()
        End If
    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub
    Private Function mfnc_blnChkConnectString(Optional ByVal strParCON As String = "") As Boolean
        Dim strMSG As String
        With Me
            If .txtFileName.Text.Trim.Length = 0 Then
                strMSG = "ファイル名が入力されていません" & vbCrLf & "正しい値を入力して下さい"
                MsgBox(strMSG, MsgBoxStyle.Critical, "ログインエラー")
                Exit Function
            Else
                ' Both globals get the same trimmed name.
                g_strFLN = Me.txtFileName.Text.Trim
                g_strViewCON = g_strFLN
            End If
        End With
        Return True
    End Function
    Private Sub frmLogon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' On a relogon the globals already hold values, so only the file name is refreshed below.
        If g_blnReLogon = True Then
        Else
            ' In VB, comparing an Integer with Nothing tests for 0, so a stored 0 also falls back
            ' to the default.
            If objRegistry.gfnc_intRegistry("putC2E", "intRowMax_CSV", False) = Nothing Then
                g_intRowMax = gcst_intRowMax
            Else
                g_intRowMax = objRegistry.gfnc_intRegistry("putC2E", "intRowMax_CSV", False)
            End If

            If objRegistry.gfnc_intRegistry("putC2E", "intFontSize_CSV", False) = Nothing Then
                g_intFontSize = 9
            Else
                g_intFontSize = objRegistry.gfnc_intRegistry("putC2E", "intFontSize_CSV", False)
            End If

            ' For a String, "" = Nothing is True, so an empty stored path also becomes the default
            ' path.
            If objRegistry.gfnc_strRegistry("putC2E", "strPath_CSV", False) = Nothing Then
                g_strPath = "C:\temp"
            Else
                g_strPath = objRegistry.gfnc_strRegistry("putC2E", "strPath_CSV", False)
            End If

            If objRegistry.gfnc_strRegistry("putC2E", "strHdr_CSV", False) = Nothing Then
                g_strHdr = "YES"
            Else
                g_strHdr = objRegistry.gfnc_strRegistry("putC2E", "strHdr_CSV", False)
            End If
        End If

        Me.txtFileName.Text = objRegistry.gfnc_strRegistry("putC2E", "strFileName_CSV", False)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtFileName.Text = FolderBrowserDialog1.SelectedPath
        Else
            Me.txtFileName.Text = ""
        End If
    End Sub
End Class
