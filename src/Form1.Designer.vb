<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Button_Search = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_Connect = New System.Windows.Forms.Button()
        Me.ComPortBox = New System.Windows.Forms.ComboBox()
        Me.Sine = New System.Windows.Forms.Button()
        Me.Square = New System.Windows.Forms.Button()
        Me.Saw = New System.Windows.Forms.Button()
        Me.Triangle = New System.Windows.Forms.Button()
        Me.Raise = New System.Windows.Forms.Button()
        Me.Lower = New System.Windows.Forms.Button()
        Me.Doub = New System.Windows.Forms.Button()
        Me.Half = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComPortDisp = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Search
        '
        Me.Button_Search.Location = New System.Drawing.Point(90, 20)
        Me.Button_Search.Name = "Button_Search"
        Me.Button_Search.Size = New System.Drawing.Size(80, 21)
        Me.Button_Search.TabIndex = 0
        Me.Button_Search.Text = "Search"
        Me.Button_Search.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComPortDisp)
        Me.GroupBox1.Controls.Add(Me.Button_Cancel)
        Me.GroupBox1.Controls.Add(Me.Button_Connect)
        Me.GroupBox1.Controls.Add(Me.ComPortBox)
        Me.GroupBox1.Controls.Add(Me.Button_Search)
        Me.GroupBox1.Location = New System.Drawing.Point(333, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 153)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "COM PORT"
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Location = New System.Drawing.Point(90, 47)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(80, 25)
        Me.Button_Cancel.TabIndex = 3
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Button_Connect
        '
        Me.Button_Connect.Location = New System.Drawing.Point(7, 49)
        Me.Button_Connect.Name = "Button_Connect"
        Me.Button_Connect.Size = New System.Drawing.Size(77, 23)
        Me.Button_Connect.TabIndex = 2
        Me.Button_Connect.Text = "Connect"
        Me.Button_Connect.UseVisualStyleBackColor = True
        '
        'ComPortBox
        '
        Me.ComPortBox.FormattingEnabled = True
        Me.ComPortBox.Location = New System.Drawing.Point(6, 20)
        Me.ComPortBox.Name = "ComPortBox"
        Me.ComPortBox.Size = New System.Drawing.Size(78, 21)
        Me.ComPortBox.TabIndex = 1
        '
        'Sine
        '
        Me.Sine.Location = New System.Drawing.Point(8, 19)
        Me.Sine.Name = "Sine"
        Me.Sine.Size = New System.Drawing.Size(101, 54)
        Me.Sine.TabIndex = 2
        Me.Sine.Text = "Sine"
        Me.Sine.UseVisualStyleBackColor = True
        '
        'Square
        '
        Me.Square.Location = New System.Drawing.Point(8, 80)
        Me.Square.Name = "Square"
        Me.Square.Size = New System.Drawing.Size(101, 54)
        Me.Square.TabIndex = 3
        Me.Square.Text = "Square"
        Me.Square.UseVisualStyleBackColor = True
        '
        'Saw
        '
        Me.Saw.Location = New System.Drawing.Point(115, 19)
        Me.Saw.Name = "Saw"
        Me.Saw.Size = New System.Drawing.Size(101, 53)
        Me.Saw.TabIndex = 4
        Me.Saw.Text = "Saw"
        Me.Saw.UseVisualStyleBackColor = True
        '
        'Triangle
        '
        Me.Triangle.Location = New System.Drawing.Point(115, 81)
        Me.Triangle.Name = "Triangle"
        Me.Triangle.Size = New System.Drawing.Size(101, 53)
        Me.Triangle.TabIndex = 5
        Me.Triangle.Text = "Triangle"
        Me.Triangle.UseVisualStyleBackColor = True
        '
        'Raise
        '
        Me.Raise.Location = New System.Drawing.Point(118, 34)
        Me.Raise.Name = "Raise"
        Me.Raise.Size = New System.Drawing.Size(52, 27)
        Me.Raise.TabIndex = 6
        Me.Raise.Text = "+"
        Me.Raise.UseVisualStyleBackColor = True
        '
        'Lower
        '
        Me.Lower.Location = New System.Drawing.Point(118, 67)
        Me.Lower.Name = "Lower"
        Me.Lower.Size = New System.Drawing.Size(52, 27)
        Me.Lower.TabIndex = 7
        Me.Lower.Text = "-"
        Me.Lower.UseVisualStyleBackColor = True
        '
        'Doub
        '
        Me.Doub.Location = New System.Drawing.Point(15, 34)
        Me.Doub.Name = "Doub"
        Me.Doub.Size = New System.Drawing.Size(68, 27)
        Me.Doub.TabIndex = 8
        Me.Doub.Text = "Double"
        Me.Doub.UseVisualStyleBackColor = True
        '
        'Half
        '
        Me.Half.Location = New System.Drawing.Point(15, 67)
        Me.Half.Name = "Half"
        Me.Half.Size = New System.Drawing.Size(68, 27)
        Me.Half.TabIndex = 9
        Me.Half.Text = "Half"
        Me.Half.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Triangle)
        Me.GroupBox2.Controls.Add(Me.Saw)
        Me.GroupBox2.Controls.Add(Me.Square)
        Me.GroupBox2.Controls.Add(Me.Sine)
        Me.GroupBox2.Location = New System.Drawing.Point(35, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(228, 147)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Function"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Half)
        Me.GroupBox3.Controls.Add(Me.Doub)
        Me.GroupBox3.Controls.Add(Me.Lower)
        Me.GroupBox3.Controls.Add(Me.Raise)
        Me.GroupBox3.Location = New System.Drawing.Point(327, 196)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(182, 116)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Frequency Control"
        '
        'ComPortDisp
        '
        Me.ComPortDisp.Location = New System.Drawing.Point(8, 78)
        Me.ComPortDisp.Name = "ComPortDisp"
        Me.ComPortDisp.Size = New System.Drawing.Size(162, 57)
        Me.ComPortDisp.TabIndex = 5
        Me.ComPortDisp.Text = ""
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 356)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.Text = "Mojo V3 Function Generator Build 1.0"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_Search As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_Connect As System.Windows.Forms.Button
    Friend WithEvents ComPortBox As System.Windows.Forms.ComboBox
    Friend WithEvents Sine As System.Windows.Forms.Button
    Friend WithEvents Square As System.Windows.Forms.Button
    Friend WithEvents Saw As System.Windows.Forms.Button
    Friend WithEvents Triangle As System.Windows.Forms.Button
    Friend WithEvents Raise As System.Windows.Forms.Button
    Friend WithEvents Lower As System.Windows.Forms.Button
    Friend WithEvents Doub As System.Windows.Forms.Button
    Friend WithEvents Half As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComPortDisp As System.Windows.Forms.RichTextBox

End Class
