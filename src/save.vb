' Writes the whole game state to map.dat in Shift_JIS, one value per line, in exactly the order
' rood.yomikomi reads it back. The file holds 22 single values, then 36 citizen pairs, then 5
' building records of 24 values each. The two routines share no format beyond this matching order,
' so a field changed in one must change in the other.
Imports System.IO
Imports System.Text
Public Class save
    '=============保存=============
    Public Shared Sub hozon()
        ' Passing False for append truncates any existing map.dat, so the file holds only the
        ' latest save.
        Dim sw1 As New StreamWriter("map.dat", False, Encoding.GetEncoding("shift_jis"))	'ファイル書き出し

        ' Each value is followed by vbCrLf, which ReadLine treats as a line end. A value that
        ' itself contains a line break would split into two lines and shift every later field on
        ' load.
        sw1.Write(namae)
        sw1.Write(vbCrLf)

        sw1.Write(kane)
        sw1.Write(vbCrLf)

        ' hito is still written so the line count stays in step, even though the loader recomputes
        ' it from ninzu.
        sw1.Write(hito)
        sw1.Write(vbCrLf)

        sw1.Write(soukyaku)
        sw1.Write(vbCrLf)

        sw1.Write(kassei)
        sw1.Write(vbCrLf)

        sw1.Write(bousai)
        sw1.Write(vbCrLf)

        sw1.Write(tian)
        sw1.Write(vbCrLf)

        sw1.Write(eisei)
        sw1.Write(vbCrLf)

        sw1.Write(nen)
        sw1.Write(vbCrLf)

        sw1.Write(tuki)
        sw1.Write(vbCrLf)

        sw1.Write(kankou)
        sw1.Write(vbCrLf)

        sw1.Write(kukakuhito)
        sw1.Write(vbCrLf)

        sw1.Write(kukakumise)
        sw1.Write(vbCrLf)

        sw1.Write(Suri)
        sw1.Write(vbCrLf)

        sw1.Write(Iuri)
        sw1.Write(vbCrLf)

        sw1.Write(Zuri)
        sw1.Write(vbCrLf)

        sw1.Write(Duri)
        sw1.Write(vbCrLf)

        sw1.Write(Yuri)
        sw1.Write(vbCrLf)

        sw1.Write(ev)
        sw1.Write(vbCrLf)

        sw1.Write(evhou)
        sw1.Write(vbCrLf)

        sw1.Write(eveninki)
        sw1.Write(vbCrLf)

        sw1.Write(evecan)
        sw1.Write(vbCrLf)

        '=======市民保存=========
        Dim i As Integer = 1

        ' This runs for i = 1 through 36 and writes 72 lines, matching the citizen loop in the
        ' loader.
        Do

            sw1.Write(aikon(i))
            sw1.Write(vbCrLf)

            sw1.Write(ninzu(i))
            sw1.Write(vbCrLf)

            i = i + 1

        Loop Until i > 36

        '=======建物保存=========
        Dim j As Integer = 1

        ' Writes 5 records of 24 lines each, 120 lines in total.
        Do

            sw1.Write(tenpo(j))
            sw1.Write(vbCrLf)

            sw1.Write(tv(j))
            sw1.Write(vbCrLf)

            sw1.Write(rd(j))
            sw1.Write(vbCrLf)

            sw1.Write(dm(j))
            sw1.Write(vbCrLf)

            sw1.Write(tvhou(j))
            sw1.Write(vbCrLf)

            sw1.Write(rdhou(j))
            sw1.Write(vbCrLf)

            sw1.Write(dmhou(j))
            sw1.Write(vbCrLf)

            sw1.Write(baika(j))
            sw1.Write(vbCrLf)

            sw1.Write(Skazu(j))
            sw1.Write(vbCrLf)

            sw1.Write(Ikazu(j))
            sw1.Write(vbCrLf)

            sw1.Write(Zkazu(j))
            sw1.Write(vbCrLf)

            sw1.Write(Dkazu(j))
            sw1.Write(vbCrLf)

            sw1.Write(Ykazu(j))
            sw1.Write(vbCrLf)

            sw1.Write(Smise(j))
            sw1.Write(vbCrLf)

            sw1.Write(Imise(j))
            sw1.Write(vbCrLf)

            sw1.Write(Zmise(j))
            sw1.Write(vbCrLf)

            sw1.Write(Dmise(j))
            sw1.Write(vbCrLf)

            sw1.Write(Ymise(j))
            sw1.Write(vbCrLf)

            sw1.Write(urimise(j))
            sw1.Write(vbCrLf)

            sw1.Write(zenmise(j))
            sw1.Write(vbCrLf)

            sw1.Write(kyakumise(j))
            sw1.Write(vbCrLf)

            sw1.Write(ninkimise(j))
            sw1.Write(vbCrLf)

            sw1.Write(urine(j))
            sw1.Write(vbCrLf)

            sw1.Write(zengetu(j))
            sw1.Write(vbCrLf)

            j = j + 1

        Loop Until j > 5

        ' Close flushes the buffered text to disk, so the confirmation message is shown only after
        ' the data is written.
        sw1.Close()														'ファイルを閉じる

        MessageBox.Show("書き込みました", "セーブ")										'メッセージしゅつりょく

    End Sub
End Class
