<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.LabelSS = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Labelshori = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(104, 360)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(113, 50)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "土木積算に農林データ入れ替え"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(104, 304)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(113, 50)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "民間見積"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(104, 248)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(113, 50)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "港湾"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(104, 192)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 50)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "農林（土木データ）"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(104, 136)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 50)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "農林積算"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button0
        '
        Me.Button0.Location = New System.Drawing.Point(104, 80)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(113, 50)
        Me.Button0.TabIndex = 7
        Me.Button0.Text = "土木積算"
        Me.Button0.UseVisualStyleBackColor = True
        '
        'LabelSS
        '
        Me.LabelSS.AutoSize = True
        Me.LabelSS.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelSS.ForeColor = System.Drawing.Color.White
        Me.LabelSS.Location = New System.Drawing.Point(12, 35)
        Me.LabelSS.Name = "LabelSS"
        Me.LabelSS.Size = New System.Drawing.Size(0, 24)
        Me.LabelSS.TabIndex = 17
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(397, 24)
        Me.MenuStrip1.TabIndex = 32
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.終了ToolStripMenuItem.Text = "閉じる(&X)"
        '
        'Labelshori
        '
        Me.Labelshori.AutoSize = True
        Me.Labelshori.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Labelshori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Labelshori.Location = New System.Drawing.Point(101, 434)
        Me.Labelshori.Name = "Labelshori"
        Me.Labelshori.Size = New System.Drawing.Size(115, 16)
        Me.Labelshori.TabIndex = 35
        Me.Labelshori.Text = "処理中です・・・"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(397, 492)
        Me.Controls.Add(Me.Labelshori)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.LabelSS)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button0)
        Me.Name = "Form2"
        Me.Text = "過去データダウンロード"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button0 As System.Windows.Forms.Button
    Friend WithEvents LabelSS As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Labelshori As System.Windows.Forms.Label
End Class
