''' <summary>
''' Tests the non-public IsFolderEmpty through reflection, and the warning dialog through keys sent
''' to its focused control. A timer from WhenOpen acts inside the dialog's modal loop, so ShowDialog
''' returns the result that the key set.
''' </summary>
Public Class FolderTests
    <Fact>
    Public Sub OnlyAFolderHoldingFilesIsNotEmpty()
        Dim IsFolderEmpty As Reflection.MethodInfo = GetType(CalculatorForm).GetMethod("IsFolderEmpty", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using Form As New CalculatorForm
            Dim Folder As String = NewFolder()
            ' A new folder has no entries at all.
            Assert.True(CBool(IsFolderEmpty.Invoke(Form, {Folder})))
            IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "sub"))
            ' A subfolder alone does not count, since Files lists only the files directly inside.
            Assert.True(CBool(IsFolderEmpty.Invoke(Form, {Folder})))
            IO.File.WriteAllText(IO.Path.Combine(Folder, "file.txt"), "")
            Assert.False(CBool(IsFolderEmpty.Invoke(Form, {Folder})))
        End Using
    End Sub

    <Fact>
    Public Sub WarningAnswersOkToEnterAndCancelToEscape()
        Using Form As New CalculatorForm
            Form.Show()
            ' A key that the user presses reaches the focused control as WM_KEYDOWN (&H100), as here.
            For Each Row In {(Keys.Enter, DialogResult.OK), (Keys.Escape, DialogResult.Cancel)}
                Using WhenOpen("NonEmptyFolderDialog", Sub(Dialog)
                                                            ' Clearing DialogResult first means any later value
                                                            ' can only come from the key.
                                                            Dialog.DialogResult = DialogResult.None
                                                            Dialog.ActiveControl.PreProcessMessage(Message.Create(Dialog.ActiveControl.Handle, &H100, New IntPtr(Row.Item1), IntPtr.Zero))
                                                            ' Abort can never equal OK or Cancel, so a key with
                                                            ' no effect fails the assertion instead of leaving
                                                            ' the dialog open.
                                                            If Dialog.DialogResult = DialogResult.None Then Dialog.DialogResult = DialogResult.Abort ' the key did nothing
                                                        End Sub)
                    Assert.Equal(Row.Item2, Global.CosSinCalc.My.MyProject.Forms.NonEmptyFolderDialog.ShowDialog(Form))
                End Using
            Next
        End Using
    End Sub
End Class
