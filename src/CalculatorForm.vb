Public Class CalculatorForm
    Private Sub CalculateButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalculateButton.Click
        RequestCalculation()
    End Sub

    ''' <summary>
    ''' Executes request to calculate when user click button. Shows checking folder dialog if necessary.
    ''' </summary>
    Public Sub RequestCalculation()
        CalculateButton.Enabled = False ' do not allow concurrent instances
        Try
            If SaveFolderBrowserDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Dim SelectedFolder As String = SaveFolderBrowserDialog.SelectedPath
                ' OrElse short-circuits, so the confirmation dialog appears only for a folder that
                ' already holds files.
                If IsFolderEmpty(SelectedFolder) OrElse _
                    NonEmptyFolderDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    '! execution point of the program
                    ExecuteCalculation()
                End If
            End If
        Finally
            CalculateButton.Enabled = True ' enable button after execution end
        End Try
    End Sub

    ''' <summary>
    ''' Performs calculation as described by current UI control settings.
    ''' </summary>
    Public Sub ExecuteCalculation()
        Me.UseWaitCursor = True ' set hourglass cursor
        Dim Arguments As String = ""
        Dim TextBoxes() As TextBox = New TextBox() {AngleTextBox1, AngleTextBox2, AngleTextBox3, SideTextBox1, SideTextBox2, SideTextBox3}
        For i As Integer = 0 To TextBoxes.Length - 1
            If Not String.IsNullOrWhiteSpace(TextBoxes(i).Text) Then
                Dim Value As String = TextBoxes(i).Text
                ' cmd gives these characters special meaning when the batch file reads its
                ' arguments, so they are removed to keep each value one plain token, e.g. "1&2"
                ' becomes "12".
                For Each Ch As Char In "&|<>^""%"
                    Value = Value.Replace(Ch, "")
                Next
                Arguments &= " " & TextBoxes(i).Tag & "=" & Value
            End If
        Next
        Dim Proc As New Process()
        Try
            Proc.StartInfo.FileName = Application.StartupPath & "\calculate.bat"
            ' Example with precision 2 and degrees: -f -p 2 -d -o "C:\out" A=30 b=5. Only filled boxes
            ' add a Tag=value pair.
            Proc.StartInfo.Arguments = "-f -p " & PrecisionNumericUpDown.Value & SelectedAngleUnit() & " -o """ & _
                Me.SaveFolderBrowserDialog.SelectedPath & """" & Arguments '! this line is crucial
            Proc.StartInfo.UseShellExecute = False
            Proc.StartInfo.CreateNoWindow = True
            Proc.StartInfo.RedirectStandardOutput = True
            Proc.StartInfo.RedirectStandardError = True
            Proc.Start()
            ' Both outputs are read while the script runs, so that a full pipe cannot stop it.
            Proc.StandardOutput.ReadToEndAsync()
            Dim ErrorText As Threading.Tasks.Task(Of String) = Proc.StandardError.ReadToEndAsync()
            If Not Proc.WaitForExit(60000) Then
                Proc.Kill()
                MessageBox.Show("Error: The calculation has reached timeout of 60 seconds.")
            Else
                ' Only the first line of standard error counts; any non-blank first line counts as
                ' failure, and a blank one means result.pdf is expected in the folder.
                Dim ErrorOut As String = New IO.StringReader(ErrorText.Result).ReadLine
                If String.IsNullOrWhiteSpace(ErrorOut) Then
                    OpenFileWithDefaultProgram(IO.Path.Combine(SaveFolderBrowserDialog.SelectedPath, "result.pdf"))
                Else ' if there is an error
                    MessageBox.Show(ErrorOut)
                End If
            End If
        Finally
            Proc.Dispose()
            Me.UseWaitCursor = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns value indicating the folder specified by Path is empty.
    ''' </summary>
    Private Function IsFolderEmpty(ByVal Path As String) As Boolean
        Dim fso = CreateObject("Scripting.FileSystemObject")
        ' Only files are counted, so a folder holding just subfolders counts as empty.
        Return (fso.GetFolder(Path).Files.Count = 0)
    End Function

    ''' <summary>
    ''' Returns the string describing the command line switch to set angle units of input values.
    ''' </summary>
    Private Function SelectedAngleUnit() As String
        If Me.AngleUnitRadioButton1.Checked Then
            Return " -d"
        ElseIf Me.AngleUnitRadioButton2.Checked Then
            Return " -g"
        ElseIf Me.AngleUnitRadioButton3.Checked Then
            Return " -r"
        Else
            ' With no button checked, degrees is used, matching the designer default.
            Return " -d"
        End If
    End Function

    ''' <summary>
    ''' Opens the file in default program, as if it's double-clicked.
    ''' </summary>
    ''' <param name="FilePath">Path to the file.</param>
    Private Sub OpenFileWithDefaultProgram(ByVal FilePath As String)
        ' Starting a file path opens it with its associated program; on Unix, xdg-open does that.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & FilePath & """")
        Else
            Process.Start(FilePath)
        End If
    End Sub

    ''' <summary>
    ''' Clears all inputs and outputs.
    ''' </summary>
    Private Sub ClearButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        AngleTextBox1.Clear()
        AngleTextBox2.Clear()
        AngleTextBox3.Clear()
        SideTextBox1.Clear()
        SideTextBox2.Clear()
        SideTextBox3.Clear()
    End Sub

    ''' <summary>
    ''' Selects all text in the text field.
    ''' Handles the enter focus on text boxes.
    ''' </summary>
    Private Sub FocusText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SideTextBox1.Enter, SideTextBox2.Enter, SideTextBox3.Enter, AngleTextBox1.Enter, AngleTextBox2.Enter, AngleTextBox3.Enter
        If Not String.IsNullOrEmpty(sender.Text) Then
            sender.SelectionStart = 0
            sender.SelectionLength = sender.Text.Length
        End If
    End Sub
End Class
