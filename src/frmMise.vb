''' <summary>
''' Shows one store's figures and lets the player stock five kinds of goods, buy advertising, set a
''' sale multiplier and sell a branch store. Load reads the store number from the shared picClick.
''' It fills the labels from shared per-store arrays indexed by misenum. The click handlers then
''' change those arrays and the shared funds kane, refreshing form1's money label each time. Unit
''' prices are rebuilt on every load, and the store-sale handler reuses them. Closing the form
''' always calls form1.mousclk.
''' </summary>
Public Class frmMise
    ''' <summary>
    ''' Store index 1 to 5, copied from picClick in Load and used for every per-store array access;
    ''' if picClick is outside 1 to 5 it stays 0.
    ''' </summary>
    Public misenum As Integer
    ''' <summary>
    ''' Overwritten with the computed offer in btnMiseuri_Click before it is shown, so the initial
    ''' value never reaches the dialog.
    ''' </summary>
    Public baikyaku As Integer = 30000
    ''' <summary>
    ''' Per-category stock refund values (half the current unit price times units held, floored),
    ''' summed into the store's sale price.
    ''' </summary>
    Public Smodosi As Decimal
    Public Imodosi As Decimal
    Public Zmodosi As Decimal
    Public Dmodosi As Decimal
    Public Ymodosi As Decimal
    ''' <summary>
    ''' Store name used in the sale dialogs; set only for stores 2 to 5.
    ''' </summary>
    Public ten As String
    Private Sub frmMise_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Store 1 is the main store and 2 to 5 are branches; the captions and misenum follow
        ' picClick.
        Select Case picClick
            Case 1
                misenum = 1
                GroupBox1.Text = "本店"
                GroupBox2.Text = "在庫（本店）"
                GroupBox3.Text = "販売促進（本店）"

            Case 2
                misenum = 2
                GroupBox1.Text = "二号店"
                GroupBox2.Text = "在庫（二号店）"
                GroupBox3.Text = "販売促進（二号店）"

            Case 3
                misenum = 3
                GroupBox1.Text = "三号店"
                GroupBox2.Text = "在庫（三号店）"
                GroupBox3.Text = "販売促進（三号店）"
            Case 4
                misenum = 4
                GroupBox1.Text = "四号店"
                GroupBox2.Text = "在庫（四号店）"
                GroupBox3.Text = "販売促進（四号店）"

            Case 5
                misenum = 5
                GroupBox1.Text = "五号店"
                GroupBox2.Text = "在庫（五号店）"
                GroupBox3.Text = "販売促進（五号店）"

        End Select
        Me.Text = namae

        '' ''テストよう
        Stanka = 100
        ' Prices restart from these base values on every load, so the decay below does not
        ' compound across repeated openings of the form.
        Itanka = 200
        Ztanka = 200
        Dtanka = 500
        Ytanka = 300


        ' Each of the kaishakazu passes cuts every price by 5% and floors it, for example Dtanka
        ' 500 becomes 475, then 451.25 floored to 451; with kaishakazu 0 the base prices stand.
        For i As Integer = 1 To kaishakazu
            Dim Ssage As Decimal = Stanka * 0.05
            Stanka -= Ssage
            Stanka = Math.Floor(Stanka)
            Dim Isage As Decimal = Itanka * 0.05
            Itanka -= Isage
            Itanka = Math.Floor(Itanka)
            Dim Zsage As Decimal = Ztanka * 0.05
            Ztanka -= Zsage
            Ztanka = Math.Floor(Ztanka)
            Dim Dsage As Decimal = Dtanka * 0.05
            Dtanka -= Dsage
            Dtanka = Math.Floor(Dtanka)
            Dim Ysage As Decimal = Ytanka * 0.05
            Ytanka -= Ysage
            Ytanka = Math.Floor(Ytanka)
        Next

        ' Each advert button is enabled only while its flag is 0; the click handlers set the flag
        ' to 1, so an advert can be bought once until selling the store clears it. ev is a single
        ' shared flag, not per store.
        If tv(misenum) = 0 Then
            btnTv.Enabled = True
        Else
            btnTv.Enabled = False
        End If
        If rd(misenum) = 0 Then
            btnRd.Enabled = True
        Else
            btnRd.Enabled = False
        End If
        If dm(misenum) = 0 Then
            btnDm.Enabled = True
        Else
            btnDm.Enabled = False
        End If
        If ev = 0 Then
            btnEve.Enabled = True
        Else
            btnEve.Enabled = False
        End If
        ' The main store cannot be sold, and events can only be started from the main store
        ' because branches hide the event button.
        If picClick = 1 Then
            btnMiseuri.Enabled = False
        Else
            btnEve.Visible = False
        End If

        ' Popularity is clamped to 0 to 100 and written back into the shared array before it is
        ' displayed.
        If ninkimise(misenum) > 100 Then
            ninkimise(misenum) = 100
        End If

        If ninkimise(misenum) < 0 Then
            ninkimise(misenum) = 0
        End If

        lbluriage.Text = "売上高：F$" & urimise(misenum)
        lblkyaku.Text = "客数： " & kyakumise(misenum)
        lblninki.Text = "人気： " & ninkimise(misenum)
        lblSzaiko.Text = "食品： " & Smise(misenum)
        lblIzaiko.Text = "衣類： " & Imise(misenum)
        lblZzaiko.Text = "雑貨： " & Zmise(misenum)
        lblDzaiko.Text = "電機： " & Dmise(misenum)
        lblYzaiko.Text = "薬品： " & Ymise(misenum)

        lblStanka.Text = "(@F$" & Stanka & ") ×"
        lblItanka.Text = "(@F$" & Itanka & ") ×"
        lblZtanka.Text = "(@F$" & Ztanka & ") ×"
        lblDtanka.Text = "(@F$" & Dtanka & ") ×"
        lblYtanka.Text = "(@F$" & Ytanka & ") ×"

        ' Last month's change is shown with its sign: red for negative, blue with "+" for
        ' positive, black with "±" for zero.
        If zenmise(misenum) < 0 Then
            lblzengetu.Text = zenmise(misenum)
            lblzengetu.ForeColor = Color.Red
        ElseIf zenmise(misenum) > 0 Then
            lblzengetu.Text = "+" & zenmise(misenum)
            lblzengetu.ForeColor = Color.Blue
        Else
            lblzengetu.Text = "±" & zenmise(misenum)
            lblzengetu.ForeColor = Color.Black
        End If
        ' '' '' ''売価宣言
        cmbUrine.Items.Add("1.0")
        cmbUrine.Items.Add("1.2")
        cmbUrine.Items.Add("1.5")
        cmbUrine.Items.Add("2.0")
        ' urine(misenum) is an index into the four items, so the Add order above must match the
        ' index mapping in cmbUrine_SelectedIndexChanged; for example urine 1 shows "1.2".
        cmbUrine.Text = cmbUrine.GetItemText(cmbUrine.Items(urine(misenum)))


    End Sub

    ''' <summary>
    ''' Lets form1 react after this form closes, including after the store sale closes it.
    ''' </summary>
    Private Sub frmMise_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        form1.mousclk()
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Me.Close()
    End Sub

    Private Sub btnMiseuri_Click(sender As Object, e As EventArgs) Handles btnMiseuri.Click
        ' PictureBox number equals list index, so lpb1(i) lines up with aikon(i) in the loop
        ' below.
        Dim lpb1 As New List(Of PictureBox)
        lpb1.Add(form1.PictureBox0)
        lpb1.Add(form1.PictureBox1)
        lpb1.Add(form1.PictureBox2)
        lpb1.Add(form1.PictureBox3)
        lpb1.Add(form1.PictureBox4)
        lpb1.Add(form1.PictureBox5)
        lpb1.Add(form1.PictureBox6)
        lpb1.Add(form1.PictureBox7)
        lpb1.Add(form1.PictureBox8)
        lpb1.Add(form1.PictureBox9)
        lpb1.Add(form1.PictureBox10)
        lpb1.Add(form1.PictureBox11)
        lpb1.Add(form1.PictureBox12)
        lpb1.Add(form1.PictureBox13)
        lpb1.Add(form1.PictureBox14)
        lpb1.Add(form1.PictureBox15)
        lpb1.Add(form1.PictureBox16)
        lpb1.Add(form1.PictureBox17)
        lpb1.Add(form1.PictureBox18)
        lpb1.Add(form1.PictureBox19)
        lpb1.Add(form1.PictureBox20)
        lpb1.Add(form1.PictureBox21)
        lpb1.Add(form1.PictureBox22)
        lpb1.Add(form1.PictureBox23)
        lpb1.Add(form1.PictureBox24)
        lpb1.Add(form1.PictureBox25)
        lpb1.Add(form1.PictureBox26)
        lpb1.Add(form1.PictureBox27)
        lpb1.Add(form1.PictureBox28)
        lpb1.Add(form1.PictureBox29)
        lpb1.Add(form1.PictureBox30)
        lpb1.Add(form1.PictureBox31)
        lpb1.Add(form1.PictureBox32)
        lpb1.Add(form1.PictureBox33)
        lpb1.Add(form1.PictureBox34)
        lpb1.Add(form1.PictureBox35)
        lpb1.Add(form1.PictureBox36)

        Dim result As DialogResult
        ' Only an owned store (tenpo = 1) gets an offer; otherwise the click does nothing.
        If tenpo(misenum) = 1 Then
            ' Example: Stanka 100 with 7 food units gives 100 × 0.5 × 7 = 350.
            Smodosi = Stanka * 0.5 * Smise(misenum)
            Smodosi = Math.Floor(Smodosi)

            Imodosi = Itanka * 0.5 * Imise(misenum)
            Imodosi = Math.Floor(Imodosi)

            Zmodosi = Ztanka * 0.5 * Zmise(misenum)
            Zmodosi = Math.Floor(Zmodosi)

            Dmodosi = Dtanka * 0.5 * Dmise(misenum)
            Dmodosi = Math.Floor(Dmodosi)

            Ymodosi = Ytanka * 0.5 * Ymise(misenum)
            Ymodosi = Math.Floor(Ymodosi)

            ' The offer is the stock refund plus a fixed 100000, so a store with no stock is
            ' offered exactly 100000.
            baikyaku = Smodosi + Imodosi + Zmodosi + Dmodosi + Ymodosi + 100000

            ' No case for 1 because the sell button is disabled for the main store in Load.
            Select Case misenum
                Case 2
                    ten = "二号店"

                Case 3
                    ten = "三号店"

                Case 4
                    ten = "四号店"

                Case 5
                    ten = "五号店"

            End Select

            result = MessageBox.Show("F$" & baikyaku & "の値が付きました" & vbNewLine & ten & "を売却しますか？", "確認", MessageBoxButtons.YesNo)
            ' On Yes, every per-store array is reset so a store bought again later starts empty.
            ' urine goes back to index 1, and the shared event flags ev and evhou are cleared as
            ' well.
            If result = DialogResult.Yes Then
                kane += baikyaku
                form1.lblkane.Text = "資金：F$" & kane

                Smise(misenum) = 0
                Imise(misenum) = 0
                Zmise(misenum) = 0
                Dmise(misenum) = 0
                Ymise(misenum) = 0
                urimise(misenum) = 0
                zenmise(misenum) = 0
                kyakumise(misenum) = 0
                ninkimise(misenum) = 0
                urine(misenum) = 1
                tv(misenum) = 0
                rd(misenum) = 0
                dm(misenum) = 0
                ev = 0

                tvhou(misenum) = 0
                rdhou(misenum) = 0
                dmhou(misenum) = 0
                evhou = 0

                MessageBox.Show(ten & "を売却しました", namae)
                ' Lowering misekazu and clearing tenpo marks the slot as no longer owned, which
                ' also blocks a second sale.
                misekazu -= 1
                tenpo(misenum) = 0
                ' Only indices 1 to 36 are checked. Each tile whose aikon equals this store number
                ' gets the sibafu resource image and code 16.
                For i = 1 To lpb1.Count - 1
                    If aikon(i) = misenum Then
                        lpb1(i).Image = My.Resources.sibafu
                        aikon(i) = 16
                    End If
                Next
                ' Refreshes form1 and clears its icon label before closing; Close then raises
                ' FormClosed, which calls form1.mousclk.
                form1.baffa()
                form1.lblIcon.Text = ""
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cost is quantity times the current unit price; because prices are floored to whole numbers,
    ''' CInt does not change the amount. Example: 3 units at 95 cost 285. A zero quantity does
    ''' nothing. A cost above kane only shows a message with the cost in the caption. Otherwise,
    ''' after confirmation, stock rises and funds fall by the same cost.
    ''' </summary>
    Private Sub btnSsiire_Click(sender As Object, e As EventArgs) Handles btnSsiire.Click
        Dim sisan As Integer = 0

        Dim skosuu As Integer = CInt(nudSsiire.Value)
        Dim sKe As Decimal = skosuu * Stanka
        sisan = CInt(sKe)

        If sisan <> 0 Then
            If sisan > kane Then
                MessageBox.Show("資金が足りません", "仕入値 F$ " & sisan)
            Else
                Dim result As DialogResult = MessageBox.Show("仕入値がF$ " & sisan & "になります" & vbNewLine & "食品を仕入れますか？", "確認", MessageBoxButtons.YesNo)
                If result = DialogResult.Yes Then
                    Smise(misenum) = Smise(misenum) + skosuu
                    lblSzaiko.Text = "食品： " & Smise(misenum)
                    kane = kane - sisan
                    form1.lblkane.Text = "資金：F$" & kane
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the food purchase, applied to Imise with Itanka.
    ''' </summary>
    Private Sub btnIsiire_Click(sender As Object, e As EventArgs) Handles btnIsiire.Click
        Dim isiire As Integer = 0

        Dim ikosuu As Integer = CInt(nudIsiire.Value)
        Dim iKe As Decimal = ikosuu * Itanka
        isiire = CInt(iKe)

        If isiire <> 0 Then

            If isiire > kane Then
                MessageBox.Show("資金が足りません", "仕入値 F$" & isiire)
            Else
                Dim result As DialogResult = MessageBox.Show("仕入値がF$" & isiire & "になります" & vbNewLine & "衣類を仕入れますか？", "確認", MessageBoxButtons.YesNo)
                If result = DialogResult.Yes Then
                    Imise(misenum) = Imise(misenum) + ikosuu

                    lblIzaiko.Text = "衣類： " & Imise(misenum)
                    kane = kane - isiire
                    form1.lblkane.Text = "資金：F$" & kane

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the food purchase, applied to Zmise with Ztanka.
    ''' </summary>
    Private Sub btnZsiire_Click(sender As Object, e As EventArgs) Handles btnZsiire.Click
        Dim zsiire As Integer = 0

        Dim zkosuu As Integer = CInt(nudZsiire.Value)
        Dim zKe As Decimal = zkosuu * Ztanka
        zsiire = CInt(zKe)


        If zsiire <> 0 Then
            If zsiire > kane Then
                MessageBox.Show("資金が足りません", "仕入値 F$ " & zsiire)
            Else
                Dim result As DialogResult = MessageBox.Show("仕入値がF$" & zsiire & "になります" & vbNewLine & "雑貨を仕入れますか？", "確認", MessageBoxButtons.YesNo)
                If result = DialogResult.Yes Then

                    Zmise(misenum) = Zmise(misenum) + zkosuu
                    lblZzaiko.Text = "雑貨： " & Zmise(misenum)
                    kane = kane - zsiire
                    form1.lblkane.Text = "資金：F$" & kane

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the food purchase, applied to Dmise with Dtanka.
    ''' </summary>
    Private Sub btnDsiire_Click(sender As Object, e As EventArgs) Handles btnDsiire.Click
        Dim dsiire As Integer = 0

        Dim dkosuu As Integer = CInt(nudDsiire.Value)
        Dim dKe As Decimal = dkosuu * Dtanka
        dsiire = CInt(dKe)


        If dsiire <> 0 Then

            If dsiire > kane Then
                MessageBox.Show("資金が足りません", "仕入値 F$" & dsiire)
            Else
                Dim result As DialogResult = MessageBox.Show("仕入値がF$" & dsiire & "になります" & vbNewLine & "電機を仕入れますか？", "確認", MessageBoxButtons.YesNo)
                If result = DialogResult.Yes Then

                    Dmise(misenum) = Dmise(misenum) + dkosuu
                    lblDzaiko.Text = "電機： " & Dmise(misenum)
                    kane = kane - dsiire
                    form1.lblkane.Text = "資金：F$" & kane
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the food purchase, applied to Ymise with Ytanka.
    ''' </summary>
    Private Sub btnYsiire_Click(sender As Object, e As EventArgs) Handles btnYsiire.Click
        Dim ysiire As Integer = 0

        Dim ykosuu As Integer = CInt(nudYsiire.Value)
        Dim yKe As Decimal = ykosuu * Ytanka
        ysiire = CInt(yKe)


        If ysiire <> 0 Then

            If ysiire > kane Then
                MessageBox.Show("資金が足りません", "仕入値 F$" & ysiire)
            Else
                Dim result As DialogResult = MessageBox.Show("仕入値がF$" & ysiire & "になります" & vbNewLine & "薬品を仕入れますか？", "確認", MessageBoxButtons.YesNo)
                If result = DialogResult.Yes Then

                    Ymise(misenum) = Ymise(misenum) + ykosuu
                    lblYzaiko.Text = "薬品： " & Ymise(misenum)
                    kane = kane - ysiire
                    form1.lblkane.Text = "資金：F$" & kane
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Costs 10000. On confirmation it sets both tv and tvhou for this store, and the button is
    ''' disabled so Load will also keep it off while tv is 1.
    ''' </summary>
    Private Sub btnTv_Click(sender As Object, e As EventArgs) Handles btnTv.Click
        If 10000 > kane Then
            MessageBox.Show("資金が足りません", "テレビ")
        Else
            Dim result As DialogResult = MessageBox.Show("宣伝費用がF$10000になります" & vbNewLine & "テレビ宣伝を行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                kane = kane - 10000
                form1.lblkane.Text = "資金：F$" & kane
                tv(misenum) = 1
                tvhou(misenum) = 1
                btnTv.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the TV advert at 5000, setting rd and rdhou.
    ''' </summary>
    Private Sub btnRd_Click(sender As Object, e As EventArgs) Handles btnRd.Click
        If 5000 > kane Then
            MessageBox.Show("資金が足りません", "ラジオ")
        Else
            Dim result As DialogResult = MessageBox.Show("宣伝費用がF$5000になります" & vbNewLine & "ラジオ宣伝を行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                kane = kane - 5000
                form1.lblkane.Text = "資金：F$" & kane
                rd(misenum) = 1
                rdhou(misenum) = 1
                btnRd.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the TV advert at 2000, setting dm and dmhou.
    ''' </summary>
    Private Sub btnDm_Click(sender As Object, e As EventArgs) Handles btnDm.Click
        If 2000 > kane Then
            MessageBox.Show("資金が足りません", "チラシ")
        Else
            Dim result As DialogResult = MessageBox.Show("宣伝費用がF$2000になります" & vbNewLine & "チラシ宣伝を行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                kane = kane - 2000
                form1.lblkane.Text = "資金：F$" & kane
                dm(misenum) = 1
                dmhou(misenum) = 1
                btnDm.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opened without a modal wait; this form stays usable while the event form is open.
    ''' </summary>
    Private Sub btnEve_Click(sender As Object, e As EventArgs) Handles btnEve.Click
        frmEve.Show()
    End Sub

    ''' <summary>
    ''' Stores both the list index in urine, used by Load to restore the selection, and the matching
    ''' multiplier in baika. For example "1.5" gives index 2 and 1.5; text matching no case leaves
    ''' both unchanged.
    ''' </summary>
    Private Sub cmbUrine_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUrine.SelectedIndexChanged

        Select Case cmbUrine.Text
            Case "1.0"
                urine(misenum) = 0
                baika(misenum) = 1
            Case "1.2"
                urine(misenum) = 1
                baika(misenum) = 1.2D
            Case "1.5"
                urine(misenum) = 2
                baika(misenum) = 1.5D

            Case "2.0"
                urine(misenum) = 3
                baika(misenum) = 2
        End Select
    End Sub
End Class
