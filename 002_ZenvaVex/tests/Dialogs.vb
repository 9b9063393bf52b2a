Imports System.Reflection

''' <summary>
''' Drives the program's modal dialogs and message boxes, which block the test until closed: once a
''' form of the named type shows, the action runs on it from the dialog's own message loop.
''' </summary>
Friend Module Dialogs
    Friend Sub WhenShown(ByVal typeName As String, ByVal action As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim shown As Form = Application.OpenForms.Cast(Of Form)() _
                    .FirstOrDefault(Function(f) f.GetType().Name = typeName AndAlso f.Visible)
                If shown IsNot Nothing Then
                    timer.Stop()
                    action(shown)
                End If
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next message box with the given button and returns its text.</summary>
    Friend Function AnswerMessage(ByVal result As DialogResult) As Func(Of String)
        Dim text As String = Nothing
        WhenShown("MessageBoxForm",
                  Sub(box)
                      text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                      box.DialogResult = result
                  End Sub)
        Return Function() text
    End Function

    Friend Sub DoubleClick(ByVal list As ListBox, ByVal index As Integer)
        list.SelectedIndex = index
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
    End Sub

    Friend Sub RightClick(ByVal list As ListBox)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(list, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
    End Sub

    ''' <summary>Types a path into a file dialog and presses its Open/Save button, as a user does.</summary>
    Friend Sub ChooseFile(ByVal dialog As FileDialog, ByVal path As String)
        WhenShown("DialogForm",
                  Sub(form)
                      Dim fields As Type = GetType(FileDialog)
                      CType(fields.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), ComboBox).Text = path
                      CType(fields.GetField("openSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), Button).PerformClick()
                  End Sub)
    End Sub
End Module
