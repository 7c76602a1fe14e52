<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Acom
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.COMSet1 = New System.Windows.Forms.RadioButton()
        Me.COMSet2 = New System.Windows.Forms.RadioButton()
        Me.COMSet3 = New System.Windows.Forms.RadioButton()
        Me.COMSet4 = New System.Windows.Forms.RadioButton()
        Me.COMSet5 = New System.Windows.Forms.RadioButton()
        Me.COMSet6 = New System.Windows.Forms.RadioButton()
        Me.COMSet7 = New System.Windows.Forms.RadioButton()
        Me.COMSet8 = New System.Windows.Forms.RadioButton()
        Me.COMSet9 = New System.Windows.Forms.RadioButton()
        Me.COMSet10 = New System.Windows.Forms.RadioButton()
        Me.COMSet11 = New System.Windows.Forms.RadioButton()
        Me.COMSet12 = New System.Windows.Forms.RadioButton()
        Me.COMSet13 = New System.Windows.Forms.RadioButton()
        Me.COMSet14 = New System.Windows.Forms.RadioButton()
        Me.COMSet15 = New System.Windows.Forms.RadioButton()
        Me.COMSet16 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.COMSet1)
        Me.GroupBox1.Controls.Add(Me.COMSet2)
        Me.GroupBox1.Controls.Add(Me.COMSet3)
        Me.GroupBox1.Controls.Add(Me.COMSet4)
        Me.GroupBox1.Controls.Add(Me.COMSet5)
        Me.GroupBox1.Controls.Add(Me.COMSet6)
        Me.GroupBox1.Controls.Add(Me.COMSet7)
        Me.GroupBox1.Controls.Add(Me.COMSet8)
        Me.GroupBox1.Controls.Add(Me.COMSet9)
        Me.GroupBox1.Controls.Add(Me.COMSet10)
        Me.GroupBox1.Controls.Add(Me.COMSet11)
        Me.GroupBox1.Controls.Add(Me.COMSet12)
        Me.GroupBox1.Controls.Add(Me.COMSet13)
        Me.GroupBox1.Controls.Add(Me.COMSet14)
        Me.GroupBox1.Controls.Add(Me.COMSet15)
        Me.GroupBox1.Controls.Add(Me.COMSet16)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 130)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'COMSet1
        '
        Me.COMSet1.Location = New System.Drawing.Point(12, 20)
        Me.COMSet1.Name = "COMSet1"
        Me.COMSet1.Size = New System.Drawing.Size(64, 20)
        Me.COMSet1.TabIndex = 0
        Me.COMSet1.Text = "COM1"
        '
        'COMSet2
        '
        Me.COMSet2.Location = New System.Drawing.Point(82, 20)
        Me.COMSet2.Name = "COMSet2"
        Me.COMSet2.Size = New System.Drawing.Size(64, 20)
        Me.COMSet2.TabIndex = 1
        Me.COMSet2.Text = "COM2"
        '
        'COMSet3
        '
        Me.COMSet3.Location = New System.Drawing.Point(152, 20)
        Me.COMSet3.Name = "COMSet3"
        Me.COMSet3.Size = New System.Drawing.Size(64, 20)
        Me.COMSet3.TabIndex = 2
        Me.COMSet3.Text = "COM3"
        '
        'COMSet4
        '
        Me.COMSet4.Location = New System.Drawing.Point(222, 20)
        Me.COMSet4.Name = "COMSet4"
        Me.COMSet4.Size = New System.Drawing.Size(64, 20)
        Me.COMSet4.TabIndex = 3
        Me.COMSet4.Text = "COM4"
        '
        'COMSet5
        '
        Me.COMSet5.Location = New System.Drawing.Point(12, 46)
        Me.COMSet5.Name = "COMSet5"
        Me.COMSet5.Size = New System.Drawing.Size(64, 20)
        Me.COMSet5.TabIndex = 4
        Me.COMSet5.Text = "COM5"
        '
        'COMSet6
        '
        Me.COMSet6.Location = New System.Drawing.Point(82, 46)
        Me.COMSet6.Name = "COMSet6"
        Me.COMSet6.Size = New System.Drawing.Size(64, 20)
        Me.COMSet6.TabIndex = 5
        Me.COMSet6.Text = "COM6"
        '
        'COMSet7
        '
        Me.COMSet7.Location = New System.Drawing.Point(152, 46)
        Me.COMSet7.Name = "COMSet7"
        Me.COMSet7.Size = New System.Drawing.Size(64, 20)
        Me.COMSet7.TabIndex = 6
        Me.COMSet7.Text = "COM7"
        '
        'COMSet8
        '
        Me.COMSet8.Location = New System.Drawing.Point(222, 46)
        Me.COMSet8.Name = "COMSet8"
        Me.COMSet8.Size = New System.Drawing.Size(64, 20)
        Me.COMSet8.TabIndex = 7
        Me.COMSet8.Text = "COM8"
        '
        'COMSet9
        '
        Me.COMSet9.Location = New System.Drawing.Point(12, 72)
        Me.COMSet9.Name = "COMSet9"
        Me.COMSet9.Size = New System.Drawing.Size(64, 20)
        Me.COMSet9.TabIndex = 8
        Me.COMSet9.Text = "COM9"
        '
        'COMSet10
        '
        Me.COMSet10.Location = New System.Drawing.Point(82, 72)
        Me.COMSet10.Name = "COMSet10"
        Me.COMSet10.Size = New System.Drawing.Size(64, 20)
        Me.COMSet10.TabIndex = 9
        Me.COMSet10.Text = "COM10"
        '
        'COMSet11
        '
        Me.COMSet11.Location = New System.Drawing.Point(152, 72)
        Me.COMSet11.Name = "COMSet11"
        Me.COMSet11.Size = New System.Drawing.Size(64, 20)
        Me.COMSet11.TabIndex = 10
        Me.COMSet11.Text = "COM11"
        '
        'COMSet12
        '
        Me.COMSet12.Location = New System.Drawing.Point(222, 72)
        Me.COMSet12.Name = "COMSet12"
        Me.COMSet12.Size = New System.Drawing.Size(64, 20)
        Me.COMSet12.TabIndex = 11
        Me.COMSet12.Text = "COM12"
        '
        'COMSet13
        '
        Me.COMSet13.Location = New System.Drawing.Point(12, 98)
        Me.COMSet13.Name = "COMSet13"
        Me.COMSet13.Size = New System.Drawing.Size(64, 20)
        Me.COMSet13.TabIndex = 12
        Me.COMSet13.Text = "COM13"
        '
        'COMSet14
        '
        Me.COMSet14.Location = New System.Drawing.Point(82, 98)
        Me.COMSet14.Name = "COMSet14"
        Me.COMSet14.Size = New System.Drawing.Size(64, 20)
        Me.COMSet14.TabIndex = 13
        Me.COMSet14.Text = "COM14"
        '
        'COMSet15
        '
        Me.COMSet15.Location = New System.Drawing.Point(152, 98)
        Me.COMSet15.Name = "COMSet15"
        Me.COMSet15.Size = New System.Drawing.Size(64, 20)
        Me.COMSet15.TabIndex = 14
        Me.COMSet15.Text = "COM15"
        '
        'COMSet16
        '
        Me.COMSet16.Location = New System.Drawing.Point(222, 98)
        Me.COMSet16.Name = "COMSet16"
        Me.COMSet16.Size = New System.Drawing.Size(64, 20)
        Me.COMSet16.TabIndex = 15
        Me.COMSet16.Text = "COM16"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(116, 152)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 29)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Acom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 195)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Acom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents COMSet1 As RadioButton
    Friend WithEvents COMSet2 As RadioButton
    Friend WithEvents COMSet3 As RadioButton
    Friend WithEvents COMSet4 As RadioButton
    Friend WithEvents COMSet5 As RadioButton
    Friend WithEvents COMSet6 As RadioButton
    Friend WithEvents COMSet7 As RadioButton
    Friend WithEvents COMSet8 As RadioButton
    Friend WithEvents COMSet9 As RadioButton
    Friend WithEvents COMSet10 As RadioButton
    Friend WithEvents COMSet11 As RadioButton
    Friend WithEvents COMSet12 As RadioButton
    Friend WithEvents COMSet13 As RadioButton
    Friend WithEvents COMSet14 As RadioButton
    Friend WithEvents COMSet15 As RadioButton
    Friend WithEvents COMSet16 As RadioButton
    Friend WithEvents Button1 As Button
End Class
