<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFmsg
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AFmsg))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label0 = New System.Windows.Forms.Label()
        Me.BNyes = New System.Windows.Forms.Button()
        Me.BNno = New System.Windows.Forms.Button()
        Me.BNcancel = New System.Windows.Forms.Button()
        Me.BNcancel4 = New System.Windows.Forms.Button()
        Me.BNReTry = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(53, 49)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'Label0
        '
        Me.Label0.BackColor = System.Drawing.Color.White
        Me.Label0.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label0.Location = New System.Drawing.Point(0, -4)
        Me.Label0.Name = "Label0"
        Me.Label0.Size = New System.Drawing.Size(541, 76)
        Me.Label0.TabIndex = 23
        Me.Label0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BNyes
        '
        Me.BNyes.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNyes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNyes.Location = New System.Drawing.Point(60, 93)
        Me.BNyes.Name = "BNyes"
        Me.BNyes.Size = New System.Drawing.Size(67, 26)
        Me.BNyes.TabIndex = 24
        Me.BNyes.Text = "&Yes"
        Me.BNyes.UseVisualStyleBackColor = True
        '
        'BNno
        '
        Me.BNno.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNno.Location = New System.Drawing.Point(153, 94)
        Me.BNno.Name = "BNno"
        Me.BNno.Size = New System.Drawing.Size(67, 26)
        Me.BNno.TabIndex = 25
        Me.BNno.Text = "&No"
        Me.BNno.UseVisualStyleBackColor = True
        '
        'BNcancel
        '
        Me.BNcancel.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNcancel.Location = New System.Drawing.Point(248, 94)
        Me.BNcancel.Name = "BNcancel"
        Me.BNcancel.Size = New System.Drawing.Size(72, 26)
        Me.BNcancel.TabIndex = 26
        Me.BNcancel.Text = "&Cancel"
        Me.BNcancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNcancel.UseVisualStyleBackColor = True
        '
        'BNcancel4
        '
        Me.BNcancel4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNcancel4.Location = New System.Drawing.Point(190, 149)
        Me.BNcancel4.Name = "BNcancel4"
        Me.BNcancel4.Size = New System.Drawing.Size(88, 29)
        Me.BNcancel4.TabIndex = 109
        Me.BNcancel4.Text = "Cancel"
        Me.BNcancel4.UseVisualStyleBackColor = True
        '
        'BNReTry
        '
        Me.BNReTry.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BNReTry.Location = New System.Drawing.Point(83, 149)
        Me.BNReTry.Name = "BNReTry"
        Me.BNReTry.Size = New System.Drawing.Size(88, 29)
        Me.BNReTry.TabIndex = 107
        Me.BNReTry.Text = "Retry"
        Me.BNReTry.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(132, 197)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 29)
        Me.Button1.TabIndex = 108
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(12, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(302, 19)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "Label1"
        '
        'AFmsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 261)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BNcancel4)
        Me.Controls.Add(Me.BNReTry)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BNcancel)
        Me.Controls.Add(Me.BNno)
        Me.Controls.Add(Me.BNyes)
        Me.Controls.Add(Me.Label0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AFmsg"
        Me.Text = "AFmsg"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label0 As Label
    Friend WithEvents BNyes As Button
    Friend WithEvents BNno As Button
    Friend WithEvents BNcancel As Button
    Friend WithEvents BNcancel4 As Button
    Friend WithEvents BNReTry As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
End Class
