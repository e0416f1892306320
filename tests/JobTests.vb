''' <summary>
''' One test a job of ../shared/JOBS.md, each through the game's own forms and buttons.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Sets ShopName before NewGame because Ui's answerer timer types it into the shop-name dialog
    ''' once that dialog is modal. The test then checks the starting state: the caption, seven tile
    ''' codes, one shop, 500000 funds, 46 people and activity 1. A second game with an empty name
    ''' falls back to the caption "F商店".
    ''' </summary>
    <Fact>
    Public Sub Start()
        Ui.ShopName = "テスト商店"
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   Assert.Equal("テスト商店", f.GroupBox1.Text)
                   ' The two arrays are compared element by element, so aikon(6) must be 1,
                   ' aikon(1) must be 6, and so on in the listed order.
                   Assert.Equal({1, 6, 16, 9, 11, 10, 15}, {aikon(6), aikon(1), aikon(2), aikon(12), aikon(14), aikon(33), aikon(36)})
                   Assert.Equal(1, misekazu)
                   Assert.Equal(1, tenpo(1))
                   Assert.Equal("1年目 1月", f.lblJikan.Text)
                   Assert.Equal("資金：F$500000", f.lblkane.Text)
                   Assert.Equal("総人口：46人", f.lbljinkou.Text)
                   Assert.Equal("活性：1", f.lblkassei.Text)
               End Sub)
        ' The tile's colour reaches the screen only after form1 paints, so this polls for up to
        ' five seconds. Until returns quietly on timeout, which is why the next line asserts the
        ' colour again.
        Ui.Until(Function() OnScreen(Ui.Game.form1.PictureBox36) = Color.FromArgb(0, 170, 170))
        Ui.Run(Sub() Assert.Equal(Color.FromArgb(0, 170, 170), OnScreen(Ui.Game.form1.PictureBox36)))
        Ui.ShopName = ""
        Ui.NewGame()
        Ui.Run(Sub() Assert.Equal("F商店", Ui.Game.form1.GroupBox1.Text))
    End Sub

    ''' <summary>The colour the screen shows at the middle of a tile.</summary>
    Private Shared Function OnScreen(tile As PictureBox) As Color
        ' Copies one screen pixel into a 1×1 bitmap, taken 16 pixels right and down from the
        ' tile's top-left corner. It reads what is actually painted there, including anything
        ' lying over the tile.
        Using b As New Bitmap(1, 1), g = Graphics.FromImage(b)
            g.CopyFromScreen(tile.PointToScreen(New Point(16, 16)), Point.Empty, New Size(1, 1))
            ' Rebuilds the colour from its ARGB value alone, matching how the expected colours are
            ' made with Color.FromArgb.
            Return Color.FromArgb(b.GetPixel(0, 0).ToArgb())
        End Using
    End Function

    ''' <summary>
    ''' Button1 invites, Button2 builds and Button3 evicts, as the later tests use them. Selecting a
    ''' house enables only eviction and sinks its border. A vacant lot enables the other two and
    ''' restores the previous tile's border. The head-store tile disables all three and opens
    ''' frmMise.
    ''' </summary>
    <Fact>
    Public Sub SelectTile()
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   Ui.Click(f.PictureBox1)
                   Assert.Equal({"民家", "(5人)"}, {f.lblIcon.Text, f.lblHito.Text})
                   Assert.Equal({False, False, True}, {f.Button1.Enabled, f.Button2.Enabled, f.Button3.Enabled})
                   Assert.Equal(BorderStyle.Fixed3D, f.PictureBox1.BorderStyle)
                   Ui.Click(f.PictureBox35)
                   Assert.Equal("空き地", f.lblIcon.Text)
                   Assert.Equal(BorderStyle.None, f.PictureBox1.BorderStyle)
                   Assert.Equal({True, True, False}, {f.Button1.Enabled, f.Button2.Enabled, f.Button3.Enabled})
                   Ui.Click(f.PictureBox6)
                   Assert.Equal("本店", f.lblIcon.Text)
                   Assert.Equal({False, False, False}, {f.Button1.Enabled, f.Button2.Enabled, f.Button3.Enabled})
                   Assert.True(Ui.Game.frmMise.Visible)
                   Ui.Click(f.PictureBox0)
                   Assert.Equal("", f.lblIcon.Text)
                   ' Reading Game.frmMise after it closed would give back a fresh default
                   ' instance, so the open-forms list is checked instead.
                   Assert.False(Application.OpenForms.OfType(Of frmMise).Any())
               End Sub)
    End Sub

    ''' <summary>
    ''' The first invite costs 5000 (500000 to 495000) and adds 5 people to the tile, so the
    ''' population goes from 46 to 51. form1 is enabled again once frmyuuti is done.
    ''' </summary>
    <Fact>
    Public Sub Invite()
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   Ui.Click(f.PictureBox2)
                   f.Button1.PerformClick()
                   Ui.Game.frmyuuti.Button1.PerformClick()
                   Assert.Equal({6, 5, 7, 495000}, {aikon(2), ninzu(2), minkakazu, kane})
                   Assert.Equal("総人口：51人", f.lbljinkou.Text)
                   Assert.True(f.Enabled)

                   ' A school count of 3 is at the limit, so the school button is refused with a
                   ' message box whose caption and text Ui records in Shown.
                   gakkokazu = 3
                   Ui.Click(f.PictureBox3)
                   f.Button1.PerformClick()
                   Ui.Game.frmyuuti.Button3.PerformClick()
                   Assert.Equal("誘致: 学校の誘致は３つまでです", Ui.Shown.Last())
                   ' 4999 is one below the 5000 a house cost above, so the invite is refused. The
                   ' tile code, its people and the funds all stay as they were.
                   kane = 4999
                   Ui.Game.frmyuuti.Button1.PerformClick()
                   Assert.Equal("誘致: 資金が足りません", Ui.Shown.Last())
                   Assert.Equal({16, 0, 4999}, {aikon(3), ninzu(3), kane})
               End Sub)
    End Sub

    ''' <summary>
    ''' The first branch costs 200000 (500000 to 300000) and records the shop on tenpo(2).
    ''' </summary>
    <Fact>
    Public Sub BuildBranch()
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   Ui.Click(f.PictureBox2)
                   f.Button2.PerformClick()
                   Assert.Equal({2, 1, 2, 300000}, {aikon(2), tenpo(2), misekazu, kane})
                   ' With koujoukazu at 1 the next branch costs 190000, which the confirmation box
                   ' shows. The answerer accepts it with the default Yes, leaving 300000 − 190000
                   ' = 110000.
                   koujoukazu = 1
                   Ui.Click(f.PictureBox3)
                   f.Button2.PerformClick()
                   Assert.Equal({3, 110000}, {aikon(3), kane})
                   Assert.Contains("確認: 経費がF$190000かかります" & vbCrLf & "新店舗を建設しますか？", Ui.Shown)
                   ' Five shops is the limit, so the build is refused and tile 4 keeps the code
                   ' 16.
                   misekazu = 5
                   Ui.Click(f.PictureBox4)
                   f.Button2.PerformClick()
                   Assert.Equal("建設: 建設できる店舗数は５店舗までです。", Ui.Shown.Last())
                   Assert.Equal(16, aikon(4))
               End Sub)
    End Sub

    ''' <summary>
    ''' frmTati starts with an offer of 10000. An offer of 30000 succeeds: the tile is cleared, its
    ''' 5 people leave (46 − 5 = 41), the house count drops to 5 and the offer is paid.
    ''' </summary>
    <Fact>
    Public Sub Evict()
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   Ui.Click(f.PictureBox1)
                   f.Button3.PerformClick()
                   Assert.Equal("10000", Ui.Game.frmTati.TextBox1.Text)
                   Ui.Game.frmTati.TextBox1.Text = "30000"
                   Ui.Game.frmTati.Button1.PerformClick()
                   Assert.Equal({16, 0, 5, 470000}, {aikon(1), ninzu(1), minkakazu, kane})
                   Assert.Contains("立退き交渉: 交渉は成立し、民家は立退きました", Ui.Shown)
                   Assert.Equal("総人口：41人", f.lbljinkou.Text)

                   ' A failed offer is still paid: 470000 − 49999 = 420001. The tile code, its
                   ' people and kobankazu stay unchanged.
                   Ui.Click(f.PictureBox12)
                   f.Button3.PerformClick()
                   Ui.Game.frmTati.TextBox1.Text = "49999"
                   Ui.Game.frmTati.Button1.PerformClick()
                   Assert.Equal("立退き交渉: 交渉は失敗しました", Ui.Shown.Last())
                   Assert.Equal({9, 2, 1, 420001}, {aikon(12), ninzu(12), kobankazu, kane})
                   Assert.True(f.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' Ten units of S cost 1000, so 100 each, and the stock label updates. Buying zero D units
    ''' changes neither stock nor funds.
    ''' </summary>
    <Fact>
    Public Sub RunShop()
        Ui.NewGame()
        Ui.Run(Sub()
                   Ui.Click(Ui.Game.form1.PictureBox6)
                   Dim m = Ui.Game.frmMise
                   m.nudSsiire.Value = 10
                   m.btnSsiire.PerformClick()
                   Assert.Equal({10, 499000}, {Smise(1), kane})
                   Assert.Equal("食品： 10", m.lblSzaiko.Text)
                   m.nudDsiire.Value = 0
                   m.btnDsiire.PerformClick()
                   Assert.Equal({0, 499000}, {Dmise(1), kane})
                   ' Choosing entry 3 of cmbUrine sets urine(1) to 3 and baika(1) to 2. Both are
                   ' Decimal, hence 3D and 2D.
                   m.cmbUrine.SelectedIndex = 3
                   Assert.Equal({3D, 2D}, {urine(1), baika(1)})
                   ' The TV button costs 10000, sets tv(1) and tvhou(1) to 1, and disables itself.
                   m.btnTv.PerformClick()
                   Assert.Equal({489000, 1, 1}, {kane, tv(1), tvhou(1)})
                   Assert.False(m.btnTv.Enabled)
                   ' With 999 funds, buying 4 units of Y is refused, leaving stock 0 and funds
                   ' unchanged.
                   kane = 999
                   m.nudYsiire.Value = 4
                   m.btnYsiire.PerformClick()
                   Assert.Equal({0, 999}, {Ymise(1), kane})
               End Sub)
    End Sub

    ''' <summary>
    ''' Setting aikon(2) and redrawing through mapload.map makes PictureBox2 open frmMise as a
    ''' branch, without the event button. With Smise(2) at 10 and ninkimise(2) at 40, the sale is
    ''' offered at 100500, giving 600500. The tile, tenpo(2), the stock and the popularity are all
    ''' cleared.
    ''' </summary>
    <Fact>
    Public Sub SellBranch()
        Ui.NewGame()
        Ui.Run(Sub()
                   aikon(2) = 2
                   mapload.map()
                   Smise(2) = 10
                   ninkimise(2) = 40
                   Ui.Click(Ui.Game.form1.PictureBox2)
                   Assert.False(Ui.Game.frmMise.btnEve.Visible)
                   Ui.Game.frmMise.btnMiseuri.PerformClick()
                   Assert.Contains("確認: F$100500の値が付きました" & vbNewLine & "二号店を売却しますか？", Ui.Shown)
                   Assert.Equal({600500, 16, 1, 0, 0, 0}, {kane, aikon(2), misekazu, tenpo(2), Smise(2), ninkimise(2)})
               End Sub)
    End Sub

    ''' <summary>
    ''' Button1 of frmEve is refused at 1999 funds. Button3 costs 8000 (10000 to 2000), sets ev and
    ''' evhou to 3, draws eveninki between 30 and 60, and disables btnEve.
    ''' </summary>
    <Fact>
    Public Sub HoldEvent()
        Ui.NewGame()
        Ui.Run(Sub()
                   Ui.Click(Ui.Game.form1.PictureBox6)
                   Ui.Game.frmMise.btnEve.PerformClick()
                   kane = 1999
                   Ui.Game.frmEve.Button1.PerformClick()
                   Assert.Equal("福引: 資金が足りません", Ui.Shown.Last())
                   kane = 10000
                   Ui.Game.frmEve.Button3.PerformClick()
                   Assert.Equal({2000, 3, 3}, {kane, ev, evhou})
                   Assert.InRange(eveninki, 30, 60)
                   Assert.False(Ui.Game.frmMise.btnEve.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' Calling getuji.shori in month 12 rolls over to year 2, month 1. Sold units move from
    ''' Smise(1) to Skazu(1), so together they stay 300, and the whole takings urimise(1) are added
    ''' to the funds.
    ''' </summary>
    <Fact>
    Public Sub EndMonth()
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   tuki = 12
                   kobankazu = 5
                   sinryojokazu = 5
                   shouboukazu = 0
                   Smise(1) = 300
                   ninkimise(1) = 100
                   getuji.shori()
                   Assert.Equal({2, 1}, {nen, tuki})
                   Assert.Equal("2年目 1月", f.lblJikan.Text)
                   Assert.InRange(tian, 50, 100)
                   Assert.InRange(eisei, 50, 100)
                   Assert.Equal(0, bousai)
                   Assert.True(urimise(1) > 0)
                   Assert.Equal(500000 + urimise(1), kane)
                   Assert.Equal(300, Smise(1) + Skazu(1))

                   bousai = 50
                   Dim before = kane
                   Dim keihi = 5000 + Smise(1) + ninkimise(1)
                   ' Showing frmHoukoku charges upkeep of 5000 plus the stock and the popularity
                   ' left after the month. The report's title names the month just closed, year 1
                   ' month 12, even though the clock now reads year 2 month 1.
                   Ui.Game.frmHoukoku.Show()
                   Assert.Equal(before - keihi, kane)
                   Assert.Contains("店舗維持費としてF$" & keihi & "を支払いました", Ui.Game.frmHoukoku.TextBox1.Text)
                   Assert.Equal("1年目 12月分 月次報告", Ui.Game.frmHoukoku.Label1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EndMonthBankrupt()
        Ui.NewGame()
        ' form1 is held in a local variable because reading Game.form1 after disposal would create
        ' a new form. Until then waits up to five seconds for the bankruptcy message and the
        ' game-over message, which the answerer confirms.
        Dim f As form1 = Nothing
        Ui.Run(Sub()
                   f = Ui.Game.form1
                   kane = 5000
                   f.Button6.PerformClick()
               End Sub)
        Ui.Until(Function() f.IsDisposed)
        Ui.Run(Sub()
                   Assert.Contains("資金：F$0: 破産しました", Ui.Shown)
                   Assert.Equal("Game Over: F-Villageを終了します", Ui.Shown.Last())
                   Assert.True(f.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub EndMonthTimeUp()
        ' Runs in a fresh folder holding a class.dat of five zero scores. Ending month 12 of year
        ' 5 reports the time-up message and opens frmRank, with the clock at year 6 month 1.
        Dim folder = Ui.Directory()
        IO.File.WriteAllText(IO.Path.Combine(folder, "class.dat"), "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf & "0" & vbCrLf)
        Ui.NewGame(folder)
        Ui.Run(Sub()
                   nen = 5
                   tuki = 12
                   Ui.Game.form1.Button6.PerformClick()
               End Sub)
        Ui.Until(Function() Ui.Game.frmRank.Button1.Visible)
        Ui.Run(Sub()
                   Assert.Contains("Time Up: 5年が経過しました", Ui.Shown)
                   Assert.True(Ui.Game.frmRank.Visible)
                   Assert.True(Ui.Game.frmRank.Button1.Visible)
                   Assert.Equal("6年目 1月", Ui.Game.form1.lblJikan.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub Ranking()
        ' class.dat holds five descending scores. The test computes the score as kane + 46 × 100 +
        ' 1000 + 500000, which here is 9505600. That tops the table, so it is shown in red with a
        ' star, written first, and 1000000 drops off to keep five lines.
        Dim folder = Ui.Directory()
        Dim classDat = IO.Path.Combine(folder, "class.dat")
        IO.File.WriteAllText(classDat, "5000000" & vbCrLf & "4000000" & vbCrLf & "3000000" & vbCrLf & "2000000" & vbCrLf & "1000000" & vbCrLf)
        Ui.NewGame(folder)
        Ui.Run(Sub()
                   kane = 9000000
                   Ui.Game.frmRank.Show()
                   Dim score = 9000000 + 46 * 100 + 1000 + 500000
                   Assert.Equal(score & "pt★", Ui.Game.frmRank.lblRank1.Text)
                   Assert.Equal(Color.Red, Ui.Game.frmRank.lblRank1.ForeColor)
                   Assert.Equal({CStr(score), "5000000", "4000000", "3000000", "2000000"}, IO.File.ReadAllLines(classDat))
                   Ui.Game.frmRank.Close()
                   ' With 0 funds the score is 4600 + 1000 + 500000 = 505600. That is below all
                   ' five scores, so it shows as sixth with lblKengai, and class.dat keeps its
                   ' five lines.
                   kane = 0
                   Ui.Game.frmRank.Show()
                   Assert.True(Ui.Game.frmRank.lblKengai.Visible)
                   Assert.Equal("505600pt★", Ui.Game.frmRank.lblRank6.Text)
                   Assert.Equal(5, IO.File.ReadAllLines(classDat).Length)
                   Assert.Equal("2000000", IO.File.ReadAllLines(classDat)(4))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAndLoad()
        ' Button4 writes map.dat to the current directory, which NewGame set to this folder. That
        ' is why the relative path reads it back, as 214 Shift-JIS lines.
        Dim folder = Ui.Directory()
        Ui.NewGame(folder)
        Ui.Run(Sub()
                   namae = "村の店"
                   kane = 123456
                   nen = 3
                   tuki = 7
                   evecan = 1
                   aikon(2) = 13
                   ninzu(2) = 10
                   baika(1) = 1.5D
                   Smise(1) = 42
                   zengetu(5) = 777
                   Ui.Game.form1.Button4.PerformClick()
                   Assert.Equal(214, IO.File.ReadAllLines("map.dat", Text.Encoding.GetEncoding("shift_jis")).Length)
               End Sub)
        ' A second NewGame resets Module1 in the same folder before Button5 loads. The population
        ' becomes 46 + 10 = 56. The loaded code 13 on tile 2 gives kaishakazu 1 and the kaisha
        ' picture.
        Ui.NewGame(folder)
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   f.Button5.PerformClick()
                   Assert.Equal({"村の店", "村の店"}, {namae, f.GroupBox1.Text})
                   Assert.Equal({123456, 3, 7, 1, 13, 10, 42, 777}, {kane, nen, tuki, evecan, aikon(2), ninzu(2), Smise(1), zengetu(5)})
                   Assert.Equal(1.5D, baika(1))
                   Assert.Equal({"3年目 7月", "総人口：56人"}, {f.lblJikan.Text, f.lbljinkou.Text})
                   Assert.Equal(1, kaishakazu)
                   Assert.Equal(WindowsApplication11.My.Resources.kaisha.GetPixel(0, 0), CType(f.PictureBox2.Image, Bitmap).GetPixel(0, 0))
                   Assert.Equal("セーブ: 読み込みました", Ui.Shown.Last())
               End Sub)
    End Sub
End Class
