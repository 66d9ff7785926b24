''' <summary>
''' Runs a picture-guessing game in which the player deduces a hidden row of 4, 5 or 6 distinct
''' pictures chosen from ten. Start draws the hidden row, and clicking a top picture makes it blink
''' through the timer and marks it as the current choice. Clicking a bottom slot then copies that
''' picture and its character into the guess string. Judge scores the guess as exact hits and
''' right-but-misplaced pictures and logs the result. A correct guess or giving up returns the form
''' to its idle state through geInit, and the resize handler switches between a portrait and a
''' landscape layout.
''' </summary>
Public Class Eate

    ''' <summary>
    ''' One character per top picture: the picture at index n stands for character n+1, so the
    ''' hidden answer and the guess can be compared as plain strings.
    ''' </summary>
    Private Const HS As String = "三手雲水車耳顔海鍵本"

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' Indices 0 to 9 are the ten pickable pictures and 10 to 15 are the guess slots, filled in
    ''' this order in the Load handler.
    ''' </summary>
    Dim KAGPB(15) As PictureBox
    ''' <summary>
    ''' Index of the picked top picture, or -1 after Start until the first pick; bottom-slot clicks
    ''' do nothing while it is negative.
    ''' </summary>
    Dim CCNo As Integer
    ''' <summary>
    ''' Last clicked slot number; it is stored but not read by any method here.
    ''' </summary>
    Dim HCNo As Integer
    ''' <summary>
    ''' Picture the timer blinked last, so a new pick can make the old one visible again before
    ''' blinking the new one.
    ''' </summary>
    Dim TSNo As Integer
    ''' <summary>
    ''' Count of Judge presses in this game, used to scroll the log.
    ''' </summary>
    Dim MCnt As Integer
    ''' <summary>
    ''' Number of scored guesses, which picks the closing message on a win.
    ''' </summary>
    Dim TCnt As Integer
    ''' <summary>
    ''' Current guess of Masu characters, starting as all spaces; a space marks an empty slot.
    ''' </summary>
    Dim AStr As String
    ''' <summary>
    ''' Hidden answer as Masu distinct characters taken from HS.
    ''' </summary>
    Dim QHStr As String
    Dim EateCreDir As String

    ''' <summary>
    ''' Last seen form width, so layout runs only when the width really changes.
    ''' </summary>
    Dim Disply As Integer
    ''' <summary>
    ''' Number of pictures in play (4, 5 or 6), set from the radio buttons at Start.
    ''' </summary>
    Dim Masu As Integer

