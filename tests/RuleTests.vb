Imports System.Reflection

''' <summary>
''' The rules the jobs rest on, where a fault would show: the activity formula, the visitors and
''' stock of uriage, the discounts and the negotiation bands.
''' </summary>
Public Class RuleTests

    ''' <summary>
    ''' kasseiOnClose opens frmyuuti on tile 2 and closes it with Button10, then returns kassei as
    ''' recomputed along that path. Only ninzu(1) counts because the array is cleared first.
    ''' </summary>
    <Fact>
    Public Sub ActivityFormulaAndCap()
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   Dim kasseiOnClose = Function() As Integer
                                           Ui.Click(f.PictureBox2)
                                           f.Button1.PerformClick()
                                           Ui.Game.frmyuuti.Button10.PerformClick()
                                           Return kassei
                                       End Function
                   Array.Clear(ninzu, 0, ninzu.Length)
                   ninzu(1) = 95
                   kouenkazu = 2
                   misekazu = 5
                   ninkimise(1) = 40
                   ninkimise(2) = 30
                   ninkimise(3) = 25
                   bousai = 45
                   tian = 60
                   eisei = 62
                   ' The expected sum is 35. Raising bousai from 45 to 60 changes one term from 4
                   ' to 6 and adds a term of 5, for 42, which the label also shows.
                   Assert.Equal(2 + 5 + 3 + 9 + 4 + 6 + 6, kasseiOnClose())
                   bousai = 60
                   Assert.Equal(2 + 5 + 3 + 9 + 6 + 6 + 6 + 5, kasseiOnClose())
                   Assert.Equal("活性：42", f.lblkassei.Text)
                   ' Ninety parks push the sum past the cap, so kassei is clamped to 100.
                   kouenkazu = 90
                   Assert.Equal(100, kasseiOnClose())
               End Sub)
    End Sub

    ''' <summary>
    ''' With no stock, an event popularity of 101 and ten hito, the shop gets 77 visitors, the event
    ''' ends (ev goes to 0) and nothing is sold.
    ''' </summary>
    <Fact>
    Public Sub VisitorShareAndStockLimits()
        Ui.NewGame()
        Ui.Run(Sub()
                   kassei = 0
                   ev = 1
                   eveninki = 101
                   hito = 10
                   ninkimise(1) = 70
                   uriage.utiwake()
                   Assert.Equal({77, 70, 77, 0, 0}, {kyakumise(1), kankou, soukyaku, ev, urimise(1)})

                   ' With 120 interested visitors but only 2 in stock, exactly 2 are sold for 240.
                   ' zenmise(1) is that takings minus zengetu(1), 240 − 100 = 140, and the funds
                   ' become 500240.
                   hito = 0
                   ninkimise(1) = 120
                   Smise(1) = 2
                   zengetu(1) = 100
                   uriage.utiwake()
                   Assert.Equal({2, 0, 1, 240, 140, 500240}, {Skazu(1), Smise(1), kyakumise(1), urimise(1), zenmise(1), kane})
               End Sub)
    End Sub

    ''' <summary>
    ''' Two factories and two companies lower the prices: a house from 5000 to 4512, S stock from
    ''' 100 to 90, and with three factories a branch from 200000 to 171475.
    ''' </summary>
    <Fact>
    Public Sub FactoryAndCompanyDiscounts()
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   koujoukazu = 2
                   kaishakazu = 2
                   Ui.Click(f.PictureBox2)
                   f.Button1.PerformClick()
                   Assert.Equal({"民家（F$4512)", "学校（F$135375)"}, {Ui.Game.frmyuuti.Button1.Text, Ui.Game.frmyuuti.Button3.Text})
                   Ui.Game.frmyuuti.Button10.PerformClick()
                   Ui.Click(f.PictureBox6)
                   Assert.Equal({"(@F$90) ×", "(@F$451) ×"}, {Ui.Game.frmMise.lblStanka.Text, Ui.Game.frmMise.lblDtanka.Text})
                   koujoukazu = 3
                   ' The queued No declines the build, so tile 2 keeps 16 and the funds stay
                   ' 500000.
                   Ui.Answers.Enqueue(DialogResult.No)
                   Ui.Click(f.PictureBox2)
                   f.Button2.PerformClick()
                   Assert.Equal("確認: 経費がF$171475かかります" & vbCrLf & "新店舗を建設しますか？", Ui.Shown.Last())
                   Assert.Equal({16, 500000}, {aikon(2), kane})
               End Sub)
    End Sub

    <Fact>
    Public Sub NegotiationBands()
        Ui.NewGame()
        Ui.Run(Sub()
                   Dim f = Ui.Game.form1
                   Dim offer = Sub(tile As PictureBox, price As String)
                                   Ui.Click(tile)
                                   f.Button3.PerformClick()
                                   Ui.Game.frmTati.TextBox1.Text = price
                                   Ui.Game.frmTati.Button1.PerformClick()
                               End Sub
                   ' An offer of 29500 on the first house fails at the starting popularity, yet
                   ' succeeds once ninkimise(1) is 10. So the acceptance band depends on the
                   ' shop's popularity.
                   offer(f.PictureBox1, "29500")
                   Assert.Equal("立退き交渉: 交渉は失敗しました", Ui.Shown.Last())
                   ninkimise(1) = 10
                   offer(f.PictureBox1, "29500")
                   Assert.Equal("立退き交渉: 交渉は成立し、民家は立退きました", Ui.Shown.Last())

                   Ui.Click(f.PictureBox8)
                   f.Button3.PerformClick()
                   ' Raises OnKeyPress directly and reports whether the text box let the character
                   ' through. Digits and Backspace pass, while letters and minus are rejected.
                   Dim typed = Function(c As Char)
                                   Dim e As New KeyPressEventArgs(c)
                                   GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ui.Game.frmTati.TextBox1, {e})
                                   Return Not e.Handled
                               End Function
                   Assert.Equal({True, True, False, False}, {typed("7"c), typed(ControlChars.Back), typed("a"c), typed("-"c)})
               End Sub)
    End Sub
End Class
