Imports Microsoft.Win32

''' <summary>
''' The program's settings store: values per user in the registry under Software\&lt;app&gt;.
''' A value never stored reads as 0 or empty, which the callers take as "use the default".
''' </summary>
Public Class edtRegistryD
    ''' <summary>
    ''' Title of every error box that msub_ShowMessage raises, whichever of the three public methods
    ''' failed.
    ''' </summary>
    Private Const mcst_strMessageTitle As String = "Registry Error Message"

    '-- 値の書き込み (Integer / String)
    Public Function gfnc_blnSetRegistry(ByVal strApp As String, ByVal strKey As String, _
                                        ByVal objValue As Object, _
                                        ByVal blnShowError As Boolean) As Boolean
        ' CreateSubKey opens the key, or creates it when it is missing, so the first write for a
        ' fresh user works. SetValue picks the registry kind from the runtime type: an Integer is
        ' stored as a DWORD and a String as a string value. Any failure, such as denied access, is
        ' reported as False.
        Try
            Using objKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\" & strApp)
                objKey.SetValue(strKey, objValue)
            End Using
            Return True
        Catch ex As Exception
            msub_ShowMessage(ex, blnShowError)
            Return False
        End Try
    End Function

    '-- 数値の読み込み
    Public Function gfnc_intRegistry(ByVal strApp As String, ByVal strKey As String, _
                                     ByVal blnShowError As Boolean) As Integer
        Try
            ' A missing key or value gives the default 0. A stored string that is not numeric,
            ' such as "abc", makes CInt throw, and the Catch also returns 0.
            Return CInt(mfnc_objRegistry(strApp, strKey, 0))
        Catch ex As Exception
            msub_ShowMessage(ex, blnShowError)
            Return 0
        End Try
    End Function

    '-- 文字列の読み込み
    Public Function gfnc_strRegistry(ByVal strApp As String, ByVal strKey As String, _
                                     ByVal blnShowError As Boolean) As String
        Try
            ' CStr turns a stored DWORD into text, so an integer 12 reads back as "12".
            Return CStr(mfnc_objRegistry(strApp, strKey, ""))
        Catch ex As Exception
            msub_ShowMessage(ex, blnShowError)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' OpenSubKey opens the key read-only and returns Nothing when the key was never created, for
    ''' example right after the tests delete the tree.
    ''' </summary>
    Private Function mfnc_objRegistry(ByVal strApp As String, ByVal strKey As String, _
                                      ByVal objDefault As Object) As Object
        Using objKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\" & strApp)
            If objKey Is Nothing Then
                Return objDefault
            End If
            ' GetValue hands back objDefault when the key exists but has no value of that name.
            Return objKey.GetValue(strKey, objDefault)
        End Using
    End Function

    ''' <summary>
    ''' With blnShowError False the exception is dropped silently, so callers see only the False, 0
    ''' or "" result.
    ''' </summary>
    Private Sub msub_ShowMessage(ByVal ex As Exception, ByVal blnShowError As Boolean)
        If blnShowError Then
            MsgBox(ex.Message, MsgBoxStyle.Critical, mcst_strMessageTitle)
        End If
    End Sub
End Class
