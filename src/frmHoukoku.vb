''' <summary>
''' Builds the monthly report when the form loads. It deducts shop upkeep from kane, rolls random
''' fire, robbery and illness events against bousai, tian and eisei, and writes each result into its
''' own moji field. Load calls kasai, goutou and byouki before the report text is assembled, so the
''' lines they set in moji21 to moji27 and their changes to tiles, population, kassei, kane and
''' urimise all show in the same report. The Activated handler then reads tosi and getu once to
''' check for bankruptcy or the end of year five. kasai and byouki end with the same population and
''' kassei recalculation.
''' </summary>
Public Class frmHoukoku
    ''' <summary>
    ''' Each moji field holds one report line ending in vbNewLine, or stays empty when nothing
    ''' happened; Load joins all 29 in number order, so the text order follows the field number, not
    ''' the order in which the fields were set.
    ''' </summary>
    Public moji1 As String = ""
    Public moji2 As String = ""
    Public moji3 As String = ""
    Public moji4 As String = ""
    Public moji5 As String = ""
    Public moji6 As String = ""
    Public moji7 As String = ""
    Public moji8 As String = ""
    Public moji9 As String = ""
    Public moji10 As String = ""
    Public moji11 As String = ""
    Public moji12 As String = ""
    Public moji13 As String = ""
    Public moji14 As String = ""
    Public moji15 As String = ""
    Public moji16 As String = ""
    Public moji17 As String = ""
    Public moji18 As String = ""
    Public moji19 As String = ""
    Public moji20 As String = ""
    Public moji21 As String = ""
    Public moji22 As String = ""
    Public moji23 As String = ""
    Public moji24 As String = ""
    Public moji25 As String = ""
    Public moji26 As String = ""
    Public moji27 As String = ""
    Public moji28 As String = ""
    Public moji29 As String = ""
    ''' <summary>
    ''' Shop number 1 to 5 that goutou reads; Load sets it immediately before each call.
    ''' </summary>
    Public gouten As Integer = 0
    ''' <summary>
    ''' Year and month being reported, one month before nen and tuki; set in Load and read again by
    ''' the Activated handler.
    ''' </summary>
    Public tosi As Integer
    Public getu As Integer
    Private Sub frmHoukoku_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '変数定義

        Dim Skei(5) As Decimal
        Dim Ikei(5) As Decimal
        Dim Zkei(5) As Decimal
        Dim Dkei(5) As Decimal
        Dim Ykei(5) As Decimal

        Dim keihi As Integer
        Dim uriage As Integer
        Dim L As Integer
        Dim misebangou As Integer
        Dim ransuu As Integer
        Dim i As Integer
        Dim hassei As Integer

        Dim ninki As Decimal

        '人気抽出
        ninki = ninkimise(1) + ninkimise(2) + ninkimise(3) + ninkimise(4) + ninkimise(5)
        ' Averages popularity over misekazu, not over all five slots: 40 and 30 with two shops
        ' give 35. Flooring drops any fraction, so 41 and 30 also give 35.
        ninki = (ninki / misekazu)
        ninki = Math.Floor(ninki)

        '維持費関連
        Dim fTotal As Integer = 0
        ' Array slot 0 is never used; shops are 1 to 5.
        For L = 1 To 5
            ' Stock upkeep is count times unit cost times 0.01, floored, for each shop and item.
            ' For example, 3 times 1500 gives 45.
            Skei(L) = (Smise(L) * Stanka) * 0.01
            Skei(L) = Math.Floor(Skei(L))
            Ikei(L) = (Imise(L) * Itanka) * 0.01
            Ikei(L) = Math.Floor(Ikei(L))
            Zkei(L) = (Zmise(L) * Ztanka) * 0.01
            Zkei(L) = Math.Floor(Zkei(L))
            Dkei(L) = (Dmise(L) * Dtanka) * 0.01
            Dkei(L) = Math.Floor(Dkei(L))
            Ykei(L) = (Ymise(L) * Ytanka) * 0.01
            Ykei(L) = Math.Floor(Ykei(L))
            ' fTotal collects the floored per-item costs of all five shops; a slot whose counts
            ' are 0 adds nothing.
            fTotal = fTotal + Skei(L) + Ikei(L) + Zkei(L) + Dkei(L) + Ykei(L)
        Next

        ' 5000 per shop, plus stock upkeep, plus the shops' popularity. For example, 2 shops,
        ' fTotal 45 and popularity 40+30 give 10115.
        keihi = misekazu * 5000 + fTotal + ninkimise(1) + ninkimise(2) + ninkimise(3) + ninkimise(4) + ninkimise(5)

        ' Upkeep is charged before the random events, so a robbery later in this method lowers
        ' kane further from this reduced figure.
        kane = kane - keihi

        ''報告対象の年月
        tosi = nen
        ' The report covers the month before the current one; January wraps to December of the
        ' previous year, so nen 3, tuki 1 gives year 2, month 12.
        getu = tuki - 1
        If getu = 0 Then
            getu = 12
            tosi -= 1
        End If
        '報告の年月
        Me.Text = namae
        Label1.Text = tosi & "年目 " & getu & "月分 月次報告"


        '月次報告処理
        '店舗数・人気

        moji1 = "店舗数：" & misekazu & "店舗" & vbNewLine
        ' ninki is already floored, so the average shows as a whole number.
        moji3 = "平均人気：" & ninki & vbNewLine


        'イベント
        Select Case evhou
            ' Event numbers 1 to 6 each pick a message; any other value, including the 0 set by
            ' the reset at the end, leaves moji4 empty.
            Case 1
                moji4 = "イベント＜福引＞を開催しました" & vbNewLine
            Case 2
                moji4 = "イベント＜特売＞を開催しました" & vbNewLine
            Case 3
                moji4 = "イベント＜コンサート＞を開催しました" & vbNewLine
            Case 4
                moji4 = "イベント＜夜市＞を開催しました" & vbNewLine
            Case 5
                moji4 = "イベント＜花火大会＞を開催しました" & vbNewLine
            Case 6
                moji4 = "イベント＜博覧会＞を開催しました" & vbNewLine
        End Select


        '観光客
        If kankou > 0 Then
            moji5 = "観光客が" & kankou & "人来店しました" & vbNewLine
        End If

        '宣伝処理
        If tvhou(1) = 1 Then
            ' Each flag array is indexed by shop 1 to 5, and the value 1 means that medium ran for
            ' that shop; every shop and medium pair has its own field, moji6 to moji20, so all
            ' fifteen can appear together.
            moji6 = "テレビで本店の宣伝を行いました" & vbNewLine
        End If
        If rdhou(1) = 1 Then
            moji7 = "ラジオで本店の宣伝を行いました" & vbNewLine
        End If
        If dmhou(1) = 1 Then
            moji8 = "チラシで本店の宣伝を行いました" & vbNewLine
        End If
        If tvhou(2) = 1 Then
            moji9 = "テレビで二号店の宣伝を行いました" & vbNewLine
        End If
        If rdhou(2) = 1 Then
            moji10 = "ラジオで二号店の宣伝を行いました" & vbNewLine
        End If
        If dmhou(2) = 1 Then
            moji11 = "チラシで二号店の宣伝を行いました" & vbNewLine
        End If
        If tvhou(3) = 1 Then
            moji12 = "テレビで三号店の宣伝を行いました" & vbNewLine
        End If
        If rdhou(3) = 1 Then
            moji13 = "ラジオで三号店の宣伝を行いました" & vbNewLine
        End If
        If dmhou(3) = 1 Then
            moji14 = "チラシで三号店の宣伝を行いました" & vbNewLine
        End If
        If tvhou(4) = 1 Then
            moji15 = "テレビで四号店の宣伝を行いました" & vbNewLine
        End If
        If rdhou(4) = 1 Then
            moji16 = "ラジオで四号店の宣伝を行いました" & vbNewLine
        End If
        If dmhou(4) = 1 Then
            moji17 = "チラシで四号店の宣伝を行いました" & vbNewLine
        End If
        If tvhou(5) = 1 Then
            moji18 = "テレビで五号店の宣伝を行いました" & vbNewLine
        End If
        If rdhou(5) = 1 Then
            moji19 = "ラジオで五号店の宣伝を行いました" & vbNewLine
        End If
        If dmhou(5) = 1 Then
            moji20 = "チラシで五号店の宣伝を行いました" & vbNewLine
        End If


        '火災関連の処理
        If bousai < 10 Then
            ' rnd.Next(0, 101) returns 0 to 100, so each threshold counts outcomes out of 101.
            ' bousai below 10 fires on 30 of 101 rolls, and each further band of 10 takes 5 away,
            ' so bousai 25 fires below 20. bousai of 50 or more skips the roll, and kasai runs at
            ' most once per report.
            ransuu = rnd.Next(0, 101)
            If ransuu < 30 Then
                Call kasai()
            End If
        ElseIf bousai < 20 Then
            ransuu = rnd.Next(0, 101)
            If ransuu < 25 Then
                Call kasai()
            End If
        ElseIf bousai < 30 Then
            ransuu = rnd.Next(0, 101)
            If ransuu < 20 Then
                Call kasai()
            End If
        ElseIf bousai < 40 Then
            ransuu = rnd.Next(0, 101)
            If ransuu < 15 Then
                Call kasai()
            End If
        ElseIf bousai < 50 Then
            ransuu = rnd.Next(0, 101)
            If ransuu < 10 Then
                Call kasai()
            End If
        End If


        '強盗処理
        For misebangou = 1 To 5
            ' Only shops with tenpo 1 and sales above 0 are rolled; the sales test also keeps
            ' goutou from calling rnd.Next(1, 0), which throws. Each shop rolls separately on the
            ' tian bands, so several can be robbed in one month.
            If tenpo(misebangou) = 1 And urimise(misebangou) > 0 Then
                If tian < 10 Then
                    ransuu = rnd.Next(0, 101)
                    If ransuu < 30 Then
                        ' gouten must be set before the call, since goutou takes no parameter and
                        ' reads it.
                        gouten = misebangou
                        Call goutou()
                    End If
                ElseIf tian < 20 Then
                    ransuu = rnd.Next(0, 101)
                    If ransuu < 25 Then
                        gouten = misebangou
                        Call goutou()
                    End If
                ElseIf tian < 30 Then
                    ransuu = rnd.Next(0, 101)
                    If ransuu < 20 Then
                        gouten = misebangou
                        Call goutou()
                    End If
                ElseIf tian < 40 Then
                    ransuu = rnd.Next(0, 101)
                    If ransuu < 15 Then
                        gouten = misebangou
                        Call goutou()
                    End If
                ElseIf tian < 50 Then
                    ransuu = rnd.Next(0, 101)
                    If ransuu < 10 Then
                        gouten = misebangou
                        Call goutou()
                    End If
                End If
            End If
        Next


        '病気関連処理
        If eisei < 10 Then
            ' Same bands as the fire roll, using eisei; byouki runs at most once.
            hassei = rnd.Next(0, 101)
            If hassei < 30 Then
                Call byouki()
            End If
        ElseIf eisei < 20 Then
            hassei = rnd.Next(0, 101)
            If hassei < 25 Then
                Call byouki()
            End If
        ElseIf eisei < 30 Then
            hassei = rnd.Next(0, 101)
            If hassei < 20 Then
                Call byouki()
            End If
        ElseIf eisei < 40 Then
            hassei = rnd.Next(0, 101)
            If hassei < 15 Then
                Call byouki()
            End If
        ElseIf eisei < 50 Then
            hassei = rnd.Next(0, 101)
            If hassei < 10 Then
                Call byouki()
            End If
        End If


        moji28 = "店舗維持費としてF$" & keihi & "を支払いました" & vbNewLine

        ''各店売上集計
        uriage = urimise(1) + urimise(2) + urimise(3) + urimise(4) + urimise(5)

        ' uriage was summed after the robberies, so the total reported is the sales left after any
        ' theft.
        moji2 = "総売上高：F$" & uriage & vbNewLine

        ' Only adds the warning line; the bankruptcy itself is handled by the Activated handler.
        If kane <= 0 Then
            moji29 = "資金が底をつきました" & vbNewLine
        End If

        TextBox1.Text = moji1 & moji2 & moji3 & moji4 & moji5 & moji6 & moji7 & moji8 & moji9 & moji10 & moji11 & moji12 & moji13 & moji14 & moji15 & moji16 & moji17 & moji18 & moji19 & moji20 & moji21 & moji22 & moji23 & moji24 & moji25 & moji26 & moji27 & moji28 & moji29

        ''資金の表示
        form1.lblkane.Text = "資金：F$" & kane

        'フラグリセット
        For i = 1 To 5
            ' Clears the ad flags and the event number read above so they start at 0 for the next
            ' report; evhou is set to 0 on each pass, with the same end result.
            tvhou(i) = 0
            rdhou(i) = 0
            dmhou(i) = 0
            evhou = 0
        Next

        ''テキストボックス制御
        TextBox1.Enabled = False
        TextBox1.BackColor = TextBox1.BackColor

    End Sub

    Private Sub frmHoukoku_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Detaches itself so the checks below run only on the first activation of this form, not
        ' again when it regains focus after the message boxes.
        RemoveHandler Me.Activated, AddressOf frmHoukoku_Activated

        Dim rc As DialogResult

        ' Bankruptcy: shows the report month on form1, then closes form1 after two messages.
        If kane <= 0 Then
            treO.Stop()
            treT.Start()
            form1.lblJikan.Text = tosi & "年目 " & getu & "月"
            MessageBox.Show("破産しました", "資金：F$" & kane)
            form1.Activate()
            MessageBox.Show("F-Villageを終了します", "Game Over")
            form1.Close()
        End If
        ' Reached when year 6, month 1 begins, that is after the report for year 5, month 12;
        ' requiring kane above 0 keeps this apart from the bankruptcy branch.
        If kane > 0 And nen = 6 And tuki = 1 Then
            treO.Stop()
            treT.Start()
            form1.lblJikan.ForeColor = Color.Blue
            form1.lblJikan.Text = "５年間終了"
            MessageBox.Show("5年が経過しました", "Time Up")
            form1.Activate()

            frmRank.Show()

            rc = MessageBox.Show("このままゲームを続けますか？", "確認", MessageBoxButtons.YesNo)
            ' Yes shows frmRank's Button1 and puts the current year and month back in lblJikan in
            ' place of the end text; No closes form1.
            If rc = System.Windows.Forms.DialogResult.Yes Then
                frmRank.Button1.Visible = True
                form1.lblJikan.Text = nen & "年目 " & tuki & "月"
            Else
                MessageBox.Show("F-Villageを終了します", "Game Clear")
                form1.Close()
            End If
        End If

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

Public Sub kasai()
        Dim bun As Integer

        ' PictureBox0 is added first so that list index n is PictureBox n and matches the aikon
        ' and ninzu index.
        Dim gametan As New List(Of PictureBox) 'コントロールを配列化
        gametan.Add(form1.PictureBox0)
        gametan.Add(form1.PictureBox1)
        gametan.Add(form1.PictureBox2)
        gametan.Add(form1.PictureBox3)
        gametan.Add(form1.PictureBox4)
        gametan.Add(form1.PictureBox5)
        gametan.Add(form1.PictureBox6)
        gametan.Add(form1.PictureBox7)
        gametan.Add(form1.PictureBox8)
        gametan.Add(form1.PictureBox9)
        gametan.Add(form1.PictureBox10)
        gametan.Add(form1.PictureBox11)
        gametan.Add(form1.PictureBox12)
        gametan.Add(form1.PictureBox13)
        gametan.Add(form1.PictureBox14)
        gametan.Add(form1.PictureBox15)
        gametan.Add(form1.PictureBox16)
        gametan.Add(form1.PictureBox17)
        gametan.Add(form1.PictureBox18)
        gametan.Add(form1.PictureBox19)
        gametan.Add(form1.PictureBox20)
        gametan.Add(form1.PictureBox21)
        gametan.Add(form1.PictureBox22)
        gametan.Add(form1.PictureBox23)
        gametan.Add(form1.PictureBox24)
        gametan.Add(form1.PictureBox25)
        gametan.Add(form1.PictureBox26)
        gametan.Add(form1.PictureBox27)
        gametan.Add(form1.PictureBox28)
        gametan.Add(form1.PictureBox29)
        gametan.Add(form1.PictureBox30)
        gametan.Add(form1.PictureBox31)
        gametan.Add(form1.PictureBox32)
        gametan.Add(form1.PictureBox33)
        gametan.Add(form1.PictureBox34)
        gametan.Add(form1.PictureBox35)
        gametan.Add(form1.PictureBox36)

        Dim i As Integer
        ' Next(1, 37) returns 1 to 36, every tile.
        bun = rnd.Next(1, 37) '乱数の取得

        ' Only tile codes 6 to 10 and 12 to 14 burn: the tile gets the sibafu image, its building
        ' count drops by one, its population becomes 0 and aikon becomes 16. Any other code,
        ' including 11 and 16, leaves the tile and moji21 unchanged, so a fire roll can end with
        ' no report line.
        Select Case aikon(bun)
            Case 6
                gametan(bun).Image = My.Resources.sibafu '焼失の画像に変更
                minkakazu -= 1
                ninzu(bun) = 0
                aikon(bun) = 16
                moji21 = "火災が発生し民家が一棟焼失しました" & vbNewLine
            Case 7
                gametan(bun).Image = My.Resources.sibafu
                dantikazu -= 1
                ninzu(bun) = 0
                aikon(bun) = 16
                moji21 = "火災が発生し団地が一棟焼失しました" & vbNewLine
            Case 8
                gametan(bun).Image = My.Resources.sibafu
                gakkokazu -= 1
                ninzu(bun) = 0
                aikon(bun) = 16
                moji21 = "火災が発生し学校が一棟焼失しました" & vbNewLine
            Case 9
                gametan(bun).Image = My.Resources.sibafu
                kobankazu -= 1
                ninzu(bun) = 0
                aikon(bun) = 16
                moji21 = "火災が発生し駐在所が一棟焼失しました" & vbNewLine
            Case 10
                gametan(bun).Image = My.Resources.sibafu
                sinryojokazu -= 1
                ninzu(bun) = 0
                aikon(bun) = 16
                moji21 = "火災が発生し診療所が一棟焼失しました" & vbNewLine
            Case 12
                gametan(bun).Image = My.Resources.sibafu
                kouenkazu -= 1
                ninzu(bun) = 0
                aikon(bun) = 16
                moji21 = "火災が発生し名所が一箇所焼失しました" & vbNewLine
            Case 13
                gametan(bun).Image = My.Resources.sibafu
                kaishakazu -= 1
                ninzu(bun) = 0
                aikon(bun) = 16
                moji21 = "火災が発生し会社が一棟焼失しました" & vbNewLine
            Case 14
                gametan(bun).Image = My.Resources.sibafu
                koujoukazu -= 1
                ninzu(bun) = 0
                aikon(bun) = 16
                moji21 = "火災が発生し工場が一棟焼失しました" & vbNewLine
        End Select
        

        '総人口
        hito = 0
        ' Population is recounted from all 36 tiles, so the burned tile's 0 is included.
        For i = 1 To 36
            hito += ninzu(i)
        Next

        '活性度算出
        Dim L As Integer
        Dim dhito As Decimal
        Dim dninkisamari As Decimal
        Dim dsaigaisamari As Decimal
        Dim dtiansamari As Decimal
        Dim deiseisamari As Decimal

        ' kassei is rebuilt from scratch, and the same formula is repeated in byouki, so a change
        ' here must be made there too. Example: 2 parks, 2 shops and 95 people give 2+0+3;
        ' popularity 40 and 30 gives 4+3; bousai 25, tian 35 and eisei 45 give 2+3+4; the total is
        ' 21.
        kassei = 0
        ' Assigning Nothing to a Decimal sets it to 0.
        dhito = Nothing
        dninkisamari = Nothing
        dsaigaisamari = Nothing
        dtiansamari = Nothing
        deiseisamari = Nothing

        kassei += kouenkazu '公園加算
        If misekazu = 5 Then kassei += 5 '5店加算
        '人口から得られる分
        dhito = hito / 30
        dhito = Math.Floor(dhito)
        kassei += dhito
        '各店の人気から得られる分
        For L = 1 To 5
            ' Each shop's popularity counts in whole tens, so 45 adds 4.
            dninkisamari = ninkimise(L) / 10
            dninkisamari = Math.Floor(dninkisamari)
            kassei += dninkisamari
        Next
        '防災から得られる数値
        dsaigaisamari = bousai / 10
        dsaigaisamari = Math.Floor(dsaigaisamari)
        kassei += dsaigaisamari

        '治安から得られる数値
        dtiansamari = tian / 10
        dtiansamari = Math.Floor(dtiansamari)
        kassei += dtiansamari

        '衛生から得られる数値
        deiseisamari = eisei / 10
        deiseisamari = Math.Floor(deiseisamari)
        kassei += deiseisamari

        '安全・治安・衛生が60以上なら地域活性化加算
        If bousai >= 60 And tian >= 60 And eisei >= 60 Then kassei += 5

        '活性度の上限を１００とする
        If kassei > 100 Then
            kassei = 100
        End If

        form1.lbljinkou.Text = "総人口：" & hito & "人"
        form1.lblkassei.Text = "活性：" & kassei

    End Sub

''' <summary>
''' Steals part of the sales of shop gouten. rnd.Next(1, n) returns 1 to n-1, so with 500 in sales 1
''' to 499 is taken and at least 1 is left; with exactly 1, Next returns 1 and the sales drop to 0.
''' The amount leaves both kane and urimise, and the money label is updated at once.
''' </summary>
Public Sub goutou()

        Dim s1honten As Integer
        Dim s2gouten As Integer
        Dim s3gouten As Integer
        Dim s4gouten As Integer
        Dim s5gouten As Integer
        ' A gouten outside 1 to 5 matches no case and changes nothing.
        Select Case gouten
            Case 1
                s1honten = rnd.Next(1, urimise(1))
                moji22 = "本店に強盗が現われ売上金F$" & s1honten & "が盗まれました" & vbNewLine
                kane = kane - s1honten
                form1.lblkane.Text = "資金：F$" & kane
                urimise(1) = urimise(1) - s1honten
            Case 2
                s2gouten = rnd.Next(1, urimise(2))
                moji23 = "二号店に強盗が現われ売上金F$" & s2gouten & "が盗まれました" & vbNewLine
                kane = kane - s2gouten
                form1.lblkane.Text = "資金：F$" & kane
                urimise(2) = urimise(2) - s2gouten
            Case 3
                s3gouten = rnd.Next(1, urimise(3))
                moji24 = "三号店に強盗が現われ売上金F$" & s3gouten & "が盗まれました" & vbNewLine
                kane = kane - s3gouten
                form1.lblkane.Text = "資金：F$" & kane
                urimise(3) = urimise(3) - s3gouten
            Case 4
                s4gouten = rnd.Next(1, urimise(4))
                moji25 = "四号店に強盗が現われ売上金F$" & s4gouten & "が盗まれました" & vbNewLine
                kane = kane - s4gouten
                form1.lblkane.Text = "資金：F$" & kane
                urimise(4) = urimise(4) - s4gouten
            Case 5
                s5gouten = rnd.Next(1, urimise(5))
                moji26 = "五号店に強盗が現われ売上金F$" & s5gouten & "が盗まれました" & vbNewLine
                kane = kane - s5gouten
                form1.lblkane.Text = "資金：F$" & kane
                urimise(5) = urimise(5) - s5gouten
        End Select
    End Sub

