' Works out the player's total score and places it in a five-entry high-score table stored in
' class.dat. The five stored scores are read as integers, and the new score is compared against
' them from first place down. It is inserted at the first place it equals or beats, and the lower
' entries shift down one. The labels show the table with the new entry in red and starred. The
' five entries are then written back, replacing the file.
Imports System.IO
Public Class frmRank

    Private Sub frmRank_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '-------------------------------------
        '　名前　: frmRank_Load
        '　機能　: 必要な計算を行い
        '　　　　: Form 上に表示します。
        '  変数　：　なし
        '　戻値　: 戻り値無し
        '-------------------------------------

        Dim hitoRank, kasseiRank, misekazuRank, bousaiRank, tianRank, eiseiRank, ninkiRank, kaneRank As Integer '計算に必要な変数
        Dim inp As String   'ランキングファイル編集のための文字列
        Dim class1, class2, class3, class4, class5 As Integer   'ランキング用変数
        hitoRank = hito * 100   '人口得点計算
        kasseiRank = kassei * 1000  '活性得点計算
        misekazuRank = misekazu * 500000    '店舗数得点計算
        bousaiRank = bousai * 100 '防災得点計算
        tianRank = tian * 100   '治安得点計算
        eiseiRank = eisei * 100 '衛生得点計算
        ' The five entries of ninkimise are summed from index 1, so index 0 is not counted.
        ninkiRank = (ninkimise(1) + ninkimise(2) + ninkimise(3) + ninkimise(4) + ninkimise(5)) * 100    '人気店舗得点計算
        ' The weighted parts are added to kane to give the total that is ranked.
        kaneRank = kane + hitoRank + kasseiRank + misekazuRank + bousaiRank + tianRank + eiseiRank + ninkiRank    '金の得点計算を行い、総合得点を導き出す

        ' The relative path resolves against the current working directory, and the file must
        ' already hold at least five lines.
        Dim objStreamReader As New StreamReader("class.dat", System.Text.Encoding.GetEncoding("shift_jis")) 'ランキングファイルの読み込み
        '上位５位のランキングを読み込む
        inp = ""
        inp = objStreamReader.ReadLine()
        ' Each line is converted to Integer implicitly, so a line that is not a whole number
        ' throws here.
        class1 = inp
        inp = objStreamReader.ReadLine()
        class2 = inp
        inp = objStreamReader.ReadLine()
        class3 = inp
        inp = objStreamReader.ReadLine()
        class4 = inp
        inp = objStreamReader.ReadLine()
        class5 = inp
        ' The reader is closed before the same file is reopened for writing below.
        objStreamReader.Close()

        '  Form上にランキングを表示

        If (kaneRank >= class1) Then
            'もし今プレイしたプレイヤーが1位だったら……
            '1位2位3位4位5位の順位を入れ替え、Formに反映し、今プレイした人を1位にする
            '今プレイした人の得点が5位よりも低かった場合、ランキングに加えず、Formにて「圏外」と表示する

            class5 = class4
            ' The copies run bottom-up, so each slot is read before it is overwritten; the old
            ' fifth score drops off.
            class4 = class3
            class3 = class2
            class2 = class1
            class1 = kaneRank

            ' Red text and a star mark where the new score landed.
            lblRank1.ForeColor = Color.Red
            lblRank1.Text = class1 & "pt★"
            lblRank2.Text = class2 & "pt"
            lblRank3.Text = class3 & "pt"
            lblRank4.Text = class4 & "pt"
            lblRank5.Text = class5 & "pt"

        ElseIf (kaneRank >= class2) Then
            'もし今プレイしたプレイヤーが2位だったら……
            '2位3位4位5位の順位を入れ替え、Formに反映し、今プレイした人を2位にする
            '今プレイした人の得点が5位よりも低かった場合、ランキングに加えず、Formにて「圏外」と表示する
            class5 = class4
            class4 = class3
            class3 = class2
            class2 = kaneRank

            lblRank2.ForeColor = Color.Red
            lblRank1.Text = class1 & "pt"
            lblRank2.Text = class2 & "pt★"
            lblRank3.Text = class3 & "pt"
            lblRank4.Text = class4 & "pt"
            lblRank5.Text = class5 & "pt"

        ElseIf (kaneRank >= class3) Then
            'もし今プレイしたプレイヤーが3位だったら……
            '3位4位5位の順位を入れ替え、Formに反映し、今プレイした人を3位にする
            '今プレイした人の得点が5位よりも低かった場合、ランキングに加えず、Formにて「圏外」と表示する
            class5 = class4
            class4 = class3
            ' For example, with stored scores 900, 700, 500, 300, 100 and a new score of 600, this
            ' branch gives 900, 700, 600, 500, 300, and 100 is discarded.
            class3 = kaneRank

            lblRank3.ForeColor = Color.Red
            lblRank1.Text = class1 & "pt"
            lblRank2.Text = class2 & "pt"
            lblRank3.Text = class3 & "pt★"
            lblRank4.Text = class4 & "pt"
            lblRank5.Text = class5 & "pt"

        ElseIf (kaneRank >= class4) Then
            'もし今プレイしたプレイヤーが4位だったら……
            '4位5位の順位を入れ替え、Formに反映し、今プレイした人を4位にする
            '今プレイした人の得点が5位よりも低かった場合、ランキングに加えず、Formにて「圏外」と表示する
            class5 = class4
            class4 = kaneRank

            lblRank4.ForeColor = Color.Red
            lblRank1.Text = class1 & "pt"
            lblRank2.Text = class2 & "pt"
            lblRank3.Text = class3 & "pt"
            lblRank4.Text = class4 & "pt★"
            lblRank5.Text = class5 & "pt"

        ElseIf (kaneRank >= class5) Then
            'もし今プレイしたプレイヤーが5位だったら……
            '5位の順位を入れ替え、Formに反映し、今プレイした人を5位にする
            '今プレイした人の得点が5位よりも低かった場合、ランキングに加えず、Formにて「圏外」と表示する
            class5 = kaneRank
            lblRank5.ForeColor = Color.Red
            lblRank1.Text = class1 & "pt"
            lblRank2.Text = class2 & "pt"
            lblRank3.Text = class3 & "pt"
            lblRank4.Text = class4 & "pt"
            lblRank5.Text = class5 & "pt★"
            '圏外だった場合
        Else

            ' When the score misses the table, the five scores stay unchanged and are written back
            ' as they were.
            lblRank1.Text = class1 & "pt"
            lblRank2.Text = class2 & "pt"
            lblRank3.Text = class3 & "pt"
            lblRank4.Text = class4 & "pt"
            lblRank5.Text = class5 & "pt"
            ' The sixth label shows only the out-of-ranking score and is never saved.
            lblRank6.ForeColor = Color.Red
            lblRank6.Text = kaneRank & "pt★"
            lblKengai.Visible = True
            lblRank6.Visible = True
        End If

        ' Passing False truncates the file, so it always ends up with exactly five lines separated
        ' by CRLF.
        Dim objStreamWrite As New StreamWriter("class.dat", False, System.Text.Encoding.GetEncoding("shift_jis"))  '新しいランキングを新規作成し、書き込み用のインスタンスを作る

        objStreamWrite.Write(class1)    '用意された変数の数だけ行う
        objStreamWrite.Write(vbCrLf)    '改行
        objStreamWrite.Write(class2)
        objStreamWrite.Write(vbCrLf)
        objStreamWrite.Write(class3)
        objStreamWrite.Write(vbCrLf)
        objStreamWrite.Write(class4)
        objStreamWrite.Write(vbCrLf)
        objStreamWrite.Write(class5)
        objStreamWrite.Write(vbCrLf)

        'インスタンスを停止してファイルを閉じる
        objStreamWrite.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closing the form is the only action of this button.
        Me.Close()
    End Sub
End Class
