Partial Class Eate
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonHantei As System.Windows.Forms.Button
    Friend WithEvents ButtonMaitta As System.Windows.Forms.Button
    Friend WithEvents ButtonKaishi As System.Windows.Forms.Button
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して修正できます。  
    'コード エディタを使って修正しないでください。
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Eate))
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Timer = New System.Windows.Forms.Timer
        Me.ButtonHantei = New System.Windows.Forms.Button
        Me.ButtonMaitta = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.ButtonKaishi = New System.Windows.Forms.Button
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.Add(Me.MenuItem1)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "操作案内と著作権の表示"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(36, 2)
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(70, 2)
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(104, 2)
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(138, 2)
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(2, 36)
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(36, 36)
        Me.PictureBox7.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(70, 36)
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(104, 36)
        Me.PictureBox9.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(138, 36)
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Green
        Me.Panel2.Controls.Add(Me.PictureBox16)
        Me.Panel2.Controls.Add(Me.PictureBox15)
        Me.Panel2.Controls.Add(Me.PictureBox14)
        Me.Panel2.Controls.Add(Me.PictureBox13)
        Me.Panel2.Controls.Add(Me.PictureBox12)
        Me.Panel2.Controls.Add(Me.PictureBox11)
        Me.Panel2.Location = New System.Drawing.Point(2, 146)
        Me.Panel2.Size = New System.Drawing.Size(206, 40)
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(172, 4)
        Me.PictureBox16.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(138, 4)
        Me.PictureBox15.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(104, 4)
        Me.PictureBox14.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(70, 4)
        Me.PictureBox13.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(36, 4)
        Me.PictureBox12.Size = New System.Drawing.Size(32, 32)
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(2, 4)
        Me.PictureBox11.Size = New System.Drawing.Size(32, 32)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.PictureBox7)
        Me.Panel1.Controls.Add(Me.PictureBox8)
        Me.Panel1.Controls.Add(Me.PictureBox9)
        Me.Panel1.Controls.Add(Me.PictureBox10)
        Me.Panel1.Location = New System.Drawing.Point(6, 70)
        Me.Panel1.Size = New System.Drawing.Size(172, 70)
        '
        'Timer
        '
        Me.Timer.Interval = 400
        '
        'ButtonHantei
        '
        Me.ButtonHantei.Location = New System.Drawing.Point(184, 92)
        Me.ButtonHantei.Size = New System.Drawing.Size(48, 22)
        Me.ButtonHantei.Text = "判定"
        '
        'ButtonMaitta
        '
        Me.ButtonMaitta.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular)
        Me.ButtonMaitta.Location = New System.Drawing.Point(184, 118)
        Me.ButtonMaitta.Size = New System.Drawing.Size(48, 18)
        Me.ButtonMaitta.Text = "まいった"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(4, 208)
        Me.ListBox2.Size = New System.Drawing.Size(232, 62)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(4, 192)
        Me.Label1.Size = New System.Drawing.Size(232, 14)
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(2, 36)
        Me.PictureBox17.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox17.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(2, 2)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(234, 262)
        Me.TextBox1.Text = "操作案内" & Microsoft.VisualBasic.vbCrLf & "①このソフトは1996年に作成したものをじゃっかんてを加え2004年にPocketPCへ移植したものです。" & Microsoft.VisualBasic.vbCrLf & "②ゲームのやり方は、ゲーム画面の上のテキストボックスを参照してください。" & Microsoft.VisualBasic.vbCrLf & "③正解すると、評価が出ます。根拠はありません。笑ってやってください(^_^)" & Microsoft.VisualBasic.vbCrLf & "④問題の顔の絵をオリジナルにできます。" & Microsoft.VisualBasic.vbCrLf & "　32x32ピクセルのビットマップデータを作成し、ファイル名を kao.bmp としてプログラムと同じフォルダに配置してください。" & Microsoft.VisualBasic.vbCrLf & "　出力フォルダーは、PocketPC版　\Program Files\Eate2***　/　PocketPC & Windows共通版　ご自身でコピーした場所。" & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & "著作権と免責事項" & Microsoft.VisualBasic.vbCrLf & "このソフトはフリーソフトです。" & Microsoft.VisualBasic.vbCrLf & "①著作権は、作成者の山野工房（やまのこうぼう）にあります。" & Microsoft.VisualBasic.vbCrLf & "②配布は、できるだけ http://picturegame.example/ からのダウンロードでお願いします。" & Microsoft.VisualBasic.vbCrLf & "　雑誌・書籍などの場合は、事前に http://picturegame.example/ の お問い合わせ より、その旨メールをくださればコピーでの配布を許可します。（稀にお断りする場合もあります）" & Microsoft.VisualBasic.vbCrLf & "③免責事項は、このソフトを利用した結果における損害の如何なる責任も作成者は負いません。" & Microsoft.VisualBasic.vbCrLf & "　また、バグ修正やバージョンアップ、サポート義務も負いません。" & Microsoft.VisualBasic.vbCrLf
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(2, 2)
        Me.TextBox2.Multiline = True
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(236, 62)
        Me.TextBox2.Text = "絵当てゲーム（ヒット＆ブロー）のやり方" & Microsoft.VisualBasic.vbCrLf & "①問題の数（４・５・６）を選択する。" & Microsoft.VisualBasic.vbCrLf & "②開始をクリックし、絵を選択してコンピュータの出題を当てる。" & Microsoft.VisualBasic.vbCrLf & "　注意)上の絵をクリックで選択→解答欄をクリックで貼り付け。" & Microsoft.VisualBasic.vbCrLf & "③コンピュータの出題に空白と同じ絵は含まれない。" & Microsoft.VisualBasic.vbCrLf & "④判定をクリックした場合" & Microsoft.VisualBasic.vbCrLf & "　あたりは、絵と位置ともに正解。" & Microsoft.VisualBasic.vbCrLf & "　おしいは、絵は正解で位置は不正解。" & Microsoft.VisualBasic.vbCrLf & "⑤まいったで正解の表示。"
        '
        'ButtonKaishi
        '
        Me.ButtonKaishi.Location = New System.Drawing.Point(184, 70)
        Me.ButtonKaishi.Size = New System.Drawing.Size(48, 20)
        Me.ButtonKaishi.Text = "開始"
        '
        'RadioButton4
        '
        Me.RadioButton4.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular)
        Me.RadioButton4.Location = New System.Drawing.Point(210, 139)
        Me.RadioButton4.Size = New System.Drawing.Size(28, 16)
        Me.RadioButton4.Text = "4"
        '
        'RadioButton5
        '
        Me.RadioButton5.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular)
        Me.RadioButton5.Location = New System.Drawing.Point(210, 156)
        Me.RadioButton5.Size = New System.Drawing.Size(28, 16)
        Me.RadioButton5.Text = "5"
        '
        'RadioButton6
        '
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular)
        Me.RadioButton6.Location = New System.Drawing.Point(210, 172)
        Me.RadioButton6.Size = New System.Drawing.Size(28, 16)
        Me.RadioButton6.Text = "6"
        '
        'Eate
        '
        Me.ClientSize = New System.Drawing.Size(240, 272)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.RadioButton6)
        Me.Controls.Add(Me.RadioButton5)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.ButtonKaishi)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ButtonMaitta)
        Me.Controls.Add(Me.ButtonHantei)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox17)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu
        Me.Text = "絵当てゲーム v2.0.0 cf1f1"

    End Sub

End Class
