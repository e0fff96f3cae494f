''' <summary>
''' Checks the application's startup and two behaviours of the form's text boxes. The first test
''' runs Main and lets a WhenOpen timer read the main form's title and icon and then close it, which
''' ends Main's message loop. The other tests show a form so that its buttons and boxes can take
''' clicks and focus.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsCalculatorFormWithItsIcon()
        Dim Title As String = Nothing, Icon As Drawing.Icon = Nothing
        Using WhenOpen("CalculatorForm", Sub(Main)
                                             Title = Main.Text
                                             Icon = Main.Icon
                                             Main.Close()
                                         End Sub)
            ' Main blocks in its message loop until the timer closes the form.
            Global.CosSinCalc.My.MyApplication.Main(New String() {})
        End Using
        Assert.Equal("CosSinCalc Triangle Calculator", Title)
        Assert.Equal(32, Icon.Width) ' the blank placeholder; a form without an icon has 16
    End Sub

    <Fact>
    Public Sub ClearEmptiesAllSixBoxes()
        Using Form As New CalculatorForm
            ' PerformClick and Focus act only on controls that are visible, so the form is shown
            ' first.
            Form.Show()
            Dim Boxes() As TextBox = {Form.AngleTextBox1, Form.AngleTextBox2, Form.AngleTextBox3, Form.SideTextBox1, Form.SideTextBox2, Form.SideTextBox3}
            For Each Box As TextBox In Boxes
                Box.Text = "3"
            Next
            Form.ClearButton.PerformClick()
            Assert.All(Boxes, Sub(Box) Assert.Equal("", Box.Text))
        End Using
    End Sub

    <Fact>
    Public Sub EnteringABoxSelectsAllOfItsText()
        Using Form As New CalculatorForm
            Form.Show()
            Form.SideTextBox2.Text = "12.5"
            ' Clearing the selection first means a length of 4, all of "12.5", can only come from
            ' entering the box.
            Form.SideTextBox2.Select(0, 0)
            Form.SideTextBox2.Focus()
            Assert.Equal(4, Form.SideTextBox2.SelectionLength)
        End Using
    End Sub
End Class