''' <summary>
''' Only tiles holding more than 1 person lose one: tiles of 5, 1 and 0 become 4, 1 and 0, so
''' illness never empties a tile.
''' </summary>
Public Sub byouki()

        Dim ichi As Integer
        For ichi = 1 To 36
            If ninzu(ichi) > 1 Then
                ninzu(ichi) -= 1
            End If
        Next
        ' The message is set even when no tile held more than 1 person.
        moji27 = "病気が流行し人口が減少しています" & vbNewLine

        '総人口
        Dim i As Integer
        hito = 0
        For i = 1 To 36
            hito += ninzu(i)
        Next

        '活性度算出
        Dim dhito As Decimal
        Dim dninkisamari As Decimal
        Dim dsaigaisamari As Decimal
        Dim dtiansamari As Decimal
        Dim deiseisamari As Decimal
        Dim L As Integer

        ' Same kassei formula as in kasai, including the cap of 100; keep both copies in step.
        kassei = 0
        dhito = Nothing
        dninkisamari = Nothing
        dsaigaisamari = Nothing
        dtiansamari = Nothing
        deiseisamari = Nothing

        kassei += kouenkazu '公園加算
        If misekazu = 5 Then kassei += 5 '5店加算
        '人口から得られる分
        dhito = hito / 30
        dhito = Math.Floor(dhito)
        kassei += dhito
        '各店の人気から得られる分
        For L = 1 To 5
            dninkisamari = ninkimise(L) / 10
            dninkisamari = Math.Floor(dninkisamari)
            kassei += dninkisamari
        Next
        '防災から得られる数値
        dsaigaisamari = bousai / 10
        dsaigaisamari = Math.Floor(dsaigaisamari)
        kassei += dsaigaisamari

        '治安から得られる数値
        dtiansamari = tian / 10
        dtiansamari = Math.Floor(dtiansamari)
        kassei += dtiansamari

        '衛生から得られる数値
        deiseisamari = eisei / 10
        deiseisamari = Math.Floor(deiseisamari)
        kassei += deiseisamari

        '安全・治安・衛生が60以上なら地域活性化加算
        If bousai >= 60 And tian >= 60 And eisei >= 60 Then kassei += 5

        '活性度の上限を１００とする
        If kassei > 100 Then
            kassei = 100
        End If
        form1.lbljinkou.Text = "総人口：" & hito & "人"
        form1.lblkassei.Text = "活性：" & kassei


    End Sub


End Class
