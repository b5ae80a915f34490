<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.LabelMESAGE7 = New System.Windows.Forms.Label()
        Me.LabelMESAGE0 = New System.Windows.Forms.Label()
        Me.LabelMESAGE1 = New System.Windows.Forms.Label()
        Me.LabelMESAGE2 = New System.Windows.Forms.Label()
        Me.LabelMESAGE3 = New System.Windows.Forms.Label()
        Me.LabelMESAGE4 = New System.Windows.Forms.Label()
        Me.LabelMESAGE5 = New System.Windows.Forms.Label()
        Me.LabelMESAGE6 = New System.Windows.Forms.Label()
        Me.LabelSS = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ホームページToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.アップデータ最新版ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.総合メニューToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.遠隔操作ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Labelversion = New System.Windows.Forms.Label()
        Me.Labelshori = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.LabelNew0 = New System.Windows.Forms.Label()
        Me.LabelNew1 = New System.Windows.Forms.Label()
        Me.LabelNew2 = New System.Windows.Forms.Label()
        Me.LabelNew3 = New System.Windows.Forms.Label()
        Me.LabelNew4 = New System.Windows.Forms.Label()
        Me.LabelNew5 = New System.Windows.Forms.Label()
        Me.LabelNew6 = New System.Windows.Forms.Label()
        Me.LabelNew7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.ComboBoxKAI = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(12, 83)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(113, 50)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "施工パッケージ等データベース他一括インストール"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button0
        '
        Me.Button0.Location = New System.Drawing.Point(12, 139)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(113, 50)
        Me.Button0.TabIndex = 1
        Me.Button0.Text = "土木積算"
        Me.Button0.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 195)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 50)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "農林積算"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 251)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 50)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "農林（土木データ）"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(12, 307)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(113, 50)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "港湾"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(12, 363)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(113, 50)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "民間見積"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(12, 419)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(113, 50)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "土木積算に農林データ入れ替え"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(12, 475)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(113, 50)
        Me.Button6.TabIndex = 7
        Me.Button6.Text = "実行予算"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'LabelMESAGE7
        '
        Me.LabelMESAGE7.AutoSize = True
        Me.LabelMESAGE7.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMESAGE7.ForeColor = System.Drawing.Color.White
        Me.LabelMESAGE7.Location = New System.Drawing.Point(177, 99)
        Me.LabelMESAGE7.Name = "LabelMESAGE7"
        Me.LabelMESAGE7.Size = New System.Drawing.Size(19, 19)
        Me.LabelMESAGE7.TabIndex = 8
        Me.LabelMESAGE7.Text = "7"
        '
        'LabelMESAGE0
        '
        Me.LabelMESAGE0.AutoSize = True
        Me.LabelMESAGE0.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMESAGE0.ForeColor = System.Drawing.Color.White
        Me.LabelMESAGE0.Location = New System.Drawing.Point(177, 158)
        Me.LabelMESAGE0.Name = "LabelMESAGE0"
        Me.LabelMESAGE0.Size = New System.Drawing.Size(19, 19)
        Me.LabelMESAGE0.TabIndex = 9
        Me.LabelMESAGE0.Text = "0"
        '
        'LabelMESAGE1
        '
        Me.LabelMESAGE1.AutoSize = True
        Me.LabelMESAGE1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMESAGE1.ForeColor = System.Drawing.Color.White
        Me.LabelMESAGE1.Location = New System.Drawing.Point(180, 214)
        Me.LabelMESAGE1.Name = "LabelMESAGE1"
        Me.LabelMESAGE1.Size = New System.Drawing.Size(19, 19)
        Me.LabelMESAGE1.TabIndex = 10
        Me.LabelMESAGE1.Text = "1"
        '
        'LabelMESAGE2
        '
        Me.LabelMESAGE2.AutoSize = True
        Me.LabelMESAGE2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMESAGE2.ForeColor = System.Drawing.Color.White
        Me.LabelMESAGE2.Location = New System.Drawing.Point(180, 270)
        Me.LabelMESAGE2.Name = "LabelMESAGE2"
        Me.LabelMESAGE2.Size = New System.Drawing.Size(19, 19)
        Me.LabelMESAGE2.TabIndex = 11
        Me.LabelMESAGE2.Text = "2"
        '
        'LabelMESAGE3
        '
        Me.LabelMESAGE3.AutoSize = True
        Me.LabelMESAGE3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMESAGE3.ForeColor = System.Drawing.Color.White
        Me.LabelMESAGE3.Location = New System.Drawing.Point(180, 326)
        Me.LabelMESAGE3.Name = "LabelMESAGE3"
        Me.LabelMESAGE3.Size = New System.Drawing.Size(19, 19)
        Me.LabelMESAGE3.TabIndex = 12
        Me.LabelMESAGE3.Text = "3"
        '
        'LabelMESAGE4
        '
        Me.LabelMESAGE4.AutoSize = True
        Me.LabelMESAGE4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMESAGE4.ForeColor = System.Drawing.Color.White
        Me.LabelMESAGE4.Location = New System.Drawing.Point(180, 382)
        Me.LabelMESAGE4.Name = "LabelMESAGE4"
        Me.LabelMESAGE4.Size = New System.Drawing.Size(19, 19)
        Me.LabelMESAGE4.TabIndex = 13
        Me.LabelMESAGE4.Text = "4"
        '
        'LabelMESAGE5
        '
        Me.LabelMESAGE5.AutoSize = True
        Me.LabelMESAGE5.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMESAGE5.ForeColor = System.Drawing.Color.White
        Me.LabelMESAGE5.Location = New System.Drawing.Point(180, 436)
        Me.LabelMESAGE5.Name = "LabelMESAGE5"
        Me.LabelMESAGE5.Size = New System.Drawing.Size(19, 19)
        Me.LabelMESAGE5.TabIndex = 14
        Me.LabelMESAGE5.Text = "5"
        '
        'LabelMESAGE6
        '
        Me.LabelMESAGE6.AutoSize = True
        Me.LabelMESAGE6.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMESAGE6.ForeColor = System.Drawing.Color.White
        Me.LabelMESAGE6.Location = New System.Drawing.Point(180, 494)
        Me.LabelMESAGE6.Name = "LabelMESAGE6"
        Me.LabelMESAGE6.Size = New System.Drawing.Size(19, 19)
        Me.LabelMESAGE6.TabIndex = 15
        Me.LabelMESAGE6.Text = "6"
        '
        'LabelSS
        '
        Me.LabelSS.AutoSize = True
        Me.LabelSS.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelSS.ForeColor = System.Drawing.Color.White
        Me.LabelSS.Location = New System.Drawing.Point(72, 28)
        Me.LabelSS.Name = "LabelSS"
        Me.LabelSS.Size = New System.Drawing.Size(0, 24)
        Me.LabelSS.TabIndex = 16
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem, Me.ホームページToolStripMenuItem, Me.アップデータ最新版ToolStripMenuItem, Me.総合メニューToolStripMenuItem, Me.HelpToolStripMenuItem, Me.遠隔操作ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(688, 24)
        Me.MenuStrip1.TabIndex = 31
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.終了ToolStripMenuItem.Text = "閉じる(&X)"
        '
        'ホームページToolStripMenuItem
        '
        Me.ホームページToolStripMenuItem.Name = "ホームページToolStripMenuItem"
        Me.ホームページToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.ホームページToolStripMenuItem.Text = "ホームページ"
        '
        'アップデータ最新版ToolStripMenuItem
        '
        Me.アップデータ最新版ToolStripMenuItem.Name = "アップデータ最新版ToolStripMenuItem"
        Me.アップデータ最新版ToolStripMenuItem.Size = New System.Drawing.Size(108, 20)
        Me.アップデータ最新版ToolStripMenuItem.Text = "アップデータ最新版"
        '
        '総合メニューToolStripMenuItem
        '
        Me.総合メニューToolStripMenuItem.Name = "総合メニューToolStripMenuItem"
        Me.総合メニューToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.総合メニューToolStripMenuItem.Text = "総合メニュー"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        '遠隔操作ToolStripMenuItem
        '
        Me.遠隔操作ToolStripMenuItem.Name = "遠隔操作ToolStripMenuItem"
        Me.遠隔操作ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.遠隔操作ToolStripMenuItem.Text = "遠隔操作"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(12, 697)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "6"
        '
        'Labelversion
        '
        Me.Labelversion.AutoSize = True
        Me.Labelversion.ForeColor = System.Drawing.Color.White
        Me.Labelversion.Location = New System.Drawing.Point(355, 697)
        Me.Labelversion.Name = "Labelversion"
        Me.Labelversion.Size = New System.Drawing.Size(11, 12)
        Me.Labelversion.TabIndex = 33
        Me.Labelversion.Text = "6"
        '
        'Labelshori
        '
        Me.Labelshori.AutoSize = True
        Me.Labelshori.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Labelshori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Labelshori.Location = New System.Drawing.Point(133, 537)
        Me.Labelshori.Name = "Labelshori"
        Me.Labelshori.Size = New System.Drawing.Size(115, 16)
        Me.Labelshori.TabIndex = 34
        Me.Labelshori.Text = "処理中です・・・"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(12, 570)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(270, 30)
        Me.Button8.TabIndex = 35
        Me.Button8.Text = "遠隔操作　インストール"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(12, 606)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(270, 30)
        Me.Button9.TabIndex = 36
        Me.Button9.Text = "総合メニュー　インストール"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(12, 642)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(270, 24)
        Me.Button10.TabIndex = 37
        Me.Button10.Text = "unzip32.dll　インストール"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'LabelNew0
        '
        Me.LabelNew0.AutoSize = True
        Me.LabelNew0.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelNew0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelNew0.Location = New System.Drawing.Point(344, 158)
        Me.LabelNew0.Name = "LabelNew0"
        Me.LabelNew0.Size = New System.Drawing.Size(44, 16)
        Me.LabelNew0.TabIndex = 38
        Me.LabelNew0.Text = "New!!"
        '
        'LabelNew1
        '
        Me.LabelNew1.AutoSize = True
        Me.LabelNew1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelNew1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelNew1.Location = New System.Drawing.Point(344, 214)
        Me.LabelNew1.Name = "LabelNew1"
        Me.LabelNew1.Size = New System.Drawing.Size(44, 16)
        Me.LabelNew1.TabIndex = 39
        Me.LabelNew1.Text = "New!!"
        '
        'LabelNew2
        '
        Me.LabelNew2.AutoSize = True
        Me.LabelNew2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelNew2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelNew2.Location = New System.Drawing.Point(344, 270)
        Me.LabelNew2.Name = "LabelNew2"
        Me.LabelNew2.Size = New System.Drawing.Size(44, 16)
        Me.LabelNew2.TabIndex = 40
        Me.LabelNew2.Text = "New!!"
        '
        'LabelNew3
        '
        Me.LabelNew3.AutoSize = True
        Me.LabelNew3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelNew3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelNew3.Location = New System.Drawing.Point(344, 326)
        Me.LabelNew3.Name = "LabelNew3"
        Me.LabelNew3.Size = New System.Drawing.Size(44, 16)
        Me.LabelNew3.TabIndex = 41
        Me.LabelNew3.Text = "New!!"
        '
        'LabelNew4
        '
        Me.LabelNew4.AutoSize = True
        Me.LabelNew4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelNew4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelNew4.Location = New System.Drawing.Point(344, 382)
        Me.LabelNew4.Name = "LabelNew4"
        Me.LabelNew4.Size = New System.Drawing.Size(44, 16)
        Me.LabelNew4.TabIndex = 42
        Me.LabelNew4.Text = "New!!"
        '
        'LabelNew5
        '
        Me.LabelNew5.AutoSize = True
        Me.LabelNew5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelNew5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelNew5.Location = New System.Drawing.Point(344, 438)
        Me.LabelNew5.Name = "LabelNew5"
        Me.LabelNew5.Size = New System.Drawing.Size(44, 16)
        Me.LabelNew5.TabIndex = 43
        Me.LabelNew5.Text = "New!!"
        '
        'LabelNew6
        '
        Me.LabelNew6.AutoSize = True
        Me.LabelNew6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelNew6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelNew6.Location = New System.Drawing.Point(344, 494)
        Me.LabelNew6.Name = "LabelNew6"
        Me.LabelNew6.Size = New System.Drawing.Size(44, 16)
        Me.LabelNew6.TabIndex = 44
        Me.LabelNew6.Text = "New!!"
        '
        'LabelNew7
        '
        Me.LabelNew7.AutoSize = True
        Me.LabelNew7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelNew7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelNew7.Location = New System.Drawing.Point(344, 99)
        Me.LabelNew7.Name = "LabelNew7"
        Me.LabelNew7.Size = New System.Drawing.Size(44, 16)
        Me.LabelNew7.TabIndex = 45
        Me.LabelNew7.Text = "New!!"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(179, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 12)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "最新データの更新日"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(345, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 12)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "インストール状況"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(451, 28)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(57, 47)
        Me.Button11.TabIndex = 48
        Me.Button11.Text = "再チェック"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.LimeGreen
        Me.RichTextBox1.Location = New System.Drawing.Point(322, 576)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(348, 90)
        Me.RichTextBox1.TabIndex = 49
        Me.RichTextBox1.Text = "インストールに失敗した場合でも最新であると表示されることもありますのでご注意ください。インストールに失敗したと思われるような場合は再度インストールを実行してください。各プログラムの最初のメニューのバージョン情報でデータの日付の確認できます。"
        '
        'ComboBoxKAI
        '
        Me.ComboBoxKAI.FormattingEnabled = True
        Me.ComboBoxKAI.Location = New System.Drawing.Point(527, 55)
        Me.ComboBoxKAI.Name = "ComboBoxKAI"
        Me.ComboBoxKAI.Size = New System.Drawing.Size(143, 20)
        Me.ComboBoxKAI.TabIndex = 51
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(537, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 12)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "過去データダウンロード"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(688, 721)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ComboBoxKAI)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelNew7)
        Me.Controls.Add(Me.LabelNew6)
        Me.Controls.Add(Me.LabelNew5)
        Me.Controls.Add(Me.LabelNew4)
        Me.Controls.Add(Me.LabelNew3)
        Me.Controls.Add(Me.LabelNew2)
        Me.Controls.Add(Me.LabelNew1)
        Me.Controls.Add(Me.LabelNew0)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Labelshori)
        Me.Controls.Add(Me.Labelversion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.LabelSS)
        Me.Controls.Add(Me.LabelMESAGE6)
        Me.Controls.Add(Me.LabelMESAGE5)
        Me.Controls.Add(Me.LabelMESAGE4)
        Me.Controls.Add(Me.LabelMESAGE3)
        Me.Controls.Add(Me.LabelMESAGE2)
        Me.Controls.Add(Me.LabelMESAGE1)
        Me.Controls.Add(Me.LabelMESAGE0)
        Me.Controls.Add(Me.LabelMESAGE7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.Button7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "最新データアップデータ　　エグザンプル株式会社"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button0 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents LabelMESAGE7 As System.Windows.Forms.Label
    Friend WithEvents LabelMESAGE0 As System.Windows.Forms.Label
    Friend WithEvents LabelMESAGE1 As System.Windows.Forms.Label
    Friend WithEvents LabelMESAGE2 As System.Windows.Forms.Label
    Friend WithEvents LabelMESAGE3 As System.Windows.Forms.Label
    Friend WithEvents LabelMESAGE4 As System.Windows.Forms.Label
    Friend WithEvents LabelMESAGE5 As System.Windows.Forms.Label
    Friend WithEvents LabelMESAGE6 As System.Windows.Forms.Label
    Friend WithEvents LabelSS As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ホームページToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents アップデータ最新版ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 総合メニューToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Labelversion As System.Windows.Forms.Label
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Labelshori As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents 遠隔操作ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelNew0 As System.Windows.Forms.Label
    Friend WithEvents LabelNew1 As System.Windows.Forms.Label
    Friend WithEvents LabelNew2 As System.Windows.Forms.Label
    Friend WithEvents LabelNew3 As System.Windows.Forms.Label
    Friend WithEvents LabelNew4 As System.Windows.Forms.Label
    Friend WithEvents LabelNew5 As System.Windows.Forms.Label
    Friend WithEvents LabelNew6 As System.Windows.Forms.Label
    Friend WithEvents LabelNew7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ComboBoxKAI As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
