''' <summary>
''' Each test drives CalculatorForm's calculation against a fresh empty folder and checks the text
''' written to result.pdf, the message box shown and the path handed to xdg-open. The constructor
''' puts a script named xdg-open first on PATH so that the path the form opens lands in the file
''' Opened. ReplaceScript swaps calculate.bat for a shell script, and Dispose restores the original
''' after each test. Calculate runs the form's calculation while a timer from WhenOpen reads and
''' closes any message box, so the call returns without a user.
''' </summary>
Public Class CalculateTests
    Implements IDisposable
    ''' <summary>
    ''' Per-instance empty folder in which the calculation writes result.pdf; xUnit builds a new
    ''' instance for each test, so results never carry over.
    ''' </summary>
    Private ReadOnly Folder As String = NewFolder()
    Private ReadOnly Opened As String
    Private ReadOnly Script As String = IO.Path.Combine(Application.StartupPath, "calculate.bat")

    ''' <summary>
    ''' Puts a stand-in for xdg-open first on PATH: it writes the path that it is handed into Opened.
    ''' </summary>
    Public Sub New()
        Dim Bin As String = NewFolder()
        Opened = IO.Path.Combine(Bin, "opened")
        WriteScript(IO.Path.Combine(Bin, "xdg-open"), "echo ""$1"" > """ & Opened & """")
        ' The colon-separated PATH is searched first to last, so a process started by name as
        ' xdg-open finds the script in Bin; tests run one at a time, which keeps this process-wide
        ' change from reaching a parallel test.
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Private Shared Sub WriteScript(ByVal Path As String, ByVal Text As String)
        IO.File.WriteAllText(Path, "#!/bin/sh" & vbLf & Text & vbLf)
        ' The shebang script runs only with the execute bit, and waiting for chmod ensures the bit
        ' is set before any test starts the script.
        Process.Start("chmod", "+x " & Path).WaitForExit()
    End Sub

    ''' <summary>
    ''' Moves calculate.bat to calculate.bat.real and puts a script of Text in its place (none for
    ''' Nothing); Dispose puts it back.
    ''' </summary>
    Private Sub ReplaceScript(ByVal Text As String)
        IO.File.Move(Script, Script & ".real")
        If Text IsNot Nothing Then WriteScript(Script, Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only tests that called ReplaceScript leave a .real file; for the Nothing case there is
        ' no replacement, and File.Delete does not throw on a missing file.
        If IO.File.Exists(Script & ".real") Then
            IO.File.Delete(Script)
            IO.File.Move(Script & ".real", Script)
        End If
    End Sub

    ''' <summary>
    ''' Runs the calculation as the form runs it for an empty folder. Returns the text of result.pdf
    ''' ("" when there is none) and puts the text of the message box that opened, if any, into Message.
    ''' </summary>
    Private Function Calculate(ByVal Form As CalculatorForm, Optional ByRef Message As String = Nothing) As String
        Dim Shown As String = Nothing
        ' Mono's message box keeps its text in the field msgbox_text.
        Using WhenOpen("MessageBoxForm", Sub(Box)
                                             ' The lambda runs inside the message box's modal
                                             ' loop; closing the box ends that loop so
                                             ' ExecuteCalculation can return, and Shown carries
                                             ' the text out through the closure.
                                             Shown = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)
                                             Box.Close()
                                         End Sub)
            ' Setting SelectedPath directly skips the folder dialog; the folder is still empty, so
            ' no warning about existing files comes up.
            Form.SaveFolderBrowserDialog.SelectedPath = Folder
            Form.ExecuteCalculation()
        End Using
        Message = Shown
        Dim Result As String = IO.Path.Combine(Folder, "result.pdf")
        ' An empty string stands for no result file, so a failed calculation can be asserted with
        ' Assert.Equal("").
        Return If(IO.File.Exists(Result), IO.File.ReadAllText(Result), "")
    End Function

    Private Function WithSides3And4() As CalculatorForm
        Dim Form As New CalculatorForm
        Form.SideTextBox1.Text = "3"
        Form.SideTextBox2.Text = "4"
        Return Form
    End Function

    <Fact>
    Public Sub RightTriangleWritesResultAndOpensIt()
        Using Form As CalculatorForm = WithSides3And4()
            Form.AngleTextBox3.Text = "90"
            Dim Result As String = Calculate(Form)
            ' With sides 3 and 4 around a 90 degree angle, c is sqrt(9+16) = 5, A is atan(3/4) ≈
            ' 36.87 and B is 90 − 36.87 = 53.13.
            Assert.Contains("(c = 5.00)", Result)
            Assert.Contains("(A = 36.87)", Result)
            Assert.Contains("(B = 53.13)", Result)
            ' At most 50 checks 100 ms apart, so up to about 5 seconds.
            For i As Integer = 1 To 50 ' xdg-open runs beside the form
                If IO.File.Exists(Opened) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' echo ends its output with a newline, which Trim drops before comparing.
            Assert.Equal(IO.Path.Combine(Folder, "result.pdf"), IO.File.ReadAllText(Opened).Trim())
        End Using
    End Sub

    <Fact>
    Public Sub OutputBeyondThePipeBufferDoesNotStopTheCalculation()
        ' The script first writes 100000 zero bytes to its standard output and then replaces
        ' itself with the original, passing on every argument.
        ReplaceScript("head -c 100000 /dev/zero" & vbLf & "exec ""$0.real"" ""$@""")
        Using Form As CalculatorForm = WithSides3And4()
            Form.AngleTextBox3.Text = "90"
            Assert.Contains("(c = 5.00)", Calculate(Form))
        End Using
    End Sub

    <Fact>
    Public Sub MissingScriptLeavesButtonAndCursorAsBefore()
        ' With calculate.bat moved away and nothing in its place, starting it raises
        ' Win32Exception.
        ReplaceScript(Nothing)
        Using Form As CalculatorForm = WithSides3And4()
            Form.SaveFolderBrowserDialog.SelectedPath = Folder
            ' Answers OK to a form whose class is DialogForm, which may come up before the script
            ' is started.
            Using WhenOpen("DialogForm", Sub(Dialog) Dialog.DialogResult = DialogResult.OK)
                Assert.Throws(Of ComponentModel.Win32Exception)(Sub() Form.RequestCalculation())
            End Using
            Assert.True(Form.CalculateButton.Enabled)
            Assert.False(Form.UseWaitCursor)
        End Using
    End Sub

    <Fact>
    Public Sub UnitAndPrecisionReachTheResult()
        Using Form As CalculatorForm = WithSides3And4()
            ' Sides 3 and 4 make A = atan(3/4): 100 grad is a right angle and gives about 40.97
            ' grad, shown as 41.0 at precision 1; π/2 radians gives 0.6435 at precision 4; 90
            ' degrees gives 36.87, rounded to 37 at precision 0.
            For Each Row In {(Form.AngleUnitRadioButton2, "100", 1, "(A = 41.0)"), (Form.AngleUnitRadioButton3, "1.5707963267949", 4, "(A = 0.6435)"), (Form.AngleUnitRadioButton1, "90", 0, "(A = 37)")}
                Row.Item1.Checked = True
                Form.AngleTextBox3.Text = Row.Item2
                Form.PrecisionNumericUpDown.Value = Row.Item3
                Assert.Contains(Row.Item4, Calculate(Form))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SpecialCharactersAreRemovedFromValues()
        Using Form As CalculatorForm = WithSides3And4()
            ' Once the characters &|<>^"% are removed, "90" remains, so the triangle still has its
            ' right angle.
            Form.AngleTextBox3.Text = "9&|<>^""%0"
            Assert.Contains("(c = 5.00)", Calculate(Form))
        End Using
    End Sub

    <Fact>
    Public Sub ErrorLineIsShownAndNothingOpened()
        Using Form As CalculatorForm = WithSides3And4()
            Dim Message As String = Nothing
            Assert.Equal("", Calculate(Form, Message))
            ' Only the two sides have values and no angle is set, so two values are given where
            ' three are needed.
            Assert.Equal("Three values are needed, 2 given.", Message)
            Assert.False(IO.File.Exists(Opened))
        End Using
    End Sub
End Class
