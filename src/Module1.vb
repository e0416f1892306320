''' <summary>
''' Holds the game's shared state and the routines that change it for the month end and for the map.
''' getuji.shori is the month-end pass: it moves each open shop's popularity, draws the police,
''' clinic and fire indices from the building counts, totals the population, derives the activity
''' score, calls uriage.utiwake, then advances the calendar and rewrites form1's labels. mapload.map
''' recounts the buildings from aikon and redraws every tile. mapreset and mapMise.misecount each
''' change only the single tile named by picDown. All of them use the same tile index, 1 to 36, into
''' aikon, ninzu and form1's PictureBox controls, with index 0 left for the background.
''' </summary>
Module Module1
    ' The game's shared state, read and written by every form and by save.hozon and rood.yomikomi.
    ' The starting map is the one Form1.Designer.vb draws: the head shop on tile 6, houses, a police
    ' box, a fire station, a clinic and the village office on tile 36, every other tile a lot (16).
    Public aikon() As Integer = {0, 6, 16, 16, 16, 16, 1, 16, 6, 6, 16, 16, 9, 16, 11, 16, 16, 16, 16,
        16, 16, 16, 16, 6, 16, 16, 16, 16, 6, 16, 16, 6, 16, 10, 16, 16, 15}
    ' Residents per tile: each built tile has its kind's number as mapreset gives it, the village
    ' office 10.
    Public ninzu() As Integer = {0, 5, 0, 0, 0, 0, 0, 0, 5, 5, 0, 0, 2, 0, 2, 0, 0, 0, 0,
        0, 0, 0, 0, 5, 0, 0, 0, 0, 5, 0, 0, 5, 0, 2, 0, 0, 10}
    Public namae As String = ""
    Public namaeflg As Integer
    ''' <summary>
    ''' Starting funds; shori clamps this to 999999999 after each month's sales step, so it never
    ''' shows more than nine digits.
    ''' </summary>
    Public kane As Integer = 500000
    ''' <summary>
    ''' After shori, tian, eisei, bousai and kassei each lie in 0 to 100, and hito is the sum of
    ''' ninzu over tiles 1 to 36; soukyaku is only displayed here.
    ''' </summary>
    Public hito, soukyaku, kassei, bousai, tian, eisei, kankou As Integer
    ''' <summary>
    ''' tuki runs 1 to 12; shori rolls 12 over to 1 and raises nen.
    ''' </summary>
    Public nen As Integer = 1
    Public tuki As Integer = 1
    ''' <summary>
    ''' picDown is the tile index that mapreset and misecount build on; btnDown picks the building
    ''' kind, 1 to 9, for mapreset.
    ''' </summary>
    Public picClick, picDown, btnDown As Integer
    Public kukakuhito, kukakumise, Suri, Iuri, Zuri, Duri, Yuri As Integer
    Public ev, evhou, eveninki, evecan As Integer
    ''' <summary>
    ''' mapload.map zeroes and recounts these from aikon; misecount also raises misekazu when it
    ''' places a shop.
    ''' </summary>
    Public misekazu, minkakazu, dantikazu, gakkokazu, kobankazu, sinryojokazu, shouboukazu As Integer
    Public kouenkazu, kaishakazu, koujoukazu, murakazu As Integer
    ' Per shop, slots 1 to 5.
    Public tenpo(5), tv(5), rd(5), dm(5), tvhou(5), rdhou(5), dmhou(5) As Integer
    Public Skazu(5), Ikazu(5), Zkazu(5), Dkazu(5), Ykazu(5) As Integer
    Public Smise(5), Imise(5), Zmise(5), Dmise(5), Ymise(5) As Integer
    ''' <summary>
    ''' ninkimise is a shop's popularity, kept between 0 and 100 by shori; every shop loop runs 1 to
    ''' 5, so slot 0 of these arrays is never read.
    ''' </summary>
    Public urimise(5), zenmise(5), kyakumise(5), ninkimise(5), zengetu(5) As Integer
    ''' <summary>
    ''' Per shop, 0 to 3, this picks how much popularity shori may take away each month; any other
    ''' value leaves popularity without decay. Slot 0 is a placeholder.
    ''' </summary>
    Public urine() As Integer = {0, 1, 1, 1, 1, 1}
    Public baika() As Decimal = {0, 1.2D, 1.2D, 1.2D, 1.2D, 1.2D}
    ' Unit costs of food, clothing, goods, electrical and medicine; frmMise sets them on opening.
    Public Stanka As Decimal = 100
    Public Itanka As Decimal = 200
    Public Ztanka As Decimal = 200
    Public Dtanka As Decimal = 500
    Public Ytanka As Decimal = 300
    ' Invite prices, set by frmyuuti.
    Public minkatati, dantitati, gakkotati, kobantati, sinryojotati, shouboutati As Decimal
    Public kouentati, kaishatati, koujoutati As Decimal
    ' One generator for the whole month end (getuji.shori, uriage, frmHoukoku): generators made in
    ' the same moment share their time-based seed and would draw the same numbers.
    Public rnd As New Random()

    ''' <summary>
    ''' Puts the building of frmyuuti's button btnDown (1 to 9) on tile picDown: code btnDown + 5,
    ''' its image and its residents. The callers raise the building counts.
    ''' </summary>
    Public Sub mapreset()
        ' gazou and juunin are parallel and indexed by btnDown - 1, so btnDown 4 gives code 9, the
        ' koban image and 2 residents, the same code mapload.map draws as a police box; a btnDown
        ' outside 1 to 9 throws an index error.
        Dim gazou() As String = {"minka", "danti", "gakko", "koban", "sinryojo", "shoubou", "kouen", "kaisha", "koujou"}
        Dim juunin() As Integer = {5, 20, 10, 2, 2, 2, 1, 10, 10}
        aikon(picDown) = btnDown + 5
        ninzu(picDown) = juunin(btnDown - 1)
        ' The tile is found by control name, so a PictureBox named "PictureBox" & picDown must sit
        ' directly in form1.Controls; otherwise the lookup gives Nothing and setting Image throws.
        CType(form1.Controls("PictureBox" & picDown), PictureBox).Image = My.Resources.ResourceManager.GetObject(gazou(btnDown - 1))
    End Sub
