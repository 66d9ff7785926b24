''' <summary>
''' Drives the real form as the program shows it: buttons through PerformClick, pictures and the
''' timer through their own protected OnClick and OnTick.
''' </summary>
Public Class EateTests

    ''' <summary>
    ''' Reads a private field by reflection, instance or shared, so the tests can check state the
    ''' form never exposes; a misspelt name makes GetField return Nothing, and the GetValue call
    ''' then throws instead of the test silently passing.
    ''' </summary>
    Private Shared Function Field(ByVal f As Eate, ByVal name As String) As Object
        Return GetType(Eate).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static).GetValue(f)
    End Function

    ''' <summary>
    ''' Invokes a protected handler such as OnClick or OnTick with EventArgs.Empty, so it runs the
    ''' same code a real click or timer tick would; only non-public instance methods are searched.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Show runs the form's Load handling, so every test begins from the state Load leaves rather
    ''' than from the bare constructor.
    ''' </summary>
    Private Shared Function Shown() As Eate
        Dim f As New Eate()
        f.Show()
        Return f
    End Function

    ''' <summary>The form's own KAGPB: top pictures 0 to 9, answer slots 10 to 15.</summary>
    Private Shared Function Pictures(ByVal f As Eate) As PictureBox()
        Return Field(f, "KAGPB")
    End Function

    ''' <summary>Chooses the top picture of each character and places it in the slot of its position.</summary>
    Private Shared Sub Place(ByVal f As Eate, ByVal guess As String)
        ' For each character, its index in HS picks the top picture and 10 plus its position picks
        ' the slot, so "三手雲" fills slots 10, 11 and 12; a character not in HS gives IndexOf -1 and
        ' the array access throws.
        Dim HS As String = Field(f, "HS")
        For i As Integer = 0 To guess.Length - 1
            Raise(Pictures(f)(HS.IndexOf(guess(i))), "OnClick")
            ' The slot is clicked after the picture because a slot only takes a picture once one
            ' has been chosen.
            Raise(Pictures(f)(10 + i), "OnClick")
        Next
    End Sub

    Private Shared Sub AssertLocked(ByVal f As Eate)
        ' This locked state is shared by load, a win and a give-up: only starting and the digit
        ' choice remain open.
        Assert.All(Pictures(f), Sub(pb) Assert.False(pb.Enabled))
        Assert.False(f.ButtonHantei.Enabled Or f.ButtonMaitta.Enabled)
        Assert.True(f.ButtonKaishi.Enabled And f.RadioButton4.Enabled And f.RadioButton5.Enabled And f.RadioButton6.Enabled)
    End Sub

    <Fact>
    Public Sub LoadLocksTheBoard()
        Using f As Eate = Shown()
            AssertLocked(f)
        End Using
    End Sub

    <Fact>
    Public Sub KaoBmpBesideTheProgramReplacesPictureSeven()
        ' The resource image is the reference for the run without kao.bmp; only pixel (0, 0) is
        ' compared.
        Dim builtIn As Bitmap = New Resources.ResourceManager(GetType(Eate)).GetObject("PictureBox7.Image")
        Using f As Eate = Shown()
            Assert.Equal(builtIn.GetPixel(0, 0), DirectCast(f.PictureBox7.Image, Bitmap).GetPixel(0, 0))
        End Using

        ' The file goes beside the assembly's first module, and Finally deletes it so later tests
        ' see the built-in picture again.
        Dim kao As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Eate).Assembly.GetModules()(0).FullyQualifiedName), "kao.bmp")
        Using b As New Bitmap(32, 32)
            Graphics.FromImage(b).Clear(Color.Navy)
            b.Save(kao, Imaging.ImageFormat.Bmp)
        End Using
        Try
            Using f As Eate = Shown()
                Assert.Equal(Color.Navy.ToArgb(), DirectCast(f.PictureBox7.Image, Bitmap).GetPixel(0, 0).ToArgb())
            End Using
        Finally
            IO.File.Delete(kao)
        End Try
    End Sub

    <Fact>
    Public Sub StartShowsThatManyBlankSlotsAndADistinctAnswer()
        Using f As Eate = Shown()
            Dim HS As String = Field(f, "HS")
            ' Each pass adds a stale "old" entry to prove that starting leaves only the greeting,
            ' then gives up at the end so the radio buttons and start button are enabled again for
            ' the next pass.
            For Each r As RadioButton In {f.RadioButton4, f.RadioButton5, f.RadioButton6}
                f.ListBox2.Items.Add("old")
                r.PerformClick()
                f.ButtonKaishi.PerformClick()
                ' For a radio button whose text is "5", slots 10 to 14 must show PictureBox17's
                ' image and slot 15 must be hidden.
                Dim n As Integer = CInt(r.Text)

                For s As Integer = 0 To 5
                    Assert.Equal(s < n, Pictures(f)(10 + s).Visible)
                    If s < n Then Assert.Same(f.PictureBox17.Image, Pictures(f)(10 + s).Image)
                Next
                Dim answer As String = Field(f, "QHStr")
                ' Equal counts mean the answer has n different characters, each drawn from HS.
                Assert.Equal(n, answer.Distinct().Count())
                Assert.All(answer, Sub(c) Assert.Contains(CStr(c), HS))
                Assert.True(f.ButtonHantei.Enabled And f.ButtonMaitta.Enabled)
                Assert.False(f.ButtonKaishi.Enabled Or f.RadioButton4.Enabled Or f.RadioButton5.Enabled Or f.RadioButton6.Enabled)
                Assert.Equal({"さあ、始めましょう(^_^)"}, f.ListBox2.Items.Cast(Of String)())

                f.ButtonMaitta.PerformClick()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ChosenPictureBlinksAndThePreviousOneReturns()
        Using f As Eate = Shown()
            f.ButtonKaishi.PerformClick()
            Raise(f.PictureBox3, "OnClick")
            Assert.True(f.Timer.Enabled)
            Raise(f.Timer, "OnTick")
            Assert.False(f.PictureBox3.Visible)
            Raise(f.Timer, "OnTick")
            Assert.True(f.PictureBox3.Visible)
            ' The third tick hides PictureBox3 again, so the next check proves that choosing
            ' another picture restores a hidden previous choice.
            Raise(f.Timer, "OnTick")

            Raise(f.PictureBox5, "OnClick")
            Raise(f.Timer, "OnTick")
            Assert.True(f.PictureBox3.Visible)
            Assert.False(f.PictureBox5.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SlotTakesTheChosenPictureOnlyAfterAChoice()
        Using f As Eate = Shown()
            f.ButtonKaishi.PerformClick()
            ' Clicking a slot before any choice leaves its blank image in place and AStr still six
            ' spaces.
            Raise(f.PictureBox13, "OnClick")
            Assert.Same(f.PictureBox17.Image, f.PictureBox13.Image)
            Assert.Equal(Space(6), Field(f, "AStr"))

            Raise(f.PictureBox2, "OnClick")
            Raise(f.PictureBox13, "OnClick")
            Assert.Same(f.PictureBox2.Image, f.PictureBox13.Image)
            ' Only the clicked slot's place in AStr takes the chosen character; the others stay
            ' spaces.
            Assert.Equal("  手   ", Field(f, "AStr"))
        End Using
    End Sub

    <Fact>
    Public Sub JudgeRefusesBlankAndRepeatedPicturesUncounted()
        Using f As Eate = Shown()
            f.RadioButton4.PerformClick()
            f.ButtonKaishi.PerformClick()
            Place(f, "三手雲")
            f.ButtonHantei.PerformClick()
            ' Index 1 follows the greeting at index 0. The blank and repeat warnings use no turn,
            ' so the accepted guess below is still numbered first.
            Assert.Equal("-- 注意 空白は含まれません --", f.ListBox2.Items(1))

            ' The repeated pictures stand first and last, not side by side.
            Place(f, "三手雲三")
            f.ButtonHantei.PerformClick()
            Assert.Equal("-- 注意 同じ絵は含まれません --", f.ListBox2.Items(2))

            Place(f, "三手雲水")
            f.ButtonHantei.PerformClick()
            Assert.StartsWith("1回目 [三手雲水]", f.ListBox2.Items(3))
        End Using
    End Sub

    <Fact>
    Public Sub JudgeCountsHitsAndNearMissesThenWinsAndLocks()
        Using f As Eate = Shown()
            f.ButtonKaishi.PerformClick()
            Dim answer As String = Field(f, "QHStr")
            ' These are the HS characters missing from the answer, with duplicates dropped by
            ' Except, supplying misses for the guess.
            Dim others As String = New String(CStr(Field(f, "HS")).Except(answer).ToArray())

            ' First in place, second and third swapped, the rest not in the answer.
            Dim guess As String = answer(0) & answer(2) & answer(1) & others.Substring(0, 3)
            Place(f, guess)
            f.ButtonHantei.PerformClick()
            Assert.Equal("1回目 [" & guess & "] あたり 1 おしい 2", f.ListBox2.Items(1))
            ' A wrong guess leaves the game open.
            Assert.True(f.ButtonHantei.Enabled)

            Place(f, answer)
            f.ButtonHantei.PerformClick()
            ' Index 3 follows the greeting and the two guess lines.
            Assert.Equal("おめでとう、正解です<(_ _)>", f.ListBox2.Items(3))
            Assert.Equal("あなたは、救世主？ラッキーマン？", f.Label1.Text)
            AssertLocked(f)
        End Using
    End Sub

    <Fact>
    Public Sub GiveUpShowsTheAnswerAndLocks()
        Using f As Eate = Shown()
            f.ButtonKaishi.PerformClick()
            f.ButtonMaitta.PerformClick()
            Assert.Equal("正解は " & Field(f, "QHStr") & " 次に期待します(^_^)", f.Label1.Text)
            AssertLocked(f)
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuSwitchesBetweenHelpAndList()
        Using f As Eate = Shown()
            ' One menu item toggles between the help text and the list, and its caption changes to
            ' match.
            f.MenuItem1.PerformClick()
            Assert.True(f.TextBox1.Visible)
            Assert.False(f.ListBox2.Visible)
            Assert.Equal("操作案内と著作権を閉じる", f.MenuItem1.Text)

            f.MenuItem1.PerformClick()
            Assert.False(f.TextBox1.Visible)
            Assert.True(f.ListBox2.Visible)
            Assert.Equal("操作案内と著作権の表示", f.MenuItem1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WiderWindowTakesTheWideLayoutAndBack()
        Using f As Eate = Shown()
            f.Size = New Size(400, 250)
            Assert.Equal(New Size(322, 186), f.ClientSize)
            ' In the wider window the panel sits at the top beside the other controls; in the
            ' taller window it moves down under them.
            Assert.Equal(New Point(88, 6), f.Panel1.Location)
            Assert.Equal(New Size(314, 178), f.TextBox1.Size)

            f.Size = New Size(250, 400)
            Assert.Equal(New Size(240, 272), f.ClientSize)
            Assert.Equal(New Point(6, 70), f.Panel1.Location)
            Assert.Equal(New Size(236, 260), f.TextBox1.Size)
        End Using
    End Sub

End Class