#Region "FORM"

    Private Sub Kazuate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ControlBox = True
        Me.MinimizeBox = False

        KAGPB(0) = PictureBox1
        KAGPB(1) = PictureBox2
        KAGPB(2) = PictureBox3
        KAGPB(3) = PictureBox4
        KAGPB(4) = PictureBox5
        KAGPB(5) = PictureBox6
        KAGPB(6) = PictureBox7
        KAGPB(7) = PictureBox8
        KAGPB(8) = PictureBox9
        KAGPB(9) = PictureBox10
        KAGPB(10) = PictureBox11
        KAGPB(11) = PictureBox12
        KAGPB(12) = PictureBox13
        KAGPB(13) = PictureBox14
        KAGPB(14) = PictureBox15
        KAGPB(15) = PictureBox16

        ' Folder of the running module, used to find kao.bmp beside the program.
        EateCreDir = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
        Dim Ap As String = System.IO.Path.Combine(EateCreDir, "kao.bmp")

        Try
            'PocketPCのためにFileを"file:\"から"file:"へ変換 
            If 0 < InStr(Ap, "file:\") Then
                ' Dropping the first six characters removes exactly the "file:\" prefix.
                Ap = Mid(Ap, 7)
            End If

            ' If the bitmap is missing or unreadable the error is swallowed and PictureBox7 keeps
            ' its designer image.
            PictureBox7.Image = New Bitmap(Ap)
        Catch ex As Exception
        End Try

        ' Leaves the game idle: pictures disabled and only Start and the radio buttons usable.
        geInit()
    End Sub

#End Region

#Region "上の絵"

    ''' <summary>
    ''' Each top picture handler records its own index and starts the blink timer; the choice is
    ''' applied only when a bottom slot is clicked.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        CCNo = 0
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        CCNo = 1
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        CCNo = 2
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        CCNo = 3
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        CCNo = 4
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        CCNo = 5
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        CCNo = 6
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        CCNo = 7
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        CCNo = 8
        Timer.Enabled = True
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        CCNo = 9
        Timer.Enabled = True
    End Sub

#End Region

#Region "下の絵"

    ''' <summary>
    ''' Each slot handler copies the picked image into its slot and writes the matching HS character
    ''' at the same position of AStr; for example picking index 2 and clicking the third slot puts
    ''' the third HS character at position 3.
    ''' </summary>
    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        HCNo = 0

        If 0 <= CCNo Then
            KAGPB(10).Image = KAGPB(CCNo).Image
            Mid$(AStr, 1, 1) = Mid$(HS, CCNo + 1, 1)
        End If

    End Sub

    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        HCNo = 1

        If 0 <= CCNo Then
            KAGPB(11).Image = KAGPB(CCNo).Image
            Mid$(AStr, 2, 1) = Mid$(HS, CCNo + 1, 1)
        End If

    End Sub

    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        HCNo = 2

        If 0 <= CCNo Then
            KAGPB(12).Image = KAGPB(CCNo).Image
            Mid$(AStr, 3, 1) = Mid$(HS, CCNo + 1, 1)
        End If

    End Sub

    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        HCNo = 3

        If 0 <= CCNo Then
            KAGPB(13).Image = KAGPB(CCNo).Image
            Mid$(AStr, 4, 1) = Mid$(HS, CCNo + 1, 1)
        End If

    End Sub

    Private Sub PictureBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        HCNo = 4

        If 0 <= CCNo Then
            KAGPB(14).Image = KAGPB(CCNo).Image
            Mid$(AStr, 5, 1) = Mid$(HS, CCNo + 1, 1)
        End If

    End Sub

    Private Sub PictureBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        HCNo = 5

        If 0 <= CCNo Then
            KAGPB(15).Image = KAGPB(CCNo).Image
            Mid$(AStr, 6, 1) = Mid$(HS, CCNo + 1, 1)
        End If

    End Sub

#End Region

#Region "Timer"

    ''' <summary>
    ''' Toggles the visibility of the picked picture on each tick so it blinks.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        ' When the pick changed, the previously blinking picture is forced visible so it does not
        ' stay hidden.
        If TSNo <> CCNo And 0 <= TSNo Then
            KAGPB(TSNo).Visible = True
        End If
        KAGPB(CCNo).Visible = Not (KAGPB(CCNo).Visible)
        TSNo = CCNo
    End Sub

#End Region

    ''' <summary>
    ''' Stops the blinking and restores the last blinking picture before disabling all sixteen
    ''' pictures, so none is left hidden.
    ''' </summary>
    Sub geInit()

        'それぞれの選択を初期化
        Timer.Enabled = False

        If 0 <= TSNo Then
            KAGPB(TSNo).Visible = True
        End If

        For a As Integer = 0 To 15
            KAGPB(a).Enabled = False
        Next

        '押せるBotton
        ButtonKaishi.Enabled = True
        'ここからはラジオボタンを選ばないと押せません。
        ButtonHantei.Enabled = False
        ButtonMaitta.Enabled = False
        'ラジオボタンも押せます。
        RadioButton4.Enabled = True
        RadioButton5.Enabled = True
        RadioButton6.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the radio buttons into Masu and shows only that many guess slots; for Masu = 4, slots
    ''' 10 to 13 are shown and 14 to 15 hidden.
    ''' </summary>
    Private Sub RadioButton456()
        If RadioButton4.Checked = True Then
            Masu = 4
        ElseIf RadioButton5.Checked = True Then
            Masu = 5
        Else
            Masu = 6
        End If

        For b As Integer = 10 To Masu + 9
            KAGPB(b).Visible = True
        Next
        For b As Integer = Masu + 10 To 15
            KAGPB(b).Visible = False
        Next

    End Sub

#Region "開始"

    ''' <summary>
    ''' Draws the answer, resets all counters and the guess, and enables the pictures, Judge and
    ''' Give up while locking the size choice.
    ''' </summary>
    Private Sub ButtonKaishi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonKaishi.Click
        Dim a As Integer
        Dim Wrk As String
        Dim QDataStr As String = ""

        RadioButton456()

        QHStr = ""

        'RadioButtonによって桁数が違う
        For a = 1 To Masu
L0:
            Randomize()
            ' Draws a digit from 0 to 9 and keeps it as a one-character string so it can be
            ' searched in QDataStr.
            Wrk = CInt(Int(10 * Rnd()))

            ' A digit already used is redrawn, so the answer never repeats a picture; with "37"
            ' drawn so far, a new "3" jumps back for another draw.
            If InStr(QDataStr, Wrk) Then
                GoTo L0
            End If

            QDataStr = QDataStr & Wrk
            QHStr = QHStr & Mid$(HS, CDbl(Wrk) + 1, 1)
        Next

        '初期化
        CCNo = -1
        HCNo = -1
        TSNo = -1

        ' One space per slot; the Judge button refuses the guess while any space remains.
        AStr = Space$(Masu)
        TCnt = 0
        MCnt = 0

        For a = 0 To 15
            KAGPB(a).Enabled = True
        Next

        ' Shows PictureBox17's image in every active slot as the empty-slot look.
        For a = 10 To Masu + 9
            KAGPB(a).Image = PictureBox17.Image
        Next

        '押せるBotten
        ButtonKaishi.Enabled = False
        ButtonHantei.Enabled = True
        ButtonMaitta.Enabled = True
        'ラジオボタン
        RadioButton4.Enabled = False
        RadioButton5.Enabled = False
        RadioButton6.Enabled = False

        Label1.Text = ""
        ListBox2.Items.Clear()
        ListBox2.Items.Add("さあ、始めましょう(^_^)")


    End Sub
#End Region

    ''' <summary>
    ''' Returns True when any two positions of AStr hold the same character, comparing each pair
    ''' with a below b.
    ''' </summary>
    Private Function Onazimozi() As Boolean
        Dim a, b As Integer

        ' The Until tests end the loops at the last pair, which requires AStr to have at least two
        ' characters; Masu is always 4 or more here.
        Do
            a = a + 1
            b = a
            Do
                b = b + 1
                If Mid$(AStr, a, 1) = Mid$(AStr, b, 1) Then
                    Onazimozi = True
                    GoTo L0
                End If
            Loop Until Len(AStr) = b
        Loop Until Len(AStr) - 1 = a

        Onazimozi = False
L0:

    End Function

#Region "判定"

    ''' <summary>
    ''' Rejects guesses with empty slots or repeated pictures, otherwise counts hits and near misses
    ''' against QHStr and logs them.
    ''' </summary>
    Private Sub ButtonHantei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHantei.Click
        Dim Wrk As String

        If InStr(AStr, " ") Then
            ListBox2.Items.Add("-- 注意 空白は含まれません --")
            ' On this path WrkCo stays 0, so the win check below is skipped, but the scroll
            ' counter still advances.
            GoTo L0
        End If
        If Onazimozi() Then
            ListBox2.Items.Add("-- 注意 同じ絵は含まれません --")
            GoTo L0
        End If

        Dim OA As Integer
        Dim WrkCo As Integer
        Dim Mitu As Integer
        Dim Suu As Integer

        WrkCo = 0
        TCnt = TCnt + 1

        For Suu = 1 To Masu
            Mitu = InStr(QHStr, Mid$(AStr, Suu, 1))
            ' Because answer characters are distinct, InStr gives the single position of a
            ' character: equal to Suu is a hit, another non-zero value is a near miss. With answer
            ' PQRS and guess PRQT the result is 1 hit and 2 near misses.
            If Mitu = Suu Then
                WrkCo = WrkCo + 1
            Else
                If Mitu Then
                    OA = OA + 1
                End If
            End If
        Next

        Wrk = TCnt & "回目 [" & AStr & "] あたり " & WrkCo & " おしい " & OA
        ListBox2.Items.Add(Wrk)
L0:
        ' Every position matched, so the game is won.
        If WrkCo = Masu Then
            ListBox2.Items.Add("おめでとう、正解です<(_ _)>")
            ' The praise depends on how many scored guesses it took, in bands of three up to 30,
            ' then 31 to 35, then anything more.
            Select Case TCnt
                Case 1 To 3
                    Label1.Text = "あなたは、救世主？ラッキーマン？"
                Case 4 To 6
                    Label1.Text = "あなたは、天才だ。天才と呼ばせてください！"
                Case 7 To 9
                    Label1.Text = "あなたの、すばらしい才能に脱帽<(_ _)>"
                Case 10 To 12
                    Label1.Text = "あたなは、社会の知恵袋。よっ軍師(^。^)"
                Case 13 To 15
                    Label1.Text = "あなたの、冷静な判断力に驚きました(^_^)"
                Case 16 To 18
                    Label1.Text = "あなたは、なかなかの芸達者。できる人。"
                Case 19 To 21
                    Label1.Text = "あなたは、いぶし銀の実力。お見事(^_^)v"
                Case 22 To 24
                    Label1.Text = "あなたは、努力のできる人。すばらしい！"
                Case 25 To 27
                    Label1.Text = "あなたの、粘り腰。いい仕事しますね(^_^)"
                Case 28 To 30
                    Label1.Text = "あなたは、コツコツと積み上げる人。偉い！"
                Case 31 To 35
                    Label1.Text = "お疲れさま、見る人は見ています(＠_＠)"
                Case Else
                    Label1.Text = "あまり無理をしないでね。体が資本です。"
            End Select


            geInit()

        End If

        MCnt = MCnt + 1
        ' Scrolls the log so the item at index MCnt-1 is at the top, following the log as each
        ' Judge press adds a line.
        ListBox2.TopIndex = MCnt - 1

    End Sub
#End Region

#Region "まいった！"

    ''' <summary>
    ''' Reveals the hidden answer characters and ends the game.
    ''' </summary>
    Private Sub ButtonMaitta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMaitta.Click
        Label1.Text = "正解は " & QHStr & " 次に期待します(^_^)"
        geInit()
    End Sub
#End Region

    ''' <summary>
    ''' Switches between the help text and the game log, relabelling the menu item to match.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If TextBox1.Visible = True Then
            TextBox1.Visible = False
            ListBox2.Visible = True
            MenuItem1.Text = "操作案内と著作権の表示"
        Else
            TextBox1.Visible = True
            ListBox2.Visible = False
            MenuItem1.Text = "操作案内と著作権を閉じる"
        End If
    End Sub

#Region "画面のレイアウト"

    ''' <summary>
    ''' Portrait is chosen when width is less than height, and each branch fixes the client size and
    ''' places every control by hand.
    ''' </summary>
    Sub TateYoko(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If Disply = CType(sender, Eate).Width Then
            Exit Sub
        End If

        Disply = CType(sender, Eate).Width

        If Disply < CType(sender, Eate).Height Then

            Me.ClientSize = New System.Drawing.Size(240, 272)
            Panel1.Location = New System.Drawing.Point(6, 70)
            Panel2.Location = New System.Drawing.Point(2, 146)
            ButtonKaishi.Location = New System.Drawing.Point(184, 70)
            ButtonHantei.Location = New System.Drawing.Point(184, 92)
            ButtonMaitta.Location = New System.Drawing.Point(184, 118)
            RadioButton4.Location = New System.Drawing.Point(210, 139)
            RadioButton5.Location = New System.Drawing.Point(210, 156)
            RadioButton6.Location = New System.Drawing.Point(210, 172)
            ListBox2.Location = New System.Drawing.Point(4, 208)
            ListBox2.Size = New System.Drawing.Size(232, 62)
            Label1.Location = New System.Drawing.Point(4, 192)
            PictureBox17.Location = New System.Drawing.Point(2, 36)
            TextBox2.Location = New System.Drawing.Point(2, 2)
            TextBox2.Size = New System.Drawing.Size(236, 62)
            TextBox1.Location = New System.Drawing.Point(2, 2)
            TextBox1.Size = New System.Drawing.Size(236, 260)

        Else
            Me.ClientSize = New System.Drawing.Size(322, 186)
            Panel1.Location = New System.Drawing.Point(88, 6)
            Panel2.Location = New System.Drawing.Point(84, 82)
            ButtonKaishi.Location = New System.Drawing.Point(266, 6)
            ButtonHantei.Location = New System.Drawing.Point(266, 28)
            ButtonMaitta.Location = New System.Drawing.Point(266, 54)
            RadioButton4.Location = New System.Drawing.Point(292, 76)
            RadioButton5.Location = New System.Drawing.Point(292, 92)
            RadioButton6.Location = New System.Drawing.Point(292, 108)
            ListBox2.Location = New System.Drawing.Point(86, 144)
            ListBox2.Size = New System.Drawing.Size(232, 38)
            Label1.Location = New System.Drawing.Point(86, 128)
            PictureBox17.Location = New System.Drawing.Point(90, 86)
            TextBox2.Location = New System.Drawing.Point(2, 2)
            TextBox2.Size = New System.Drawing.Size(80, 178)
            TextBox1.Location = New System.Drawing.Point(2, 2)
            TextBox1.Size = New System.Drawing.Size(314, 178)
        End If
    End Sub
#End Region

End Class
