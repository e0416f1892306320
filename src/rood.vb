' Restores a saved game from map.dat, the file save.hozon writes, by reading one value per line in
' a fixed order into shared state and then refreshing the main form. The file holds 22 single
' values, then 36 pairs of aikon and ninzu, then 5 building records of 24 values each, which is
' 214 lines in all. Any field that is added or moved must change in both files the same way. After
' reading, the map is redrawn through mapload.map, the population is recomputed from ninzu, and
' the status labels are rewritten from the loaded values.
Imports System.IO
Imports System.Text
Public Class rood
    '===========読み込み============
    Public Shared Sub yomikomi()
        frmRank.Close()														'順位メニューが出てたら閉じる
        ' The relative path resolves against the current working directory. Shift_JIS must match
        ' the encoding save.hozon writes with, or Japanese text such as namae and tenpo comes back
        ' garbled.
        Dim sr1 As New StreamReader("map.dat", Encoding.GetEncoding("shift_jis"))	'ファイル読み込み

        Dim buf As String = ""													'データ格納用

        ' Each ReadLine consumes exactly one line, so a value's position in the file alone decides
        ' which variable it lands in. Once the file runs out, ReadLine returns Nothing for every
        ' further read.
        buf = sr1.ReadLine()													'変数市長名に一行読み込む
        namae = buf															'変数市長名にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数所持金に一行読み込む
        kane = buf															'変数所持金にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数人口に一行読み込む
        ' The population read here is replaced later by the sum of ninzu, so this read mainly
        ' keeps the file position in step.
        hito = buf															'変数人口にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数総客数に一行読み込む
        soukyaku = buf														'変数総客数にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数活性に一行読み込む
        kassei = buf														'変数活性にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数防災に一行読み込む
        bousai = buf														'変数防災にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数治安に一行読み込む
        tian = buf															'変数治安にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数衛生に一行読み込む
        eisei = buf														'変数衛生にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数年に一行読み込む
        nen = buf															'変数年にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数月に一行読み込む
        tuki = buf															'変数月にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数観光客に一行読み込む
        kankou = buf														'変数観光客にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数区画人口に一行読み込む
        kukakuhito = buf													'変数区画人口にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数区画ミセに一行読み込む
        kukakumise = buf													'変数区画ミセにバッファの中身を入れる

        buf = sr1.ReadLine()													'変数S区画住民数に一行読み込む
        Suri = buf														'変数S区画住民数にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数I区画住民数に一行読み込む
        Iuri = buf														'変数I区画住民数にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数Z区画住民数に一行読み込む
        Zuri = buf														'変数Z区画住民数にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数D区画住民数に一行読み込む
        Duri = buf														'変数D区画住民数にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数Y区画住民数に一行読み込む
        Yuri = buf														'変数Y区画住民数にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数イベント発生中に一行読み込む
        ev = buf															'変数イベント発生中にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数期間に一行読み込む
        evhou = buf															'変数期間にバッファの中身を入れる

        buf = sr1.ReadLine()													'変数イベントに一行読み込む
        eveninki = buf														'変数イベントにバッファの中身を入れる

        buf = sr1.ReadLine()													'変数改行イベントに一行読み込む
        evecan = buf														'変数改行イベントにバッファの中身を入れる

        '====市民読み込み====
        Dim i As Integer = 1

        ' Do ... Loop Until tests after the body, so the loop runs for i = 1 through 36 and fills
        ' indexes 1 to 36; index 0 is not touched here.
        Do

            buf = sr1.ReadLine()												'変数アイコン数に一行読み込む
            aikon(i) = buf												'変数アイコン数にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数住民数に一行読み込む
            ninzu(i) = buf												'変数住民数にバッファの中身を入れる

            i = i + 1

        Loop Until i > 36


        '=====建物読み込み======
        Dim j As Integer = 1

        ' Each of the 5 building records is 24 lines long, in the same field order save.hozon
        ' writes. A record with one line too few or too many shifts every later field.
        Do

            buf = sr1.ReadLine()												'変数建物名に一行読み込む
            tenpo(j) = buf												'変数建物名にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物のアイコンに一行読み込む
            tv(j) = buf													'変数この建物のアイコンにバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物のアイコンに一行読み込む
            rd(j) = buf													'変数この建物のアイコンにバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物のアイコンに一行読み込む
            dm(j) = buf													'変数この建物のアイコンにバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の保険に一行読み込む
            tvhou(j) = buf												'変数この建物の保険にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の保険に一行読み込む
            rdhou(j) = buf												'変数この建物の保険にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の保険に一行読み込む
            dmhou(j) = buf												'変数この建物の保険にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の売却価格に一行読み込む
            baika(j) = buf													'変数この建物の売却価格にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民数に一行読み込む
            Skazu(j) = buf												'変数この建物の住民数にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民数に一行読み込む
            Ikazu(j) = buf												'変数この建物の住民数にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民数に一行読み込む
            Zkazu(j) = buf												'変数この建物の住民数にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民数に一行読み込む
            Dkazu(j) = buf												'変数この建物の住民数にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民数に一行読み込む
            Ykazu(j) = buf												'変数この建物の住民数にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民のミセに一行読み込む
            Smise(j) = buf												'変数この建物の住民のミセにバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民のミセに一行読み込む
            Imise(j) = buf												'変数この建物の住民のミセにバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民のミセに一行読み込む
            Zmise(j) = buf												'変数この建物の住民のミセにバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民のミセに一行読み込む
            Dmise(j) = buf												'変数この建物の住民のミセにバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民のミセに一行読み込む
            Ymise(j) = buf												'変数この建物の住民のミセにバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の売却価格に一行読み込む
            urimise(j) = buf												'変数この建物の売却価格にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の売却価格に一行読み込む
            zenmise(j) = buf												'変数この建物の売却価格にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の売却価格に一行読み込む
            kyakumise(j) = buf												'変数この建物の売却価格にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の人気度に一行読み込む
            ninkimise(j) = buf												'変数この建物の人気度にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数税収に一行読み込む
            urine(j) = buf													'変数税収にバッファの中身を入れる

            buf = sr1.ReadLine()												'変数この建物の住民のミセに一行読み込む
            zengetu(j) = buf												'変数この建物の住民のミセにバッファの中身を入れる

            j = j + 1

        Loop Until j > 5

        ' Closing here releases the file before the screen work that follows.
        sr1.Close()														'ファイル閉じる
        ' The redraw runs only after every array is filled, so it sees the loaded data rather than
        ' a mix of old and new values.
        Call mapload.map()														'画面の書き換え

        form1.GroupBox1.Text = namae										'画面上の市長名に新しい市長名を入れる
        ' After any load, buttons 1 to 3 are disabled and 4 to 6 are enabled, whatever the file
        ' contained.
        form1.Button1.Enabled = False
        form1.Button2.Enabled = False
        form1.Button3.Enabled = False
        form1.Button4.Enabled = True
        form1.Button5.Enabled = True
        form1.Button6.Enabled = True

        ' The total population is rebuilt instead of taking the saved value. For example, ninzu(1)
        ' = 10, ninzu(2) = 4 and the rest 0 gives hito = 14.
        hito = 0														'人口を0に

        ' j is reused from the building loop, where it ended at 6. The For statement resets it to
        ' 1, and the range 1 to 36 matches the citizen loop, not the 5 buildings.
        For j = 1 To 36

            hito = hito + ninzu(j)												'全てのninzuの合計を人口に入れる

        Next

        ' Nothing in this method sets the colour back when nen is 5 or less.
        If nen > 5 Then

            form1.lblJikan.ForeColor = Color.Blue									'時間文字色をブルーに

        End If

        ' For nen = 3 and tuki = 7 the label reads "3年目 7月".
        form1.lblJikan.Text = nen & "年目 " & tuki & "月"							'ステータスをぐちゃぐちゃに
        form1.lblkane.Text = "資金：F$" & kane
        ' This shows the recomputed hito, not the value read from the third line.
        form1.lbljinkou.Text = "総人口：" & hito & "人"
        form1.lblsoukyaku.Text = "総客数：" & soukyaku & "人"
        form1.lblkassei.Text = "活性：" & kassei
        form1.lblbousai.Text = "防災：" & bousai
        form1.lbltian.Text = "治安：" & tian
        form1.lbleisei.Text = "衛生：" & eisei

        MessageBox.Show("読み込みました", "セーブ")										'メッセージしゅつりょく

    End Sub
End Class
