''' <summary>
''' Runs the main map screen. On load it adds up the people on the 36 map tiles, builds the kassei
''' score from several shared figures, and fills the status labels. A tile click always follows the
''' same steps: baffa clears every tile, the clicked tile is highlighted, its code is looked up in
''' aikon and stored in picClick, and mousclk turns that code into the enabled state of
''' Button1–Button3 and the text of lblIcon. Clicks on the background, the group box, PictureBox0 or
''' any status label clear the selection by using code 0. The other buttons ask for confirmation
''' where needed, then build a shop, end the month, save or load. picClick, picDown and the game
''' figures are shared state that this form reads and writes.
''' </summary>
Public Class form1
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each of these four Decimal locals holds one floored part of kassei. Decimal with
        ' Math.Floor keeps every added part an exact whole number.
        Dim tiankeisann As Decimal
        Dim keisann As Decimal
        Dim ninkikeisann As Decimal
        Dim bousaikeisann As Decimal

        ' mapload.map() runs first, before ninzu and the other shared figures are read below.
        Call mapload.map()

        GroupBox1.Text = namae

        ' Nothing is selected when the form loads. The three tile-dependent buttons therefore
        ' start disabled, the same state mousclk sets for code 0, while Button4 to Button6 stay
        ' available.
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False

        Button4.Enabled = True
        Button5.Enabled = True
        Button6.Enabled = True
        ' hito is reset, then summed over tiles 1 to 36 only, so ninzu(0) never counts toward the
        ' population.
        hito = 0

        For ichi As Integer = 1 To 36
            hito = hito + ninzu(ichi)
        Next

        ' kassei is not local to this method. It is zeroed here so a value left from an earlier
        ' load does not carry into the new sum.
        kassei = 0
        keisann = 0
        ninkikeisann = 0
        bousaikeisann = 0
        tiankeisann = 0

        ' kouenkazu is added as it is. The extra 5 applies only when misekazu is exactly 5, which
        ' is the shop limit that Button2 enforces.
        kassei = kassei + kouenkazu
        If misekazu = 5 Then
            kassei = kassei + 5
        End If

        ' The population gives one point per full 30 people. For example, hito = 95 gives 95 / 30
        ' = 3.17, floored to 3; any value from 0 to 29 gives 0.
        keisann = hito / 30
        keisann = Math.Floor(keisann)
        kassei = kassei + keisann

        ' Each of the five ninkimise entries is floored on its own before being added, so
        ' fractions never combine. Entries of 19 and 19 give 1 + 1 = 2, not floor(3.8) = 3.
        For tenpocount As Integer = 1 To 5
            ninkikeisann = ninkimise(tenpocount) / 10
            ninkikeisann = Math.Floor(ninkikeisann)
            kassei = kassei + ninkikeisann
        Next

        ' bousai gives one point per full 10. Math.Floor rounds toward negative infinity, so a
        ' negative value such as -5 gives -1, not 0.
        bousaikeisann = bousai / 10
        bousaikeisann = Math.Floor(bousaikeisann)
        kassei = kassei + bousaikeisann

        ' tian is scored the same way as bousai: one point per full 10, floored downward.
        tiankeisann = tian / 10
        tiankeisann = Math.Floor(tiankeisann)
        kassei = kassei + tiankeisann

        ' keisann is reused here for the hygiene part. Its population value was already added
        ' above.
        keisann = eisei / 10
        ' eisei is floored by the same rule as bousai and tian.
        keisann = Math.Floor(keisann)
        kassei = kassei + keisann

        ' The bonus needs all three figures at 60 or more. For example, bousai 65, tian 60 and
        ' eisei 72 add 6 + 6 + 7 = 19, plus 5, for 24 in total; if any one of them is 59, the 5 is
        ' not added.
        If bousai >= 60 And tian >= 60 And eisei >= 60 Then
            kassei = kassei + 5
        End If

        ' Only an upper limit of 100 is applied here. No lower limit is set, so the floored terms
        ' can leave kassei below zero.
        If kassei > 100 Then
            kassei = 100
        End If

        ' The labels show the shared values as they stand after the calculation above, and kassei
        ' appears already capped.
        lblJikan.Text = nen & "年目 " & tuki & "月"

        lblkane.Text = "資金：F$" & kane
        lbljinkou.Text = "総人口：" & hito & "人"
        lblsoukyaku.Text = "総客数：" & soukyaku & "人"
        lblkassei.Text = "活性：" & kassei
        lblbousai.Text = "防災：" & bousai
        lbltian.Text = "治安：" & tian
        lbleisei.Text = "衛生：" & eisei
        ' namaeflg makes the name dialog appear only once. It is shown modally with this form as
        ' owner and disposed afterwards, because a form opened with ShowDialog is not disposed
        ' when it closes. Setting the flag to 1 makes later loads skip it. GroupBox1.Text was
        ' already set from namae before this point.
        If namaeflg = 0 Then
            Dim f As New frmNamae
            f.ShowDialog(Me)
            f.Dispose()
            namaeflg = 1
        End If

    End Sub

    ''' <summary>
    ''' A click on the empty form area counts as clicking nothing: the selection is cleared and
    ''' mousclk gets code 0.
    ''' </summary>
    Private Sub Form1_click(sender As Object, e As EventArgs) Handles Me.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    ''' <summary>
    ''' Resets the selection display. Every tile and clearing handler calls this first, which is why
    ''' at most one tile ever shows the Fixed3D border. The list is rebuilt on each call and covers
    ''' PictureBox0 to PictureBox36, 37 boxes in all.
    ''' </summary>
    Sub baffa()
        Dim bp As New List(Of PictureBox)

        bp.Add(PictureBox0)
        bp.Add(PictureBox1)
        bp.Add(PictureBox2)
        bp.Add(PictureBox3)
        bp.Add(PictureBox4)
        bp.Add(PictureBox5)
        bp.Add(PictureBox6)
        bp.Add(PictureBox7)
        bp.Add(PictureBox8)
        bp.Add(PictureBox9)
        bp.Add(PictureBox10)
        bp.Add(PictureBox11)
        bp.Add(PictureBox12)
        bp.Add(PictureBox13)
        bp.Add(PictureBox14)
        bp.Add(PictureBox15)
        bp.Add(PictureBox16)
        bp.Add(PictureBox17)
        bp.Add(PictureBox18)
        bp.Add(PictureBox19)
        bp.Add(PictureBox20)
        bp.Add(PictureBox21)
        bp.Add(PictureBox22)
        bp.Add(PictureBox23)
        bp.Add(PictureBox24)
        bp.Add(PictureBox25)
        bp.Add(PictureBox26)
        bp.Add(PictureBox27)
        bp.Add(PictureBox28)
        bp.Add(PictureBox29)
        bp.Add(PictureBox30)
        bp.Add(PictureBox31)
        bp.Add(PictureBox32)
        bp.Add(PictureBox33)
        bp.Add(PictureBox34)
        bp.Add(PictureBox35)
        bp.Add(PictureBox36)
        ' Every box, including PictureBox0, loses its border, so the previously selected tile no
        ' longer looks selected.
        For ichi As Integer = 0 To bp.Count - 1
            bp(ichi).BorderStyle = BorderStyle.None
        Next
        ' Clearing lblHito here is what leaves it blank when the next selected tile has ninzu
        ' equal to 0.
        lblIcon.Text = ""
        lblHito.Text = ""
        ' Closing frmMise and frmHoukoku keeps a window opened for an earlier tile, or for the
        ' month report, from staying open while something else is selected. The tile handlers
        ' reopen frmMise after this call when it is needed.
        frmMise.Close()
        frmHoukoku.Close()
    End Sub

    ''' <summary>
    ''' Every tile handler from PictureBox1 to PictureBox36 follows this order. baffa must come
    ''' first because it clears all borders and closes frmMise, so the highlight set afterwards
    ''' survives. picClick must be set before mousclk, which reads it. picDown stores the tile's
    ''' position n, while picClick stores the code found at aikon(n).
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Call baffa()
        PictureBox1.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(1)
        Call mousclk()
        picDown = 1

        ' The population suffix is written only when the tile has people. Otherwise lblHito stays
        ' blank, as baffa left it.
        If ninzu(1) <> 0 Then
            lblHito.Text = "(" & ninzu(1) & "人)"
        End If

        ' Codes 1 to 5 are the five shop entries listed in mousclk. For these codes frmMise opens
        ' without blocking this form.
        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select

    End Sub

    ''' <summary>
    ''' Same steps as PictureBox1_Click, using index 2 for aikon, picDown and ninzu.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Call baffa()
        PictureBox2.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(2)
        Call mousclk()
        picDown = 2
        If ninzu(2) <> 0 Then
            lblHito.Text = "(" & ninzu(2) & "人)"
        End If
        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Call baffa()
        PictureBox3.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(3)
        Call mousclk()
        picDown = 3

        If ninzu(3) <> 0 Then
            lblHito.Text = "(" & ninzu(3) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Call baffa()
        PictureBox4.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(4)
        Call mousclk()
        picDown = 4

        If ninzu(4) <> 0 Then
            lblHito.Text = "(" & ninzu(4) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Call baffa()
        PictureBox5.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(5)
        Call mousclk()
        picDown = 5

        If ninzu(5) <> 0 Then
            lblHito.Text = "(" & ninzu(5) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Call baffa()
        PictureBox6.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(6)
        Call mousclk()
        picDown = 6

        If ninzu(6) <> 0 Then
            lblHito.Text = "(" & ninzu(6) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    ''' <summary>
    ''' PictureBox0 has no entry in aikon or ninzu. It clears the selection without highlighting
    ''' itself and leaves picDown at the last tile index that was set.
    ''' </summary>
    Private Sub PictureBox0_Click(sender As Object, e As EventArgs) Handles PictureBox0.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    ''' <summary>
    ''' A click on the group box clears the selection the same way a background click does.
    ''' </summary>
    Private Sub GroupBox1_Click(sender As Object, e As EventArgs) Handles GroupBox1.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    ''' <summary>
    ''' Reads picClick and applies two independent Select blocks: the first sets which action
    ''' buttons are enabled, and the second sets lblIcon. Callers must store the code in picClick
    ''' before calling this method.
    ''' </summary>
    Sub mousclk()
        Select Case picClick
            ' Code 0 (nothing selected), the shop codes 1 to 5 and code 15 enable none of the
            ' three buttons.
            Case 0, 1, 2, 3, 4, 5, 15
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = False
            ' Code 16 enables Button1, which opens frmyuuti, and Button2, which builds a shop, and
            ' keeps Button3 disabled.
            Case 16
                Button1.Enabled = True
                Button2.Enabled = True
                Button3.Enabled = False
            ' Every other value, meaning 6 to 14 and any number outside 0 to 16, enables only
            ' Button3, which opens frmTati. For example, a tile with aikon code 8 enables Button3.
            Case Else
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Enabled = True
        End Select

        ' Codes 0 to 16 each set a fixed caption. A value outside that range leaves lblIcon
        ' unchanged, which after baffa means it stays empty.
        Select Case picClick
            Case 0
                lblIcon.Text = ""
            Case 1
                lblIcon.Text = "本店"
            Case 2
                lblIcon.Text = "二号店"
            Case 3
                lblIcon.Text = "三号店"
            Case 4
                lblIcon.Text = "四号店"
            Case 5
                lblIcon.Text = "五号店"
            Case 6
                lblIcon.Text = "民家"
            Case 7
                lblIcon.Text = "団地"
            Case 8
                lblIcon.Text = "学校"
            Case 9
                lblIcon.Text = "駐在所"
            Case 10
                lblIcon.Text = "診療所"
            Case 11
                lblIcon.Text = "消防屯所"
            Case 12
                lblIcon.Text = "名所"
            Case 13
                lblIcon.Text = "会社"
            Case 14
                lblIcon.Text = "工場"
            Case 15
                lblIcon.Text = "村役場"
            Case 16
                lblIcon.Text = "空き地"
        End Select
    End Sub

    ''' <summary>
    ''' The selection is cleared before the question is asked, so frmMise and frmHoukoku are closed
    ''' and the tile buttons are disabled even if the answer is No.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Call baffa()
        picClick = 0
        Call mousclk()
        Dim result As DialogResult = MessageBox.Show("今月の作業を終了しますか？", "確認",
        MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            ' getuji.shori() runs before frmHoukoku is shown, so the report opens only after the
            ' month processing has finished.
            Call getuji.shori()
            frmHoukoku.Show()
        End If

    End Sub

    ''' <summary>
    ''' Opens frmyuuti without blocking this form. The button is enabled only when the selected
    ''' tile's code is 16.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        frmyuuti.Show()
    End Sub

    ''' <summary>
    ''' Same steps as PictureBox1_Click, for tile 7.
    ''' </summary>
    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Call baffa()
        PictureBox7.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(7)
        Call mousclk()
        picDown = 7

        If ninzu(7) <> 0 Then
            lblHito.Text = "(" & ninzu(7) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Call baffa()
        PictureBox8.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(8)
        Call mousclk()
        picDown = 8
        If ninzu(8) <> 0 Then
            lblHito.Text = "(" & ninzu(8) & "人)"
        End If
        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Call baffa()
        PictureBox9.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(9)
        Call mousclk()
        picDown = 9

        If ninzu(9) <> 0 Then
            lblHito.Text = "(" & ninzu(9) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Call baffa()
        PictureBox10.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(10)
        Call mousclk()
        picDown = 10

        If ninzu(10) <> 0 Then
            lblHito.Text = "(" & ninzu(10) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox11_Click(sender As Object, e As EventArgs) Handles PictureBox11.Click
        Call baffa()
        PictureBox11.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(11)
        Call mousclk()
        picDown = 11

        If ninzu(11) <> 0 Then
            lblHito.Text = "(" & ninzu(11) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox12_Click(sender As Object, e As EventArgs) Handles PictureBox12.Click
        Call baffa()
        PictureBox12.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(12)
        Call mousclk()
        picDown = 12

        If ninzu(12) <> 0 Then
            lblHito.Text = "(" & ninzu(12) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox13_Click(sender As Object, e As EventArgs) Handles PictureBox13.Click
        Call baffa()
        PictureBox13.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(13)
        Call mousclk()
        picDown = 13

        If ninzu(13) <> 0 Then
            lblHito.Text = "(" & ninzu(13) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox14_Click(sender As Object, e As EventArgs) Handles PictureBox14.Click
        Call baffa()
        PictureBox14.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(14)
        Call mousclk()
        picDown = 14

        If ninzu(14) <> 0 Then
            lblHito.Text = "(" & ninzu(14) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox15_Click(sender As Object, e As EventArgs) Handles PictureBox15.Click
        Call baffa()
        PictureBox15.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(15)
        Call mousclk()
        picDown = 15

        If ninzu(15) <> 0 Then
            lblHito.Text = "(" & ninzu(15) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Same steps as PictureBox1_Click, for tile 16. As with every tile, the enabled buttons depend
    ''' on aikon(16), not on the tile's position.
    ''' </summary>
    Private Sub PictureBox16_Click(sender As Object, e As EventArgs) Handles PictureBox16.Click
        Call baffa()
        PictureBox16.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(16)
        Call mousclk()
        picDown = 16

        If ninzu(16) <> 0 Then
            lblHito.Text = "(" & ninzu(16) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox17_Click(sender As Object, e As EventArgs) Handles PictureBox17.Click
        Call baffa()
        PictureBox17.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(17)
        Call mousclk()
        picDown = 17
        If ninzu(17) <> 0 Then
            lblHito.Text = "(" & ninzu(17) & "人)"
        End If
        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox18_Click(sender As Object, e As EventArgs) Handles PictureBox18.Click
        Call baffa()
        PictureBox18.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(18)
        Call mousclk()
        picDown = 18

        If ninzu(18) <> 0 Then
            lblHito.Text = "(" & ninzu(18) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox19_Click(sender As Object, e As EventArgs) Handles PictureBox19.Click
        Call baffa()
        PictureBox19.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(19)
        Call mousclk()
        picDown = 19

        If ninzu(19) <> 0 Then
            lblHito.Text = "(" & ninzu(19) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox20_Click(sender As Object, e As EventArgs) Handles PictureBox20.Click
        Call baffa()
        PictureBox20.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(20)
        Call mousclk()
        picDown = 20

        If ninzu(20) <> 0 Then
            lblHito.Text = "(" & ninzu(20) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox21_Click(sender As Object, e As EventArgs) Handles PictureBox21.Click
        Call baffa()
        PictureBox21.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(21)
        Call mousclk()
        picDown = 21

        If ninzu(21) <> 0 Then
            lblHito.Text = "(" & ninzu(21) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox22_Click(sender As Object, e As EventArgs) Handles PictureBox22.Click
        Call baffa()
        PictureBox22.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(22)
        Call mousclk()
        picDown = 22

        If ninzu(22) <> 0 Then
            lblHito.Text = "(" & ninzu(22) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox23_Click(sender As Object, e As EventArgs) Handles PictureBox23.Click
        Call baffa()
        PictureBox23.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(23)
        Call mousclk()
        picDown = 23

        If ninzu(23) <> 0 Then
            lblHito.Text = "(" & ninzu(23) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox24_Click(sender As Object, e As EventArgs) Handles PictureBox24.Click
        Call baffa()
        PictureBox24.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(24)
        Call mousclk()
        picDown = 24

        If ninzu(24) <> 0 Then
            lblHito.Text = "(" & ninzu(24) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox25_Click(sender As Object, e As EventArgs) Handles PictureBox25.Click
        Call baffa()
        PictureBox25.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(25)
        Call mousclk()
        picDown = 25
        If ninzu(25) <> 0 Then
            lblHito.Text = "(" & ninzu(25) & "人)"
        End If
        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox26_Click(sender As Object, e As EventArgs) Handles PictureBox26.Click
        Call baffa()
        PictureBox26.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(26)
        Call mousclk()
        picDown = 26

        If ninzu(26) <> 0 Then
            lblHito.Text = "(" & ninzu(26) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox27_Click(sender As Object, e As EventArgs) Handles PictureBox27.Click
        Call baffa()
        PictureBox27.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(27)
        Call mousclk()
        picDown = 27

        If ninzu(27) <> 0 Then
            lblHito.Text = "(" & ninzu(27) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox28_Click(sender As Object, e As EventArgs) Handles PictureBox28.Click
        Call baffa()
        PictureBox28.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(28)
        Call mousclk()
        picDown = 28

        If ninzu(28) <> 0 Then
            lblHito.Text = "(" & ninzu(28) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox29_Click(sender As Object, e As EventArgs) Handles PictureBox29.Click
        Call baffa()
        PictureBox29.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(29)
        Call mousclk()
        picDown = 29

        If ninzu(29) <> 0 Then
            lblHito.Text = "(" & ninzu(29) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox30_Click(sender As Object, e As EventArgs) Handles PictureBox30.Click
        Call baffa()
        PictureBox30.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(30)
        Call mousclk()
        picDown = 30

        If ninzu(30) <> 0 Then
            lblHito.Text = "(" & ninzu(30) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox31_Click(sender As Object, e As EventArgs) Handles PictureBox31.Click
        Call baffa()
        PictureBox31.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(31)
        Call mousclk()
        picDown = 31

        If ninzu(31) <> 0 Then
            lblHito.Text = "(" & ninzu(31) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox32_Click(sender As Object, e As EventArgs) Handles PictureBox32.Click
        Call baffa()
        PictureBox32.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(32)
        Call mousclk()
        picDown = 32

        If ninzu(32) <> 0 Then
            lblHito.Text = "(" & ninzu(32) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox33_Click(sender As Object, e As EventArgs) Handles PictureBox33.Click
        Call baffa()
        PictureBox33.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(33)
        Call mousclk()
        picDown = 33

        If ninzu(33) <> 0 Then
            lblHito.Text = "(" & ninzu(33) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox34_Click(sender As Object, e As EventArgs) Handles PictureBox34.Click
        Call baffa()
        PictureBox34.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(34)
        Call mousclk()
        picDown = 34

        If ninzu(34) <> 0 Then
            lblHito.Text = "(" & ninzu(34) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox35_Click(sender As Object, e As EventArgs) Handles PictureBox35.Click
        Call baffa()
        PictureBox35.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(35)
        Call mousclk()
        picDown = 35

        If ninzu(35) <> 0 Then
            lblHito.Text = "(" & ninzu(35) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    Private Sub PictureBox36_Click(sender As Object, e As EventArgs) Handles PictureBox36.Click
        Call baffa()
        PictureBox36.BorderStyle = BorderStyle.Fixed3D
        picClick = aikon(36)
        Call mousclk()
        picDown = 36

        If ninzu(36) <> 0 Then
            lblHito.Text = "(" & ninzu(36) & "人)"
        End If

        Select Case picClick
            Case 1, 2, 3, 4, 5
                frmMise.Show()
        End Select
    End Sub

    ''' <summary>
    ''' Builds a new shop. The button is reachable only when the selected tile's code is 16. The
    ''' cost is worked out first, and the purchase requires fewer than 5 shops and enough kane.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim keihi As Decimal
        Dim koeki As Integer

        ' The cost starts at 200000. Each unit of koujoukazu then takes off 5% of what is left.
        ' When koujoukazu is 0 or negative the loop does not run and the cost stays at 200000.
        keihi = 200000
        For ichi As Integer = 1 To koujoukazu
            ' keihi * 0.05 is a Double, and assigning it to the Integer koeki rounds it to the
            ' nearest whole number. Worked example with koujoukazu = 4: 200000 becomes 190000,
            ' then 180500, then 171475, and the fourth step takes 8573.75, rounded to 8574, giving
            ' 162901.
            koeki = keihi * 0.05
            keihi = keihi - koeki
            keihi = Math.Floor(keihi)
        Next
        ' The cost has already been worked out, but it is shown and charged only while misekazu is
        ' below 5.
        If misekazu < 5 Then
            Dim result As DialogResult = MessageBox.Show("経費がF$" & keihi & "かかります" & vbCrLf & "新店舗を建設しますか？", "確認",
            MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' Equal funds are enough, so kane can reach exactly 0. With less than the cost,
                ' nothing is charged and a message is shown instead.
                If kane >= keihi Then
                    kane = kane - keihi
                    '経費を計算
                    lblkane.Text = "資金：F$" & kane
                    ' The money is taken and the label refreshed before mapMise.misecount() runs.
                    ' That call is reached only after a successful payment.
                    mapMise.misecount()

                Else
                    MessageBox.Show("資金が足りません", "建設")
                End If
            End If

        Else
            ' Reached when misekazu is 5 or more. In that case the cost dialog is never shown.
            MessageBox.Show("建設できる店舗数は５店舗までです。", "建設")
        End If
    End Sub

    ''' <summary>
    ''' Opens frmTati without blocking this form. The button is enabled for codes 6 to 14 and any
    ''' code outside 0 to 16.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        frmTati.Show()
    End Sub


    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim result As DialogResult = MessageBox.Show("セーブしますか？", "確認",
        MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            ' save.hozon() runs only after the user confirms with Yes. Choosing No changes
            ' nothing.
            Call save.hozon()
        End If

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim result As DialogResult = MessageBox.Show("ロードしますか？", "確認",
         MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            ' rood.yomikomi() runs only after the user confirms with Yes. This handler does not
            ' refresh any labels itself.
            Call rood.yomikomi()
        End If

    End Sub

    ''' <summary>
    ''' Each status-label handler from here down clears the selection the same way a background
    ''' click does, so clicking anywhere other than a tile deselects it.
    ''' </summary>
    Private Sub lblJikan_Click(sender As Object, e As EventArgs) Handles lblJikan.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    Private Sub lblkane_Click(sender As Object, e As EventArgs) Handles lblkane.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    Private Sub lblkassei_Click(sender As Object, e As EventArgs) Handles lblkassei.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    Private Sub lbljinkou_Click(sender As Object, e As EventArgs) Handles lbljinkou.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    Private Sub lblsoukyaku_Click(sender As Object, e As EventArgs) Handles lblsoukyaku.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    Private Sub lblbousai_Click(sender As Object, e As EventArgs) Handles lblbousai.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    Private Sub lbltian_Click(sender As Object, e As EventArgs) Handles lbltian.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

    ''' <summary>
    ''' Last of the status labels: clicking it resets the selection with code 0, like the others.
    ''' </summary>
    Private Sub lbleisei_Click(sender As Object, e As EventArgs) Handles lbleisei.Click
        Call baffa()
        picClick = 0
        Call mousclk()
    End Sub

End Class
