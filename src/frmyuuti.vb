''' <summary>
''' Runs a purchase dialog for nine building types, using shared game state held outside this class.
''' On load it disables form1, resets nine base prices and discounts each by 5% for every factory
''' already built (koujoukazu), then shows the prices on Button1 to Button9. A purchase click checks
''' the price against kane, asks for confirmation, records the choice in btnDown, calls mapreset,
''' raises the matching count, deducts the price and closes the form. Every close, whether after a
''' purchase or through Button10, runs FormClosed, which recomputes population and kassei on form1
''' and re-enables it.
''' </summary>
Public Class frmyuuti

    Private Sub frmyuuti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' form1 stays disabled while this form is open, and only FormClosed sets it back to True,
        ' so every way out of this form must close it.
        form1.Enabled = False

        ' Prices are reset to base values on each load, so the discount below is worked out from
        ' scratch and does not build up across openings.
        minkatati = 5000
        dantitati = 25000
        gakkotati = 150000
        kobantati = 25000
        sinryojotati = 50000
        shouboutati = 35000
        kouentati = 15000
        kaishatati = 50000
        koujoutati = 100000

        Dim dantiSage, gakkoSage, kaishaSage, kobanSage, kouenSage, koujouSage, minkaSage, shoubouSage, sinryojoSage As Decimal

        ' Each pass takes 5% off every price and floors the result, so the discount compounds with
        ' rounding. With koujoukazu = 2, minkatati goes 5000 to 4750, then to 4512.5, which floors
        ' to 4512. When koujoukazu is 0 or less, the loop body never runs and the base prices
        ' stand.
        For n = 1 To koujoukazu
            minkaSage = minkatati * 0.05
            minkatati = minkatati - minkaSage
            minkatati = Math.Floor(minkatati)


            'dantitatiの0.05倍をdantitatiから引く
            'その小数点を削る
            dantiSage = dantitati * 0.05
            dantitati = dantitati - dantiSage
            dantitati = Math.Floor(dantitati)

            gakkoSage = gakkotati * 0.05
            gakkotati = gakkotati - gakkoSage
            gakkotati = Math.Floor(gakkotati)

            kobanSage = kobantati * 0.05
            kobantati = kobantati - kobanSage
            kobantati = Math.Floor(kobantati)

            sinryojoSage = sinryojotati * 0.05
            sinryojotati = sinryojotati - sinryojoSage
            sinryojotati = Math.Floor(sinryojotati)

            shoubouSage = shouboutati * 0.05
            shouboutati = shouboutati - shoubouSage
            shouboutati = Math.Floor(shouboutati)

            'kouentatiの0.05倍をkouentatiから引く
            'その小数点を削る
            kouenSage = kouentati * 0.05
            kouentati = kouentati - kouenSage
            kouentati = Math.Floor(kouentati)

            kaishaSage = kaishatati * 0.05
            kaishatati = kaishatati - kaishaSage
            kaishatati = Math.Floor(kaishatati)

            koujouSage = koujoutati * 0.05
            koujoutati = koujoutati - koujouSage
            koujoutati = Math.Floor(koujoutati)
        Next

        ' The captions show the same discounted values that the click handlers later compare with
        ' kane and deduct.
        Button1.Text = "民家（F$" & minkatati & ")"
        Button2.Text = "団地（F$" & dantitati & ")"
        Button3.Text = "学校（F$" & gakkotati & ")"
        Button4.Text = "駐在所（F$" & kobantati & ")"
        Button5.Text = "診療所（F$" & sinryojotati & ")"
        Button6.Text = "消防屯所（F$" & shouboutati & ")"
        Button7.Text = "名所（F$" & kouentati & ")"
        Button8.Text = "会社（F$" & kaishatati & ")"
        Button9.Text = "工場（F$" & koujoutati & ")"

    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Closing without buying still goes through FormClosed, which restores form1.
        Me.Close()
    End Sub

    Private Sub frmyuuti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' hito is rebuilt from zero as the sum of ninzu(1) through ninzu(36), then shown on form1.
        hito = 0

        For n = 1 To 36
            hito = hito + ninzu(n)

        Next
        form1.lbljinkou.Text = "総人口：" & hito & "人"
        ' kassei is rebuilt from zero on each close as a sum of bonuses: kouenkazu, plus 5 when
        ' misekazu is exactly 5, floor(hito/30), floor(ninkimise(n)/10) for n = 1 to 5, the floor
        ' of each of bousai, tian and eisei divided by 10, and 5 more when all three are at least
        ' 60.
        kassei = 0

        Dim minin As Decimal = 0
        Dim bousaisei As Decimal = 0
        Dim tiansei As Decimal = 0
        Dim eiseisei As Decimal = 0
        Dim ninkisei As Decimal = 0


        kassei = kassei + kouenkazu


        If misekazu = 5 Then
            kassei = kassei + 5
        End If

        ' One point is added per full 30 people: hito = 95 gives 95/30 = 3.17, which floors to 3.
        minin = hito / 30
        minin = Math.Floor(minin)
        kassei = kassei + minin


        For n = 1 To 5
            ninkisei = ninkimise(n) / 10
            ninkisei = Math.Floor(ninkisei)
            kassei = kassei + ninkisei
        Next

        bousaisei = bousai / 10
        bousaisei = Math.Floor(bousaisei)
        kassei = kassei + bousaisei
        tiansei = tian / 10
        tiansei = Math.Floor(tiansei)
        kassei = kassei + tiansei

        eiseisei = eisei / 10
        eiseisei = Math.Floor(eiseisei)
        kassei = kassei + eiseisei

        ' And evaluates all three comparisons, and the bonus needs every value at 60 or more. For
        ' example, bousai 60, tian 75 and eisei 59 adds nothing.
        If bousai >= 60 And tian >= 60 And eisei >= 60 Then
            kassei = kassei + 5
        End If

        ' Only an upper cap of 100 is applied; no lower bound is set here.
        If kassei > 100 Then
            kassei = 100
        End If

        form1.lblkassei.Text = "活性：" & kassei & ""
        ' form1 is re-enabled before baffa and mousclk are called, and picDown and picClick are
        ' zeroed between those two calls.
        form1.Enabled = True

        form1.baffa()
        picDown = 0
        picClick = 0
        form1.mousclk()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A price equal to kane is allowed, and only a strictly larger price is refused. Button2
        ' to Button9 follow the same shape, each with its own price, count and btnDown value.
        If minkatati > kane Then
            MessageBox.Show("資金が足りません", "誘致")

        Else
            Dim kotae As DialogResult
            kotae = MessageBox.Show("経費がF$" & minkatati & "かかります" & vbCrLf & "民家を誘致しますか？", "確認", MessageBoxButtons.YesNo)

            If kotae = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("民家が建ちました", "誘致")
                ' btnDown records which of the nine buttons was used, as 1 to 9 matching the
                ' button number, before mapreset runs.
                btnDown = 1
                mapreset()
                minkakazu = minkakazu + 1
                kane = kane - minkatati
                form1.lblkane.Text = "資金：F$" & kane
                ' Closing here triggers FormClosed, so the stats on form1 are refreshed after the
                ' count and funds change. Choosing No leaves the form open.
                Me.Close()
            End If

        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If dantitati > kane Then
            MessageBox.Show("資金が足りません", "誘致")
        Else
            Dim kotae As DialogResult
            kotae = MessageBox.Show("経費がF$" & dantitati & "かかります" & vbCrLf & "団地を誘致しますか？", "確認", MessageBoxButtons.YesNo)

            If kotae = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("団地が建ちました", "誘致")
                btnDown = 2
                mapreset()
                dantikazu = dantikazu + 1
                kane = kane - dantitati
                form1.lblkane.Text = "資金：F$" & kane
                Me.Close()
            End If

        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Schools are capped at three. The count is checked before funds, so at the cap the funds
        ' message never appears.
        If gakkokazu < 3 Then
            If gakkotati > kane Then
                MessageBox.Show("資金が足りません", "誘致")
            Else

                Dim kotae As DialogResult
                kotae = MessageBox.Show("経費がF$" & gakkotati & "かかります" & vbCrLf & "学校を誘致しますか？", "確認", MessageBoxButtons.YesNo)

                If kotae = Windows.Forms.DialogResult.Yes Then
                    MessageBox.Show("学校が建ちました", "誘致")
                    btnDown = 3
                    mapreset()
                    gakkokazu = gakkokazu + 1
                    kane = kane - gakkotati
                    form1.lblkane.Text = "資金：F$" & kane
                    Me.Close()
                End If
            End If

        Else
            MessageBox.Show("学校の誘致は３つまでです", "誘致")

        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If kobantati > kane Then
            MessageBox.Show("資金が足りません", "誘致")
        Else
            Dim kotae As DialogResult
            kotae = MessageBox.Show("経費がF$" & kobantati & "かかります" & vbCrLf & "駐在所を誘致しますか？", "確認", MessageBoxButtons.YesNo)

            If kotae = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("駐在所が建ちました", "誘致")
                btnDown = 4
                mapreset()
                kobankazu = kobankazu + 1
                kane = kane - kobantati
                form1.lblkane.Text = "資金：F$" & kane
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If sinryojotati > kane Then
            MessageBox.Show("資金が足りません", "誘致")
        Else
            Dim kotae As DialogResult
            kotae = MessageBox.Show("経費がF$" & sinryojotati & "かかります" & vbCrLf & "診療所を誘致しますか？", "確認", MessageBoxButtons.YesNo)

            If kotae = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("診療所が建ちました", "誘致")
                btnDown = 5
                mapreset()
                sinryojokazu = sinryojokazu + 1
                kane = kane - sinryojotati
                form1.lblkane.Text = "資金：F$" & kane
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If shouboutati > kane Then
            MessageBox.Show("資金が足りません", "誘致")
        Else
            Dim kotae As DialogResult
            kotae = MessageBox.Show("経費がF$" & shouboutati & "かかります" & vbCrLf & "消防屯所を誘致しますか？", "確認", MessageBoxButtons.YesNo)

            If kotae = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("消防屯所が建ちました", "誘致")
                btnDown = 6
                mapreset()
                shouboukazu = shouboukazu + 1
                kane = kane - shouboutati
                form1.lblkane.Text = "資金：F$" & kane
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If kouentati > kane Then
            MessageBox.Show("資金が足りません", "誘致")
        Else
            Dim kotae As DialogResult
            kotae = MessageBox.Show("経費がF$" & kouentati & "かかります" & vbCrLf & "名所を誘致しますか？", "確認", MessageBoxButtons.YesNo)

            If kotae = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("名所が建ちました", "誘致")
                btnDown = 7
                mapreset()
                ' kouenkazu feeds kassei directly, one point per unit, when FormClosed runs after
                ' the close below.
                kouenkazu = kouenkazu + 1
                kane = kane - kouentati
                form1.lblkane.Text = "資金：F$" & kane
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If kaishatati > kane Then
            MessageBox.Show("資金が足りません", "誘致")
        Else
            Dim kotae As DialogResult
            kotae = MessageBox.Show("経費がF$" & kaishatati & "かかります" & vbCrLf & "会社を誘致しますか？", "確認", MessageBoxButtons.YesNo)

            If kotae = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("会社が建ちました", "誘致")
                btnDown = 8
                mapreset()
                kaishakazu = kaishakazu + 1
                kane = kane - kaishatati
                form1.lblkane.Text = "資金：F$" & kane
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If koujoutati > kane Then
            MessageBox.Show("資金が足りません", "誘致")
        Else
            Dim kotae As DialogResult
            kotae = MessageBox.Show("経費がF$" & koujoutati & "かかります" & vbCrLf & "工場を誘致しますか？", "確認", MessageBoxButtons.YesNo)

            If kotae = Windows.Forms.DialogResult.Yes Then
                MessageBox.Show("工場が建ちました", "誘致")
                btnDown = 9
                mapreset()
                ' Raising koujoukazu adds one more pass to the discount loop in Load, so every
                ' price is lower the next time this form opens.
                koujoukazu = koujoukazu + 1
                kane = kane - koujoutati
                form1.lblkane.Text = "資金：F$" & kane
                Me.Close()
            End If
        End If
    End Sub

End Class
