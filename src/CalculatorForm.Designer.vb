<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalculatorForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalculatorForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AngleTextBox1 = New System.Windows.Forms.TextBox()
        Me.AngleTextBox3 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AngleTextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AnglesGroupBox = New System.Windows.Forms.GroupBox()
        Me.SidesGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SideTextBox2 = New System.Windows.Forms.TextBox()
        Me.SideTextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SideTextBox3 = New System.Windows.Forms.TextBox()
        Me.CalculateButton = New System.Windows.Forms.Button()
        Me.ClearButton = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.AngleUnitRadioButton3 = New System.Windows.Forms.RadioButton()
        Me.AngleUnitRadioButton2 = New System.Windows.Forms.RadioButton()
        Me.AngleUnitRadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PrecisionNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.SaveFolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.AnglesGroupBox.SuspendLayout()
        Me.SidesGroupBox.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PrecisionNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A:"
        '
        'AngleTextBox1
        '
        Me.AngleTextBox1.Location = New System.Drawing.Point(29, 20)
        Me.AngleTextBox1.Name = "AngleTextBox1"
        Me.AngleTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.AngleTextBox1.TabIndex = 1
        Me.AngleTextBox1.Tag = "A"
        Me.AngleTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AngleTextBox3
        '
        Me.AngleTextBox3.Location = New System.Drawing.Point(29, 72)
        Me.AngleTextBox3.Name = "AngleTextBox3"
        Me.AngleTextBox3.Size = New System.Drawing.Size(100, 20)
        Me.AngleTextBox3.TabIndex = 3
        Me.AngleTextBox3.Tag = "C"
        Me.AngleTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "C:"
        '
        'AngleTextBox2
        '
        Me.AngleTextBox2.Location = New System.Drawing.Point(29, 46)
        Me.AngleTextBox2.Name = "AngleTextBox2"
        Me.AngleTextBox2.Size = New System.Drawing.Size(100, 20)
        Me.AngleTextBox2.TabIndex = 2
        Me.AngleTextBox2.Tag = "B"
        Me.AngleTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "B:"
        '
        'AnglesGroupBox
        '
        Me.AnglesGroupBox.Controls.Add(Me.Label1)
        Me.AnglesGroupBox.Controls.Add(Me.AngleTextBox2)
        Me.AnglesGroupBox.Controls.Add(Me.AngleTextBox1)
        Me.AnglesGroupBox.Controls.Add(Me.Label3)
        Me.AnglesGroupBox.Controls.Add(Me.Label2)
        Me.AnglesGroupBox.Controls.Add(Me.AngleTextBox3)
        Me.AnglesGroupBox.Location = New System.Drawing.Point(13, 13)
        Me.AnglesGroupBox.Name = "AnglesGroupBox"
        Me.AnglesGroupBox.Size = New System.Drawing.Size(142, 104)
        Me.AnglesGroupBox.TabIndex = 6
        Me.AnglesGroupBox.TabStop = False
        Me.AnglesGroupBox.Text = "Angles"
        '
        'SidesGroupBox
        '
        Me.SidesGroupBox.Controls.Add(Me.Label4)
        Me.SidesGroupBox.Controls.Add(Me.SideTextBox2)
        Me.SidesGroupBox.Controls.Add(Me.SideTextBox1)
        Me.SidesGroupBox.Controls.Add(Me.Label5)
        Me.SidesGroupBox.Controls.Add(Me.Label6)
        Me.SidesGroupBox.Controls.Add(Me.SideTextBox3)
        Me.SidesGroupBox.Location = New System.Drawing.Point(161, 13)
        Me.SidesGroupBox.Name = "SidesGroupBox"
        Me.SidesGroupBox.Size = New System.Drawing.Size(142, 104)
        Me.SidesGroupBox.TabIndex = 7
        Me.SidesGroupBox.TabStop = False
        Me.SidesGroupBox.Text = "Sides"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "a:"
        '
        'SideTextBox2
        '
        Me.SideTextBox2.Location = New System.Drawing.Point(29, 46)
        Me.SideTextBox2.Name = "SideTextBox2"
        Me.SideTextBox2.Size = New System.Drawing.Size(100, 20)
        Me.SideTextBox2.TabIndex = 5
        Me.SideTextBox2.Tag = "b"
        Me.SideTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SideTextBox1
        '
        Me.SideTextBox1.Location = New System.Drawing.Point(29, 20)
        Me.SideTextBox1.Name = "SideTextBox1"
        Me.SideTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.SideTextBox1.TabIndex = 4
        Me.SideTextBox1.Tag = "a"
        Me.SideTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "b:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "c:"
        '
        'SideTextBox3
        '
        Me.SideTextBox3.Location = New System.Drawing.Point(29, 72)
        Me.SideTextBox3.Name = "SideTextBox3"
        Me.SideTextBox3.Size = New System.Drawing.Size(100, 20)
        Me.SideTextBox3.TabIndex = 6
        Me.SideTextBox3.Tag = "c"
        Me.SideTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CalculateButton
        '
        Me.CalculateButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculateButton.Location = New System.Drawing.Point(13, 124)
        Me.CalculateButton.Name = "CalculateButton"
        Me.CalculateButton.Size = New System.Drawing.Size(88, 32)
        Me.CalculateButton.TabIndex = 7
        Me.CalculateButton.TabStop = False
        Me.CalculateButton.Text = "Calculate"
        Me.CalculateButton.UseVisualStyleBackColor = True
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(107, 129)
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(75, 23)
        Me.ClearButton.TabIndex = 8
        Me.ClearButton.TabStop = False
        Me.ClearButton.Text = "Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.AngleUnitRadioButton3)
        Me.GroupBox3.Controls.Add(Me.AngleUnitRadioButton2)
        Me.GroupBox3.Controls.Add(Me.AngleUnitRadioButton1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 179)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(142, 93)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Angle unit"
        '
        'AngleUnitRadioButton3
        '
        Me.AngleUnitRadioButton3.AutoSize = True
        Me.AngleUnitRadioButton3.Location = New System.Drawing.Point(6, 66)
        Me.AngleUnitRadioButton3.Name = "AngleUnitRadioButton3"
        Me.AngleUnitRadioButton3.Size = New System.Drawing.Size(81, 17)
        Me.AngleUnitRadioButton3.TabIndex = 11
        Me.AngleUnitRadioButton3.TabStop = True
        Me.AngleUnitRadioButton3.Text = "Use radians"
        Me.AngleUnitRadioButton3.UseVisualStyleBackColor = True
        '
        'AngleUnitRadioButton2
        '
        Me.AngleUnitRadioButton2.AutoSize = True
        Me.AngleUnitRadioButton2.Location = New System.Drawing.Point(6, 43)
        Me.AngleUnitRadioButton2.Name = "AngleUnitRadioButton2"
        Me.AngleUnitRadioButton2.Size = New System.Drawing.Size(65, 17)
        Me.AngleUnitRadioButton2.TabIndex = 10
        Me.AngleUnitRadioButton2.TabStop = True
        Me.AngleUnitRadioButton2.Text = "Use gon"
        Me.AngleUnitRadioButton2.UseVisualStyleBackColor = True
        '
        'AngleUnitRadioButton1
        '
        Me.AngleUnitRadioButton1.AutoSize = True
        Me.AngleUnitRadioButton1.Checked = True
        Me.AngleUnitRadioButton1.Location = New System.Drawing.Point(7, 20)
        Me.AngleUnitRadioButton1.Name = "AngleUnitRadioButton1"
        Me.AngleUnitRadioButton1.Size = New System.Drawing.Size(85, 17)
        Me.AngleUnitRadioButton1.TabIndex = 9
        Me.AngleUnitRadioButton1.TabStop = True
        Me.AngleUnitRadioButton1.Text = "Use degrees"
        Me.AngleUnitRadioButton1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 282)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Output precision:"
        '
        'PrecisionNumericUpDown
        '
        Me.PrecisionNumericUpDown.Location = New System.Drawing.Point(105, 280)
        Me.PrecisionNumericUpDown.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.PrecisionNumericUpDown.Name = "PrecisionNumericUpDown"
        Me.PrecisionNumericUpDown.Size = New System.Drawing.Size(50, 20)
        Me.PrecisionNumericUpDown.TabIndex = 12
        Me.PrecisionNumericUpDown.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'SaveFolderBrowserDialog
        '
        Me.SaveFolderBrowserDialog.Description = "Please select a folder to save the calculation result within."
        '
        'CalculatorForm
        '
        Me.AcceptButton = Me.CalculateButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 318)
        Me.Controls.Add(Me.PrecisionNumericUpDown)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ClearButton)
        Me.Controls.Add(Me.CalculateButton)
        Me.Controls.Add(Me.SidesGroupBox)
        Me.Controls.Add(Me.AnglesGroupBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "CalculatorForm"
        Me.Text = "CosSinCalc Triangle Calculator"
        Me.AnglesGroupBox.ResumeLayout(False)
        Me.AnglesGroupBox.PerformLayout()
        Me.SidesGroupBox.ResumeLayout(False)
        Me.SidesGroupBox.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PrecisionNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AngleTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents AngleTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AngleTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AnglesGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents SidesGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SideTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents SideTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SideTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CalculateButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents AngleUnitRadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents AngleUnitRadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents AngleUnitRadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PrecisionNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SaveFolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog

End Class
