''' <summary>
''' Runs an eviction negotiation dialog for one building type, chosen by the shared picClick value
''' (6 to 14), while form1 stays disabled. Load shows that type's minimum fee and stores its name
''' and minimum. Button1 parses the typed offer, checks both the minimum and the offer against kane,
''' deducts the offer and hands it to nedankoushou. nedankoushou turns the ratio of offer to
''' minimum, plus the average of ninkimise, into a success chance and calls seikou or sippai. Both
''' redraw form1 through baffa and mousclk, clear picDown and picClick, close the dialog, report the
''' outcome and refresh the population and funds labels.
''' </summary>
Public Class frmTati

    ''' <summary>
    ''' Name of the building type under negotiation, used in the success message.
    ''' </summary>
    Public koushou As String
    ''' <summary>
    ''' Minimum fees per building type, in F$. Load copies the one matching picClick into tatinoki
    ''' and the text box, so changing a value moves both the shown minimum and every success
    ''' threshold for that type.
    ''' </summary>
    Public minkahaki As Integer = 10000
    Public dantihaki As Integer = 50000
    Public gakkohaki As Integer = 300000
    Public kobanhaki As Integer = 50000
    Public sinryojohaki As Integer = 100000
    Public shoubouhaki As Integer = 70000
    Public kouenhaki As Integer = 30000
    Public kaishahaki As Integer = 100000
    Public koujouhaki As Integer = 200000
    ''' <summary>
    ''' Minimum fee of the building being negotiated, set only in Load; nedankoushou compares the
    ''' offer against multiples of it.
    ''' </summary>
    Public tatinoki As Decimal
    ''' <summary>
    ''' Offer parsed from TextBox1 by Button1; it has already been taken from kane before
    ''' nedankoushou reads it.
    ''' </summary>
    Public nedan As Integer
    ''' <summary>
    ''' Working value: starts as the average popularity of the shops, then is scaled and floored
    ''' into a threshold out of 100.
    ''' </summary>
    Public ninki As Decimal


    Private Sub frmTati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' form1 stays disabled while this dialog is open; FormClosed turns it back on.
        form1.Enabled = False

        ' A picClick outside 6 to 14 leaves the text box, label, koushou and tatinoki unchanged.
        Select Case picClick
            Case 6
                TextBox1.Text = minkahaki
                Label1.Text = "民家の立退き交渉には最低F$" & minkahaki & "以上かかります"
                koushou = "民家"
                tatinoki = minkahaki
            Case 7
                TextBox1.Text = dantihaki
                Label1.Text = "団地の立退き交渉には最低F$" & dantihaki & "以上かかります"
                koushou = "団地"
                tatinoki = dantihaki
            Case 8
                TextBox1.Text = gakkohaki
                Label1.Text = "学校の立退き交渉には最低F$" & gakkohaki & "以上かかります"
                koushou = "学校"
                tatinoki = gakkohaki
            Case 9
                TextBox1.Text = kobanhaki
                Label1.Text = "駐在所の立退き交渉には最低F$" & kobanhaki & "以上かかります"
                koushou = "駐在所"
                tatinoki = kobanhaki
            Case 10
                TextBox1.Text = sinryojohaki
                Label1.Text = "診療所の立退き交渉には最低F$" & sinryojohaki & "以上かかります"
                koushou = "診療所"
                tatinoki = sinryojohaki
            Case 11
                TextBox1.Text = shoubouhaki
                Label1.Text = "消防屯所の立退き交渉には最低F$" & shoubouhaki & "以上かかります"
                koushou = "消防屯所"
                tatinoki = shoubouhaki
            Case 12
                TextBox1.Text = kouenhaki
                Label1.Text = "名所の立退き交渉には最低F$" & kouenhaki & "以上かかります"
                koushou = "名所"
                tatinoki = kouenhaki
            Case 13
                TextBox1.Text = kaishahaki
                Label1.Text = "会社の立退き交渉には最低F$" & kaishahaki & "以上かかります"
                koushou = "会社"
                tatinoki = kaishahaki
            Case 14
                TextBox1.Text = koujouhaki
                Label1.Text = "工場の立退き交渉には最低F$" & koujouhaki & "以上かかります"
                koushou = "工場"
                tatinoki = koujouhaki

        End Select

    End Sub

    Private Sub frmTati_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        form1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Rejects every key except 0 to 9 and backspace; a digits-only entry can still exceed the
        ' Integer range, which TryParse then rejects.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty or out-of-range entry fails to parse, and the click does nothing.
        If Not Integer.TryParse(TextBox1.Text, nedan) Then
            Exit Sub
        End If
        ' Both the minimum and the offer must be affordable. An offer below the minimum passes
        ' this check, is still deducted, and then fails in nedankoushou.
        If tatinoki > kane Then
            MessageBox.Show("資金が足りません", "立退き交渉")
        ElseIf nedan > kane Then
            MessageBox.Show("資金が足りません", "立退き交渉")
        Else
            ' The offer is paid whether or not the negotiation succeeds.
            kane = kane - nedan
            nedankoushou()
        End If

    End Sub

    ''' <summary>
    ''' Picks success or failure from the ratio nedan to tatinoki. At 3x or more, success is
    ''' certain. From 1x up to 2.9x, each 0.1 step raises the multiplier on average popularity by
    ''' 0.5, from 0.5 up to 10. Below 1x, it always fails.
    ''' </summary>
    Sub nedankoushou()
        Dim r As New Random()


        ' Average popularity: ninkimise(1) to ninkimise(5) summed and divided by misekazu.
        ninki = ninkimise(1) + ninkimise(2) + ninkimise(3) + ninkimise(4) + ninkimise(5)
        ninki = ninki / misekazu
        ' Branches run from the highest ratio down, so an offer lands in the first tier it
        ' reaches.
        If nedan >= tatinoki * 3 Then
            seikou()
        ElseIf nedan >= tatinoki * 2.9 Then
            ninki = ninki * 10
            ninki = Math.Floor(ninki)
            ' r.Next(1, 101) yields 1 to 100, so the floored value acts as a percent chance: 100
            ' or more always succeeds and 0 always fails.
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2.8 Then
            ninki = ninki * 9.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2.7 Then
            ninki = ninki * 9
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2.6 Then
            ninki = ninki * 8.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2.5 Then
            ' Example: tatinoki 10000, average popularity 10, offer 25000 is 2.5x; 10 * 8 = 80, so
            ' the roll succeeds on 1 to 80, 80 chances in 100.
            ninki = ninki * 8
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2.4 Then
            ninki = ninki * 7.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2.3 Then
            ninki = ninki * 7
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2.2 Then
            ninki = ninki * 6.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2.1 Then
            ninki = ninki * 6
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 2 Then
            ninki = ninki * 5.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.9 Then
            ninki = ninki * 5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.8 Then
            ninki = ninki * 4.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.7 Then
            ninki = ninki * 4
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.6 Then
            ninki = ninki * 3.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.5 Then
            ninki = ninki * 3
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.4 Then
            ninki = ninki * 2.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.3 Then
            ninki = ninki * 2
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.2 Then
            ninki = ninki * 1.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki * 1.1 Then
            ninki = ninki * 1
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan >= tatinoki Then
            ninki = ninki * 0.5
            ninki = Math.Floor(ninki)
            If r.Next(1, 101) <= ninki Then
                seikou()
            Else
                sippai()
            End If
        ElseIf nedan < tatinoki Then
            sippai()
        End If
    End Sub
    ''' <summary>
    ''' Removes the building at grid cell picDown. It turns the picture to grass, lowers the
    ''' popularity of open shops, empties the cell and decrements the count for the negotiated type,
    ''' then finishes the same way as sippai.
    ''' </summary>
    Sub seikou()
        Dim r As New Random()
        Dim i, syoumi, i2 As Integer
        ' Indices in ipbox match the cell numbers used by picDown, ninzu and aikon; PictureBox0
        ' fills slot 0 so the indices line up.
        Dim ipbox As New List(Of System.Windows.Forms.PictureBox)
        ipbox.Add(form1.PictureBox0)
        ipbox.Add(form1.PictureBox1)
        ipbox.Add(form1.PictureBox2)
        ipbox.Add(form1.PictureBox3)
        ipbox.Add(form1.PictureBox4)
        ipbox.Add(form1.PictureBox5)
        ipbox.Add(form1.PictureBox6)
        ipbox.Add(form1.PictureBox7)
        ipbox.Add(form1.PictureBox8)
        ipbox.Add(form1.PictureBox9)
        ipbox.Add(form1.PictureBox10)
        ipbox.Add(form1.PictureBox11)
        ipbox.Add(form1.PictureBox12)
        ipbox.Add(form1.PictureBox13)
        ipbox.Add(form1.PictureBox14)
        ipbox.Add(form1.PictureBox15)
        ipbox.Add(form1.PictureBox16)
        ipbox.Add(form1.PictureBox17)
        ipbox.Add(form1.PictureBox18)
        ipbox.Add(form1.PictureBox19)
        ipbox.Add(form1.PictureBox20)
        ipbox.Add(form1.PictureBox21)
        ipbox.Add(form1.PictureBox22)
        ipbox.Add(form1.PictureBox23)
        ipbox.Add(form1.PictureBox24)
        ipbox.Add(form1.PictureBox25)
        ipbox.Add(form1.PictureBox26)
        ipbox.Add(form1.PictureBox27)
        ipbox.Add(form1.PictureBox28)
        ipbox.Add(form1.PictureBox29)
        ipbox.Add(form1.PictureBox30)
        ipbox.Add(form1.PictureBox31)
        ipbox.Add(form1.PictureBox32)
        ipbox.Add(form1.PictureBox33)
        ipbox.Add(form1.PictureBox34)
        ipbox.Add(form1.PictureBox35)
        ipbox.Add(form1.PictureBox36)

        ' Scans cells 1 to 36; slot 0 is never visited, so picDown 0 matches nothing.
        For i = 1 To ipbox.Count - 1
            If picDown = i Then
                ipbox.Item(i).Image = My.Resources.sibafu
                For i2 = 1 To 5
                    ' Only shops with tenpo set to 1 lose popularity.
                    If tenpo(i2) = 1 Then
                        ' The loss is drawn separately for each shop. For example, 5 residents in
                        ' the cell gives a loss of 1 to 4, and the clamp below keeps popularity
                        ' from going negative.
                        syoumi = r.Next(1, ninzu(i))
                        ninkimise(i2) = ninkimise(i2) - syoumi
                        If ninkimise(i2) < 0 Then
                            ninkimise(i2) = 0
                        End If
                    End If

                Next
                ' The cell is emptied: its residents drop to zero and aikon is set to 16,
                ' alongside the grass image.
                ninzu(i) = 0
                aikon(i) = 16
            End If
        Next

        ' The type count is chosen by picClick, not picDown, so this must run before picClick is
        ' cleared below.
        Select Case picClick
            Case 6
                minkakazu = minkakazu - 1
            Case 7
                dantikazu = dantikazu - 1
            Case 8
                gakkokazu = gakkokazu - 1
            Case 9
                kobankazu = kobankazu - 1
            Case 10
                sinryojokazu = sinryojokazu - 1
            Case 11
                shouboukazu = shouboukazu - 1
            Case 12
                kouenkazu = kouenkazu - 1
            Case 13
                kaishakazu = kaishakazu - 1
            Case 14
                koujoukazu = koujoukazu - 1
        End Select

        ' picDown and picClick are zeroed between baffa and mousclk, so mousclk runs with no
        ' selection.
        form1.baffa()

        picDown = 0
        picClick = 0

        form1.mousclk()


        ' Execution continues after Close, so the message and the label updates below still run.
        Close()

        MessageBox.Show("交渉は成立し、" & koushou & "は立退きました", "立退き交渉")

        ' Total population is recomputed over all 36 cells, so the emptied cell drops out of the
        ' total.
        hito = 0
        For j As Integer = 1 To 36
            hito = hito + ninzu(j)
        Next

        form1.lbljinkou.Text = "総人口：" & hito & "人"
        ' kane already reflects the offer deducted in Button1.
        form1.lblkane.Text = "資金：F$" & kane
    End Sub

    ''' <summary>
    ''' Failure path: the grid, counts and popularity are left untouched, but form1 is still
    ''' refreshed, the selection cleared and the dialog closed; the offer stays deducted.
    ''' </summary>
    Sub sippai()

        form1.baffa()

        picDown = 0
        picClick = 0

        form1.mousclk()


        Close()

        MessageBox.Show("交渉は失敗しました", "立退き交渉")

        ' The labels are refreshed on failure too, so lblkane shows funds after the lost offer.
        hito = 0
        For j As Integer = 1 To 36
            hito = hito + ninzu(j)
        Next

        form1.lbljinkou.Text = "総人口：" & hito & "人"
        form1.lblkane.Text = "資金：F$" & kane
    End Sub

End Class
