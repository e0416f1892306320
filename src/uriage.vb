''' <summary>
''' Simulates one round of sales for up to five stores. utiwake draws a random customer total, may
''' add an event bonus, and splits the total across active stores by each store's ninkimise
''' percentage. For each store, utiwake then lets the groups listed in aikon buy fixed bundles
''' through sisetu, after which every counted customer may buy single units by chance. Sales reduce
''' the mise stock arrays and raise the matching kazu counters, and are priced from baika and added
''' to kane. sisetu reads kukakumise, kukakuhito and the five uri fields, so utiwake sets them
''' before every call, and sisetu's purchases raise kyakumise, which lengthens the per-customer loop
''' that follows.
''' </summary>
Public Class uriage

    ''' <summary>
    ''' Rebuilds the per-store counters for every store with tenpo(ri) = 1 and adds that round's
    ''' takings to kane; stores with any other tenpo value keep their previous counters untouched.
    ''' </summary>
    Public Shared Sub utiwake()

        Dim rand As Integer
        Dim hitobun As Decimal
        hitobun = 0D

        ' soukyaku and kankou are accumulated totals, so they are cleared on every call; kankou is
        ' also reused below, first as the raw draw and then as the sum of the store shares.
        soukyaku = 0
        kankou = 0
        Dim KK As Integer
        Dim KS As Integer = 0

        ' Draws kouenkazu + 1 times, each value from 0 to kassei - 1 under Random.Next's exclusive
        ' upper bound. For example, kouenkazu = 2 and kassei = 50 gives three draws, a total
        ' between 0 and 147.
        For KK = 1 To kouenkazu + 1 Step 1
            rand = rnd.Next(0, kassei)
            kankou = kankou + rand
        Next
        '↑客数
        If ev = 0 Then

        Else

            ' When ev is nonzero, a roll from 1 to 100 that is at most kassei adds eveninki * 3;
            ' otherwise only eveninki is added. With kassei = 40, the tripled bonus applies on 40
            ' of the 100 possible rolls.
            KS = rnd.Next(1, 101)
            If KS <= kassei Then
                kankou = kankou + (eveninki * 3)
            Else
                kankou = kankou + eveninki
            End If

            ' Clearing ev here means the bonus is added only on the call where ev was set, not on
            ' later rounds.
            ev = 0
        End If
        '↑イベント
        Dim ruiko As Integer = 0
        Dim kankoubun As Decimal

        ' ruiko keeps the full pool for the share calculation below, and kankou is cleared so that
        ' it ends up holding only the floored shares actually given to stores.
        ruiko = kankou
        kankou = 0

        For ri = 1 To 5 Step 1

            If tenpo(ri) = 1 Then

                ' Counters are cleared before the bundle and single-unit sales, so each round
                ' counts only its own sales; the stock arrays are not reset and carry over between
                ' rounds.
                Skazu(ri) = 0
                Ikazu(ri) = 0
                Zkazu(ri) = 0
                Dkazu(ri) = 0
                Ykazu(ri) = 0
                urimise(ri) = 0

                kyakumise(ri) = 0
                kankoubun = 0

                ' Each store receives ruiko * ninkimise / 100, rounded down. For example, ruiko =
                ' 250 and ninkimise = 30 gives 75. Because of the flooring, the shares can add up
                ' to less than ruiko even when the percentages sum to 100.
                kankoubun = (ruiko * ninkimise(ri)) / 100

                kankoubun = Math.Floor(kankoubun)
                kyakumise(ri) = kyakumise(ri) + kankoubun

                kankou = kankou + kankoubun
                ' A second share is taken from hito at the same percentage, so hito = 40 with
                ' ninkimise = 30 adds 12, giving kyakumise = 87. This share goes into kyakumise
                ' only, not into kankou.
                hitobun = (hito * ninkimise(ri)) / 100

                hitobun = Math.Floor(hitobun)
                kyakumise(ri) = kyakumise(ri) + hitobun

                '' ↑ └出店の客数を算出


                If aikon(1) = ri Or aikon(2) = ri Or aikon(3) = ri Or aikon(4) = ri Or aikon(5) = ri Or aikon(6) = ri Then
                    ' aikon is read in six blocks of six indices (1–6, 7–12, … 31–36). A block is
                    ' processed for store ri only when one of its entries equals ri. Within that
                    ' block, each entry whose value is one of the listed codes then triggers a
                    ' bundle purchase at this store. If a block contains the numbers of two
                    ' stores, it is processed once for each of them.
                    kukakumise = ri
                    For Nin1 = 1 To 6 Step 1
                        ' Each code fixes the bundle size for the five items, in the order S, I,
                        ' Z, D and Y, and ninzu of the same index gives the number of buyers. For
                        ' example, codes 6 and 7 use 3, 2, 1, 1, 1. Codes not listed here add
                        ' nothing.
                        Select Case (aikon(Nin1))
                            Case 6, 7
                                kukakuhito = ninzu(Nin1)
                                Suri = 3
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            ' Code 8 uses the bundle 1, 3, 2, 1, 1.
                            Case 8
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 3
                                Zuri = 2
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            ' Code 9 uses the bundle 1, 1, 3, 1, 2.
                            Case 9
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 3
                                Duri = 1
                                Yuri = 2
                                Call sisetu()
                            ' Code 10 uses the bundle 1, 1, 2, 1, 3, and code 11 below uses 1, 2,
                            ' 1, 1, 3.
                            Case 10
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 2
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 11
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            ' Codes 13 and 14 use the bundle 2, 1, 1, 3, 1.
                            Case 13, 14
                                kukakuhito = ninzu(Nin1)
                                Suri = 2
                                Iuri = 1
                                Zuri = 1
                                Duri = 3
                                Yuri = 1
                                Call sisetu()
                        End Select
                    Next

                End If

                ' This block repeats the same code table for indices 7–12.
                If aikon(7) = ri Or aikon(8) = ri Or aikon(9) = ri Or aikon(10) = ri Or aikon(11) = ri Or aikon(12) = ri Then
                    kukakumise = ri
                    For Nin1 = 7 To 12 Step 1
                        Select Case (aikon(Nin1))
                            Case 6, 7
                                kukakuhito = ninzu(Nin1)
                                Suri = 3
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 8
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 3
                                Zuri = 2
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 9
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 3
                                Duri = 1
                                Yuri = 2
                                Call sisetu()
                            Case 10
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 2
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 11
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 13, 14
                                kukakuhito = ninzu(Nin1)
                                Suri = 2
                                Iuri = 1
                                Zuri = 1
                                Duri = 3
                                Yuri = 1
                                Call sisetu()
                        End Select
                    Next
                End If

                ' This block repeats the same code table for indices 13–18.
                If aikon(13) = ri Or aikon(14) = ri Or aikon(15) = ri Or aikon(16) = ri Or aikon(17) = ri Or aikon(18) = ri Then
                    kukakumise = ri
                    For Nin1 = 13 To 18 Step 1
                        Select Case (aikon(Nin1))
                            Case 6, 7
                                kukakuhito = ninzu(Nin1)
                                Suri = 3
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 8
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 3
                                Zuri = 2
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 9
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 3
                                Duri = 1
                                Yuri = 2
                                Call sisetu()
                            Case 10
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 2
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 11
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 13, 14
                                kukakuhito = ninzu(Nin1)
                                Suri = 2
                                Iuri = 1
                                Zuri = 1
                                Duri = 3
                                Yuri = 1
                                Call sisetu()
                        End Select
                    Next
                End If


                ' This block repeats the same code table for indices 19–24.
                If aikon(19) = ri Or aikon(20) = ri Or aikon(21) = ri Or aikon(22) = ri Or aikon(23) = ri Or aikon(24) = ri Then
                    kukakumise = ri
                    For Nin1 = 19 To 24 Step 1
                        Select Case (aikon(Nin1))
                            Case 6, 7
                                kukakuhito = ninzu(Nin1)
                                Suri = 3
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 8
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 3
                                Zuri = 2
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 9
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 3
                                Duri = 1
                                Yuri = 2
                                Call sisetu()
                            Case 10
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 2
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 11
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 13, 14
                                kukakuhito = ninzu(Nin1)
                                Suri = 2
                                Iuri = 1
                                Zuri = 1
                                Duri = 3
                                Yuri = 1
                                Call sisetu()
                        End Select
                    Next
                End If


                ' This block repeats the same code table for indices 25–30.
                If aikon(25) = ri Or aikon(26) = ri Or aikon(27) = ri Or aikon(28) = ri Or aikon(29) = ri Or aikon(30) = ri Then
                    kukakumise = ri
                    For Nin1 = 25 To 30 Step 1
                        Select Case (aikon(Nin1))
                            Case 6, 7
                                kukakuhito = ninzu(Nin1)
                                Suri = 3
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 8
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 3
                                Zuri = 2
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 9
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 3
                                Duri = 1
                                Yuri = 2
                                Call sisetu()
                            Case 10
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 2
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 11
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 13, 14
                                kukakuhito = ninzu(Nin1)
                                Suri = 2
                                Iuri = 1
                                Zuri = 1
                                Duri = 3
                                Yuri = 1
                                Call sisetu()
                        End Select
                    Next
                End If


                ' This block covers indices 31–36 and is the only one that also handles code 15.
                If aikon(31) = ri Or aikon(32) = ri Or aikon(33) = ri Or aikon(34) = ri Or aikon(35) = ri Or aikon(36) = ri Then
                    kukakumise = ri
                    For Nin1 = 31 To 36 Step 1
                        Select Case (aikon(Nin1))
                            Case 6, 7
                                kukakuhito = ninzu(Nin1)
                                Suri = 3
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 8
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 3
                                Zuri = 2
                                Duri = 1
                                Yuri = 1
                                Call sisetu()
                            Case 9
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 3
                                Duri = 1
                                Yuri = 2
                                Call sisetu()
                            Case 10
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 2
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 11
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 2
                                Zuri = 1
                                Duri = 1
                                Yuri = 3
                                Call sisetu()
                            Case 13, 14
                                kukakuhito = ninzu(Nin1)
                                Suri = 2
                                Iuri = 1
                                Zuri = 1
                                Duri = 3
                                Yuri = 1
                                Call sisetu()
                            ' Code 15 uses the bundle 1, 1, 3, 2, 1.
                            Case 15
                                kukakuhito = ninzu(Nin1)
                                Suri = 1
                                Iuri = 1
                                Zuri = 3
                                Duri = 2
                                Yuri = 1
                                Call sisetu()
                        End Select
                    Next
                End If

                ' kyakumise already includes one count for each bundle purchase made by sisetu, so
                ' those purchases also add passes here. Each pass tries every item that still has
                ' stock and sells one unit with probability kassei / 100. Stock never drops below
                ' zero because each item is checked before it is sold.
                For Tan = 1 To kyakumise(ri) Step 1
                    If Smise(ri) > 0 Then
                        ' A single KS variable is reused across the five items, and each item gets
                        ' its own fresh draw, so the items sell independently of one another.
                        KS = rnd.Next(1, 101)

                        If KS <= kassei Then
                            Skazu(ri) += 1
                            Smise(ri) -= 1

                        Else

                        End If
                    End If
                    If Imise(ri) > 0 Then

                        KS = rnd.Next(1, 101)

                        If KS <= kassei Then
                            Ikazu(ri) += 1
                            Imise(ri) -= 1

                        Else

                        End If
                    End If
                    If Zmise(ri) > 0 Then
                        KS = rnd.Next(1, 101)

                        If KS <= kassei Then
                            Zkazu(ri) += 1
                            Zmise(ri) -= 1

                        Else

                        End If
                    End If
                    If Dmise(ri) > 0 Then
                        KS = rnd.Next(1, 101)

                        If KS <= kassei Then
                            Dkazu(ri) += 1
                            Dmise(ri) -= 1

                        Else

                        End If
                    End If
                    If Ymise(ri) > 0 Then
                        KS = rnd.Next(1, 101)

                        If KS <= kassei Then
                            Ykazu(ri) += 1
                            Ymise(ri) -= 1

                        Else

                        End If
                    End If
                Next
                Dim urihyou As Decimal
                Dim urihyouD As Decimal
                Dim urihyouI As Decimal
                Dim urihyouZ As Decimal
                Dim urihyouY As Decimal
                ' Revenue for each item is baika multiplied by the units sold and a fixed
                ' multiplier, rounded down. For S the multiplier is 100, so baika = 1.2 and Skazu
                ' = 10 give 1200.
                urihyou = ((baika(ri) * Skazu(ri)) * 100)
                urihyou = Math.Floor(urihyou)

                urihyouI = ((baika(ri) * Ikazu(ri)) * 200)
                urihyouI = Math.Floor(urihyouI)
                urihyouZ = ((baika(ri) * Zkazu(ri)) * 200)
                urihyouZ = Math.Floor(urihyouZ)
                urihyouD = ((baika(ri) * Dkazu(ri)) * 500)
                urihyouD = Math.Floor(urihyouD)
                urihyouY = ((baika(ri) * Ykazu(ri)) * 300)
                urihyouY = Math.Floor(urihyouY)
                ' urimise is the sum of the five item totals, each already floored, and is added
                ' to kane.
                urimise(ri) = urihyou + urihyouI + urihyouZ + urihyouD + urihyouY
                kane = kane + urimise(ri)

                ' zenmise is the change from the urimise value recorded in zengetu on this store's
                ' previous active round. zengetu is then overwritten, so this pair of lines must
                ' run in this order.
                zenmise(ri) = urimise(ri) - zengetu(ri)
                zengetu(ri) = urimise(ri)
                ' soukyaku adds up kyakumise across the active stores. This includes the extra
                ' counts from bundle purchases, so it can be larger than the sum of the two
                ' shares.
                soukyaku = soukyaku + kyakumise(ri)

            End If
        Next

    End Sub

    ''' <summary>
    ''' For each of kukakuhito buyers, sisetu tries every item of store kukakumise that still has
    ''' stock, using the bundle sizes set in Suri through Yuri. The caller must set all of these
    ''' fields before calling.
    ''' </summary>
    Public Shared Sub sisetu()
        Dim hitocount As Integer
        Dim rsu, rII, rZZ, rDD, rYY As Integer
        ' When kukakuhito is 0 or less, the loop does not run and nothing is sold.
        For hitocount = 1 To kukakuhito Step 1

            If Smise(kukakumise) > 0 Then

                ' A roll from 1 to 120 that is at most ninkimise succeeds, so ninkimise = 30
                ' succeeds on 30 of the 120 possible rolls, which is 25%. Each buyer rolls
                ' separately for each item.
                rsu = rnd.Next(1, 121)
                If rsu <= ninkimise(kukakumise) Then
                    ' A full bundle is taken when enough stock remains. Otherwise the buyer takes
                    ' whatever is left and the stock drops to 0. For example, Suri = 3 with 2 in
                    ' stock sells 2.
                    If Suri <= Smise(kukakumise) Then
                        Skazu(kukakumise) = Skazu(kukakumise) + Suri
                        Smise(kukakumise) = Smise(kukakumise) - Suri
                        ' kyakumise rises by one for each successful item purchase, partial ones
                        ' included, so a single buyer can add up to five. Each of these counts
                        ' later gives one more pass through the single-unit loop in utiwake.
                        kyakumise(kukakumise) += 1
                    Else
                        Skazu(kukakumise) = Skazu(kukakumise) + Smise(kukakumise)
                        Smise(kukakumise) = 0
                        kyakumise(kukakumise) += 1
                    End If

                End If
            End If

            ' The I, Z, D and Y items below follow the same roll and same stock cap as S, each
            ' with its own bundle size and its own stock array.
            If Imise(kukakumise) > 0 Then

                rII = rnd.Next(1, 121)
                If rII <= ninkimise(kukakumise) Then
                    If Iuri <= Imise(kukakumise) Then
                        Ikazu(kukakumise) = Ikazu(kukakumise) + Iuri
                        Imise(kukakumise) = Imise(kukakumise) - Iuri
                        kyakumise(kukakumise) += 1
                    Else
                        Ikazu(kukakumise) = Ikazu(kukakumise) + Imise(kukakumise)
                        Imise(kukakumise) = 0
                        kyakumise(kukakumise) += 1
                    End If
                End If
            End If

            ' Z uses Zuri as its bundle size and Zmise as its stock.
            If Zmise(kukakumise) > 0 Then

                rZZ = rnd.Next(1, 121)
                If rZZ <= ninkimise(kukakumise) Then
                    If Zuri <= Zmise(kukakumise) Then
                        Zkazu(kukakumise) = Zkazu(kukakumise) + Zuri
                        Zmise(kukakumise) = Zmise(kukakumise) - Zuri
                        kyakumise(kukakumise) += 1
                    Else
                        Zkazu(kukakumise) = Zkazu(kukakumise) + Zmise(kukakumise)
                        Zmise(kukakumise) = 0
                        kyakumise(kukakumise) += 1
                    End If
                End If
            End If

            ' D uses Duri as its bundle size and Dmise as its stock.
            If Dmise(kukakumise) > 0 Then

                rDD = rnd.Next(1, 121)
                If rDD <= ninkimise(kukakumise) Then
                    If Duri <= Dmise(kukakumise) Then
                        Dkazu(kukakumise) = Dkazu(kukakumise) + Duri
                        Dmise(kukakumise) = Dmise(kukakumise) - Duri
                        kyakumise(kukakumise) += 1
                    Else
                        Dkazu(kukakumise) = Dkazu(kukakumise) + Dmise(kukakumise)
                        Dmise(kukakumise) = 0
                        kyakumise(kukakumise) += 1
                    End If
                End If
            End If

            If Ymise(kukakumise) > 0 Then

                rYY = rnd.Next(1, 121)

                ' Y is the last item checked for each buyer. Because the stock checks happen in
                ' the order S, I, Z, D, Y, earlier buyers can empty a stock before later buyers
                ' reach it.
                If rYY <= ninkimise(kukakumise) Then
                    If Yuri <= Ymise(kukakumise) Then
                        Ykazu(kukakumise) = Ykazu(kukakumise) + Yuri
                        Ymise(kukakumise) = Ymise(kukakumise) - Yuri
                        kyakumise(kukakumise) += 1
                    Else
                        Ykazu(kukakumise) = Ykazu(kukakumise) + Ymise(kukakumise)
                        Ymise(kukakumise) = 0
                        kyakumise(kukakumise) += 1
                    End If
                End If
            End If

        Next
    End Sub

End Class
