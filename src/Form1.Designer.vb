<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.ScrollVal = New System.Windows.Forms.Label()
        Me.Stats = New System.Windows.Forms.Label()
        Me.OutString = New System.Windows.Forms.Label()
        Me.Outputer = New System.ComponentModel.BackgroundWorker()
        Me.SerialPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Focus_IN = New System.Windows.Forms.RadioButton()
        Me.Focus_OUT = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Focuser2 = New System.Windows.Forms.RadioButton()
        Me.Focuser1 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 1
        Me.HScrollBar1.Location = New System.Drawing.Point(5, 16)
        Me.HScrollBar1.Maximum = 8
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(234, 24)
        Me.HScrollBar1.TabIndex = 0
        '
        'ScrollVal
        '
        Me.ScrollVal.AutoSize = True
        Me.ScrollVal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ScrollVal.Location = New System.Drawing.Point(22, 390)
        Me.ScrollVal.Name = "ScrollVal"
        Me.ScrollVal.Size = New System.Drawing.Size(71, 15)
        Me.ScrollVal.TabIndex = 2
        Me.ScrollVal.Text = "Scroll-Val = 0"
        Me.ScrollVal.Visible = False
        '
        'Stats
        '
        Me.Stats.AutoSize = True
        Me.Stats.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Stats.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stats.Location = New System.Drawing.Point(99, 388)
        Me.Stats.Name = "Stats"
        Me.Stats.Size = New System.Drawing.Size(72, 18)
        Me.Stats.TabIndex = 3
        Me.Stats.Text = "Motor Off"
        Me.Stats.Visible = False
        '
        'OutString
        '
        Me.OutString.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OutString.Location = New System.Drawing.Point(22, 418)
        Me.OutString.Name = "OutString"
        Me.OutString.Size = New System.Drawing.Size(231, 23)
        Me.OutString.TabIndex = 4
        Me.OutString.Visible = False
        '
        'Outputer
        '
        '
        'SerialPort2
        '
        Me.SerialPort2.WriteBufferSize = 1024
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 456)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 50)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "DTR TRUE (Motore 1)"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(76, 456)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 50)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "DTR FALSE (Motore 2)"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(201, 456)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 50)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "RTS FALSE (OUT)"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(145, 456)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 50)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "RTS TRUE (IN)"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.Focus_IN)
        Me.GroupBox1.Controls.Add(Me.Focus_OUT)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(260, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(161, 96)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Direzione"
        '
        'Focus_IN
        '
        Me.Focus_IN.AutoSize = True
        Me.Focus_IN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Focus_IN.Location = New System.Drawing.Point(10, 59)
        Me.Focus_IN.Name = "Focus_IN"
        Me.Focus_IN.Size = New System.Drawing.Size(76, 17)
        Me.Focus_IN.TabIndex = 14
        Me.Focus_IN.Text = "FOCUS IN"
        Me.Focus_IN.UseVisualStyleBackColor = True
        '
        'Focus_OUT
        '
        Me.Focus_OUT.AutoSize = True
        Me.Focus_OUT.Checked = True
        Me.Focus_OUT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Focus_OUT.Location = New System.Drawing.Point(10, 20)
        Me.Focus_OUT.Name = "Focus_OUT"
        Me.Focus_OUT.Size = New System.Drawing.Size(87, 17)
        Me.Focus_OUT.TabIndex = 13
        Me.Focus_OUT.TabStop = True
        Me.Focus_OUT.Text = "FOCUS OUT"
        Me.Focus_OUT.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(646, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(187, 119)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Focheggiatore"
        Me.GroupBox2.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Focuser2)
        Me.GroupBox7.Controls.Add(Me.Focuser1)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 24)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(175, 91)
        Me.GroupBox7.TabIndex = 26
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Selezione"
        '
        'Focuser2
        '
        Me.Focuser2.AutoSize = True
        Me.Focuser2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Focuser2.Location = New System.Drawing.Point(11, 59)
        Me.Focuser2.Name = "Focuser2"
        Me.Focuser2.Size = New System.Drawing.Size(85, 17)
        Me.Focuser2.TabIndex = 12
        Me.Focuser2.Text = "FOCUSER 2"
        Me.Focuser2.UseVisualStyleBackColor = True
        '
        'Focuser1
        '
        Me.Focuser1.AutoSize = True
        Me.Focuser1.Checked = True
        Me.Focuser1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Focuser1.Location = New System.Drawing.Point(11, 19)
        Me.Focuser1.Name = "Focuser1"
        Me.Focuser1.Size = New System.Drawing.Size(85, 17)
        Me.Focuser1.TabIndex = 11
        Me.Focuser1.TabStop = True
        Me.Focuser1.Text = "FOCUSER 1"
        Me.Focuser1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 23)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "  OFF     1     2     3       4     5     6     7    MAX"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(233, 17)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "    |    |   |   |    |   |   |   |   |"
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(5, 19)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(87, 24)
        Me.Button5.TabIndex = 17
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(5, 58)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(87, 23)
        Me.Button6.TabIndex = 18
        Me.Button6.Text = "SETUP"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'HScrollBar2
        '
        Me.HScrollBar2.LargeChange = 1
        Me.HScrollBar2.Location = New System.Drawing.Point(3, 16)
        Me.HScrollBar2.Maximum = 8
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Size = New System.Drawing.Size(234, 24)
        Me.HScrollBar2.TabIndex = 19
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(233, 17)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "    |    |   |   |    |   |   |   |   |"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(229, 23)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "  OFF     1     2     3       4     5     6     7    MAX"
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(356, 28)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(35, 64)
        Me.Button7.TabIndex = 22
        Me.Button7.Text = "<"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(397, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(35, 64)
        Me.Button8.TabIndex = 23
        Me.Button8.Text = ">"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(428, 119)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Modalità Continua"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.HScrollBar1)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(244, 96)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Velocità"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.Button12)
        Me.GroupBox4.Controls.Add(Me.Button11)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Controls.Add(Me.Button9)
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(532, 108)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Modalità Impulso"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.HScrollBar2)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(244, 90)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Velocità"
        '
        'Button12
        '
        Me.Button12.Enabled = False
        Me.Button12.Location = New System.Drawing.Point(479, 28)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(35, 64)
        Me.Button12.TabIndex = 27
        Me.Button12.Text = ">>>"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Enabled = False
        Me.Button11.Location = New System.Drawing.Point(274, 28)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(35, 64)
        Me.Button11.TabIndex = 26
        Me.Button11.Text = "<<<"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Location = New System.Drawing.Point(438, 28)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(35, 64)
        Me.Button10.TabIndex = 25
        Me.Button10.Text = ">>"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(315, 28)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(35, 64)
        Me.Button9.TabIndex = 24
        Me.Button9.Text = "<<"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Button5)
        Me.GroupBox8.Controls.Add(Me.Button6)
        Me.GroupBox8.Location = New System.Drawing.Point(437, 120)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(98, 90)
        Me.GroupBox8.TabIndex = 26
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Impostazioni"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(442, 216)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(87, 23)
        Me.Button13.TabIndex = 27
        Me.Button13.Text = "STOP"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 246)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.OutString)
        Me.Controls.Add(Me.Stats)
        Me.Controls.Add(Me.ScrollVal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SERIALFOCUS v1.1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents ScrollVal As System.Windows.Forms.Label
    Friend WithEvents Stats As System.Windows.Forms.Label
    Friend WithEvents OutString As System.Windows.Forms.Label
    Friend WithEvents Outputer As System.ComponentModel.BackgroundWorker
    Friend WithEvents SerialPort2 As System.IO.Ports.SerialPort
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Focus_IN As System.Windows.Forms.RadioButton
    Friend WithEvents Focus_OUT As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Focuser2 As System.Windows.Forms.RadioButton
    Friend WithEvents Focuser1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button13 As System.Windows.Forms.Button

End Class