End Module

Public Class getuji
    ''' <summary>
    ''' Runs one month end in a fixed order: shop popularity first, then the three indices, then
    ''' population, then activity, which reads all of these, then the sales step, and last the funds
    ''' clamp, calendar and labels.
    ''' </summary>
    Public Shared Sub shori()
        Dim kyunjin As Integer
        Dim kyunri As Integer
        Dim kyuninsiki As Integer
        Dim kyumin As Integer
        Dim tianawayama As Integer
        Dim eiseikawayama As Integer
        Dim bousaikawayama As Integer
        Dim jinkoukeisann As Decimal
        Dim ninkikeisann As Decimal
        Dim bousaikeisann As Decimal
        Dim tiankeisann As Decimal
        Dim eiseikeisann As Decimal

        For meicount = 1 To 5
            ' Only open shops are touched, so a closed slot keeps whatever popularity it had.
            If tenpo(meicount) = 1 Then
                ' Each advert flag adds one random boost and is cleared at once, so an advert
                ' counts for a single month; all three may stack, for at most 35 points before the
                ' decay.
                If tv(meicount) = 1 Then
                    kyunjin = rnd.Next(1, 20 + 1)
                    ninkimise(meicount) = ninkimise(meicount) + kyunjin
                    tv(meicount) = 0
                End If
                If rd(meicount) = 1 Then
                    kyunri = rnd.Next(1, 10 + 1)
                    ninkimise(meicount) = ninkimise(meicount) + kyunri
                    rd(meicount) = 0
                End If
                If dm(meicount) = 1 Then
                    kyuninsiki = rnd.Next(1, 5 + 1)
                    ninkimise(meicount) = ninkimise(meicount) + kyuninsiki
                    dm(meicount) = 0
                End If
                ' The decay range widens with urine: 0 takes 0 to 5 points, 3 takes 0 to 20.
                Select Case urine(meicount)
                    Case 0
                        kyumin = rnd.Next(0, 5 + 1)
                        ninkimise(meicount) = ninkimise(meicount) - kyumin
                    Case 1
                        kyumin = rnd.Next(0, 10 + 1)
                        ninkimise(meicount) = ninkimise(meicount) - kyumin
                    Case 2
                        kyumin = rnd.Next(0, 15 + 1)
                        ninkimise(meicount) = ninkimise(meicount) - kyumin
                    Case 3
                        kyumin = rnd.Next(0, 20 + 1)
                        ninkimise(meicount) = ninkimise(meicount) - kyumin
                End Select
                ' The clamp comes after both gains and losses, so a shop at 95 that gains 20 and
                ' loses 3 ends at 100, not 112.
                If ninkimise(meicount) > 100 Then
                    ninkimise(meicount) = 100
                End If
                If ninkimise(meicount) < 0 Then
                    ninkimise(meicount) = 0
                End If
            End If
        Next


        '治安

        tian = 0
        ' Each police box adds an independent draw of 10 to 30. Three boxes drawing 25, 30 and 28
        ' give 83, and four or more can reach the cap of 100; with none the index stays 0. The
        ' clinic and fire blocks below work the same way.
        If kobankazu = 0 Then
        Else
            For tiancount = 1 To kobankazu
                tianawayama = rnd.Next(10, 30 + 1)
                tian = tian + tianawayama
            Next
        End If
        If tian > 100 Then
            tian = 100
        End If

        '衛生

        eisei = 0
        If sinryojokazu = 0 Then
        Else
            For eiseicount = 1 To sinryojokazu
                eiseikawayama = rnd.Next(10, 30 + 1)
                eisei = eisei + eiseikawayama
            Next
        End If
        If eisei > 100 Then
            eisei = 100
        End If

        '防災

        bousai = 0
        If shouboukazu = 0 Then
        Else
            For bousaicount = 1 To shouboukazu
                bousaikawayama = rnd.Next(10, 30 + 1)
                bousai = bousai + bousaikawayama
            Next
        End If
        If bousai > 100 Then
            bousai = 100
        End If
        '総人口
        hito = 0
        ' Tile 0 is the background, so it is left out. On the starting map, six houses at 5, three
        ' buildings at 2 and the office at 10 give 46.
        For ninzucount = 1 To 36
            hito = hito + ninzu(ninzucount)
        Next

        '活性
        kassei = 0
        jinkoukeisann = 0
        ninkikeisann = 0
        bousaikeisann = 0
        tiankeisann = 0
        eiseikeisann = 0
        ' Each park adds one point, and owning all five shops adds 5.
        kassei = kassei + kouenkazu
        If misekazu = 5 Then
            kassei = kassei + 5
        End If

        ' Every part is floored before it is added, so 46 residents give 1 point and a popularity
        ' of 59 gives 5.
        jinkoukeisann = hito / 30
        jinkoukeisann = Math.Floor(jinkoukeisann)
        kassei = kassei + jinkoukeisann
        For tenpocount = 1 To 5
            ninkikeisann = ninkimise(tenpocount) / 10
            ninkikeisann = Math.Floor(ninkikeisann)
            kassei = kassei + ninkikeisann
        Next
        bousaikeisann = bousai / 10
        bousaikeisann = Math.Floor(bousaikeisann)
        kassei = kassei + bousaikeisann
        tiankeisann = tian / 10
        tiankeisann = Math.Floor(tiankeisann)
        kassei = kassei + tiankeisann
        eiseikeisann = eisei / 10
        eiseikeisann = Math.Floor(eiseikeisann)
        kassei = kassei + eiseikeisann

        ' The bonus needs all three indices at 60 or more; one at 59 loses it.
        If bousai >= 60 And tian >= 60 And eisei >= 60 Then
            kassei = kassei + 5
        End If

        If kassei > 100 Then
            kassei = 100
        End If

        ' Called after every index and count above is updated for this month, so it sees the new
        ' values.
        uriage.utiwake()


        '金額999999999超えないように
        If kane > 999999999 Then
            ' The cap is applied after the sales step, so funds that step adds past the limit are
            ' cut back here.
            kane = 999999999
        End If

        '時間経過
        tuki = tuki + 1
        ' Month 12 rolls to month 1 of the next year.
        If tuki = 13 Then
            tuki = 1
            nen = nen + 1
        End If
        ' The labels show values already clamped above.
        form1.lblJikan.Text = nen & "年目 " & tuki & "月"

        form1.lblkane.Text = "資金：F$" & kane
        form1.lbljinkou.Text = "総人口：" & hito & "人"
        form1.lblsoukyaku.Text = "総客数：" & soukyaku & "人"
        form1.lblkassei.Text = "活性：" & kassei
        form1.lblbousai.Text = "防災：" & bousai
        form1.lbltian.Text = "治安：" & tian
        form1.lbleisei.Text = "衛生：" & eisei
    End Sub

End Class

Public Class mapload
    ''' <summary>
    ''' Rebuilds every building count and every tile image from aikon. It only ever sets tenpo slots
    ''' to 1, so a shop slot that is already open stays open even if no tile holds its code.
    ''' </summary>
    Public Shared Sub map()

        '変数や個数を初期化

        Dim lstPicBox As New List(Of PictureBox)
        ' Index n of this list is PictureBox n, so list positions match aikon indices.
        With lstPicBox
            .Add(form1.PictureBox0)
            .Add(form1.PictureBox1)
            .Add(form1.PictureBox2)
            .Add(form1.PictureBox3)
            .Add(form1.PictureBox4)
            .Add(form1.PictureBox5)
            .Add(form1.PictureBox6)
            .Add(form1.PictureBox7)
            .Add(form1.PictureBox8)
            .Add(form1.PictureBox9)
            .Add(form1.PictureBox10)
            .Add(form1.PictureBox11)
            .Add(form1.PictureBox12)
            .Add(form1.PictureBox13)
            .Add(form1.PictureBox14)
            .Add(form1.PictureBox15)
            .Add(form1.PictureBox16)
            .Add(form1.PictureBox17)
            .Add(form1.PictureBox18)
            .Add(form1.PictureBox19)
            .Add(form1.PictureBox20)
            .Add(form1.PictureBox21)
            .Add(form1.PictureBox22)
            .Add(form1.PictureBox23)
            .Add(form1.PictureBox24)
            .Add(form1.PictureBox25)
            .Add(form1.PictureBox26)
            .Add(form1.PictureBox27)
            .Add(form1.PictureBox28)
            .Add(form1.PictureBox29)
            .Add(form1.PictureBox30)
            .Add(form1.PictureBox31)
            .Add(form1.PictureBox32)
            .Add(form1.PictureBox33)
            .Add(form1.PictureBox34)
            .Add(form1.PictureBox35)
            .Add(form1.PictureBox36)
        End With

        ' Counts start from zero so that repeated calls don't add up; misekazu counts tiles, so
        ' two tiles with the same shop code count twice.
        misekazu = 0
        minkakazu = 0
        dantikazu = 0
        gakkokazu = 0
        kobankazu = 0
        sinryojokazu = 0
        shouboukazu = 0
        kouenkazu = 0
        kaishakazu = 0
        koujoukazu = 0
        murakazu = 0

        Dim idx As Integer
        ' Starts at 1, which skips the background PictureBox0.
        For idx = 1 To lstPicBox.Count - 1
            ' Mono would otherwise draw tiles 7 to 36 under the background PictureBox0.
            lstPicBox(idx).BringToFront()
            ' Codes 1 to 5 are shops 1 to 5, all drawn with the same image and each setting its
            ' own tenpo slot.
            If aikon(idx) = 1 Then

                '1号店

                lstPicBox(idx).Image = My.Resources.jiten
                misekazu = misekazu + 1
                tenpo(1) = 1
            End If
            If aikon(idx) = 2 Then

                '2号店
                lstPicBox(idx).Image = My.Resources.jiten
                misekazu = misekazu + 1
                tenpo(2) = 1
            End If
            If aikon(idx) = 3 Then

                '3号店
                lstPicBox(idx).Image = My.Resources.jiten
                misekazu = misekazu + 1
                tenpo(3) = 1
            End If
            If aikon(idx) = 4 Then

                '4号店
                lstPicBox(idx).Image = My.Resources.jiten
                misekazu = misekazu + 1
                tenpo(4) = 1
            End If
            If aikon(idx) = 5 Then

                '5号店
                lstPicBox(idx).Image = My.Resources.jiten
                misekazu = misekazu + 1
                tenpo(5) = 1
            End If
            If aikon(idx) = 6 Then

                'ミンカ

                lstPicBox(idx).Image = My.Resources.minka
                minkakazu = minkakazu + 1
            End If

            If aikon(idx) = 7 Then

                ' 団地

                lstPicBox(idx).Image = My.Resources.danti
                dantikazu = dantikazu + 1

            End If
            If aikon(idx) = 8 Then

                '学校
                lstPicBox(idx).Image = My.Resources.gakko
                gakkokazu = gakkokazu + 1

            End If
            If aikon(idx) = 9 Then

                '交番
                lstPicBox(idx).Image = My.Resources.koban
                kobankazu = kobankazu + 1

            End If
            If aikon(idx) = 10 Then
                '医療所
                lstPicBox(idx).Image = My.Resources.sinryojo
                sinryojokazu = sinryojokazu + 1

            End If
            If aikon(idx) = 11 Then

                '消防署
                lstPicBox(idx).Image = My.Resources.shoubou
                shouboukazu = shouboukazu + 1

            End If
            If aikon(idx) = 12 Then

                '公園
                lstPicBox(idx).Image = My.Resources.kouen
                kouenkazu = kouenkazu + 1

            End If
            If aikon(idx) = 13 Then

                '会社
                lstPicBox(idx).Image = My.Resources.kaisha
                kaishakazu = kaishakazu + 1

            End If
            If aikon(idx) = 14 Then

                '工場
                lstPicBox(idx).Image = My.Resources.koujou
                koujoukazu = koujoukazu + 1

            End If
            If aikon(idx) = 15 Then

                '役場
                lstPicBox(idx).Image = My.Resources.yakuba
                murakazu = murakazu + 1

            End If
            ' Code 16 is an empty lot; a code outside 1 to 16 matches no branch and leaves the
            ' tile's image as it was.
            If aikon(idx) = 16 Then
                lstPicBox(idx).Image = My.Resources.sibafu

            End If
        Next idx

        form1.baffa()

    End Sub
End Class

Public Class mapMise

    ''' <summary>
    ''' Places the next shop on tile picDown, using the lowest free slot from 2 to 5.
    ''' </summary>
    Public Shared Sub misecount()
        Dim misebangou As Integer = 0
        Dim lstPicBox As New List(Of PictureBox)
        With lstPicBox
            .Add(form1.PictureBox0)
            .Add(form1.PictureBox1)
            .Add(form1.PictureBox2)
            .Add(form1.PictureBox3)
            .Add(form1.PictureBox4)
            .Add(form1.PictureBox5)
            .Add(form1.PictureBox6)
            .Add(form1.PictureBox7)
            .Add(form1.PictureBox8)
            .Add(form1.PictureBox9)
            .Add(form1.PictureBox10)
            .Add(form1.PictureBox11)
            .Add(form1.PictureBox12)
            .Add(form1.PictureBox13)
            .Add(form1.PictureBox14)
            .Add(form1.PictureBox15)
            .Add(form1.PictureBox16)
            .Add(form1.PictureBox17)
            .Add(form1.PictureBox18)
            .Add(form1.PictureBox19)
            .Add(form1.PictureBox20)
            .Add(form1.PictureBox21)
            .Add(form1.PictureBox22)
            .Add(form1.PictureBox23)
            .Add(form1.PictureBox24)
            .Add(form1.PictureBox25)
            .Add(form1.PictureBox26)
            .Add(form1.PictureBox27)
            .Add(form1.PictureBox28)
            .Add(form1.PictureBox29)
            .Add(form1.PictureBox30)
            .Add(form1.PictureBox31)
            .Add(form1.PictureBox32)
            .Add(form1.PictureBox33)
            .Add(form1.PictureBox34)
            .Add(form1.PictureBox35)
            .Add(form1.PictureBox36)
        End With

        ' Slot 1 is never searched. With tenpo {_, 1, 1, 0, 0, 0} the first free slot is 3, so
        ' shop 3 is placed. When slots 2 to 5 are all open, misebangou stays 0, no case matches
        ' and nothing changes.
        For idx = 2 To 5
            If tenpo(idx) = 0 Then
                misebangou = idx
                Exit For
            End If
        Next

        Select Case misebangou
            Case 2

                '2号店登場

                For idx = 0 To lstPicBox.Count - 1
                    If picDown = idx Then
                        lstPicBox(idx).Image = My.Resources.jiten
                        aikon(idx) = 2
                        tenpo(2) = 1
                        misekazu = misekazu + 1
                        ' The message box blocks until it is closed, so the buttons are disabled
                        ' and baffa runs only after that; ninzu of the tile is left as it was.
                        MessageBox.Show("二号店が建ちました", "店舗")
                        form1.Button1.Enabled = False
                        form1.Button2.Enabled = False
                        form1.baffa()
                    End If
                Next

            Case 3

                '3号店登場

                For idx = 0 To lstPicBox.Count - 1
                    If picDown = idx Then
                        lstPicBox(idx).Image = My.Resources.jiten
                        aikon(idx) = 3
                        tenpo(3) = 1
                        misekazu = misekazu + 1
                        MessageBox.Show("三号店が建ちました", "店舗")
                        form1.Button1.Enabled = False
                        form1.Button2.Enabled = False
                        form1.baffa()
                    End If
                Next

            ' Cases 2 to 5 differ only in the slot number and the message text.
            Case 4

                '4号店登場
                For idx = 0 To lstPicBox.Count - 1
                    If picDown = idx Then
                        lstPicBox(idx).Image = My.Resources.jiten
                        aikon(idx) = 4
                        tenpo(4) = 1
                        misekazu = misekazu + 1
                        MessageBox.Show("四号店が建ちました", "店舗")
                        form1.Button1.Enabled = False
                        form1.Button2.Enabled = False
                        form1.baffa()
                    End If
                Next

            Case 5

                '5号店登場
                For idx = 0 To lstPicBox.Count - 1
                    If picDown = idx Then
                        lstPicBox(idx).Image = My.Resources.jiten
                        aikon(idx) = 5
                        tenpo(5) = 1
                        misekazu = misekazu + 1
                        MessageBox.Show("五号店が建ちました", "店舗")
                        form1.Button1.Enabled = False
                        form1.Button2.Enabled = False
                        form1.baffa()
                    End If
                Next

        End Select

    End Sub
End Class
