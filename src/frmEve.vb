''' <summary>
''' A dialog for buying one of six events, each with a fixed cost in kane and a random eveninki
''' range. While it is open, form1 and frmMise are disabled, and FormClosed enables them again. Each
''' purchase button checks the funds and asks Yes/No. It then draws eveninki, deducts the cost,
''' refreshes form1.lblkane, sets ev and evhou to the event number 1–6, sets evecan to 1 and closes.
''' FormClosed reads evecan and disables frmMise.btnEve after a purchase, so Load must reset evecan
''' first.
''' </summary>
Public Class frmEve
    Private Sub frmEve_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Disabling both other forms keeps input on this dialog until FormClosed enables them
        ' again.
        form1.Enabled = False
        frmMise.Enabled = False
        ' Without this reset, an evecan of 1 left from an earlier purchase would disable btnEve
        ' even when this visit is cancelled.
        evecan = 0
        Me.Text = namae
    End Sub

    Private Sub frmEve_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' evecan is 1 only when a purchase handler ran to its end. Closing through Button7 or the
        ' window frame leaves it at 0, so btnEve stays usable.
        If evecan = 1 Then
            frmMise.btnEve.Enabled = False
        End If
        frmMise.Enabled = True
        form1.Enabled = True
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim r As New Random()
        ' The test is strict, so kane of exactly 2000 is accepted and leaves 0. When funds are
        ' short, only a notice appears and nothing changes.
        If 2000 > kane Then
            MessageBox.Show("資金が足りません", "福引")
        Else
            Dim result As DialogResult
            result = MessageBox.Show("費用がF$2000になります" & vbCrLf & "福引を行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' Random.Next excludes its upper bound, so the +1 makes this 10 to 20 inclusive.
                eveninki = r.Next(10, 20 + 1)
                kane = kane - 2000
                form1.lblkane.Text = "資金：F$" & kane
                ' ev and evhou both get this button's event number; the other buttons use 2 to 6.
                ev = 1
                evhou = 1
                ' This is set before Close because Close raises FormClosed, which reads it.
                evecan = 1
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim r As New Random()
        If 3000 > kane Then
            MessageBox.Show("資金が足りません", "特売")
        Else
            Dim result As DialogResult
            result = MessageBox.Show("費用がF$3000になります" & vbCrLf & "特売を行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' Inclusive range is 20 to 40; each event's upper bound is twice its lower bound.
                eveninki = r.Next(20, 40 + 1)
                kane = kane - 3000
                form1.lblkane.Text = "資金：F$" & kane
                ev = 2
                evhou = 2
                evecan = 1
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim r As New Random()
        If 8000 > kane Then
            MessageBox.Show("資金が足りません", "コンサート")
        Else
            Dim result As DialogResult
            result = MessageBox.Show("費用がF$8000になります" & vbCrLf & "コンサートを行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' Inclusive range is 30 to 60 for the 8000 cost.
                eveninki = r.Next(30, 60 + 1)
                kane = kane - 8000
                form1.lblkane.Text = "資金：F$" & kane
                ev = 3
                evhou = 3
                evecan = 1
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim r As New Random()
        If 15000 > kane Then
            MessageBox.Show("資金が足りません", "夜市")
        Else
            Dim result As DialogResult
            result = MessageBox.Show("費用がF$15000になります" & vbCrLf & "夜市を行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' Inclusive range is 40 to 80.
                eveninki = r.Next(40, 80 + 1)
                kane = kane - 15000
                form1.lblkane.Text = "資金：F$" & kane
                ev = 4
                evhou = 4
                evecan = 1
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim r As New Random()
        If 20000 > kane Then
            MessageBox.Show("資金が足りません", "花火大会")
        Else
            Dim result As DialogResult
            result = MessageBox.Show("費用がF$20000になります" & vbCrLf & "花火大会を行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' Inclusive range is 50 to 100.
                eveninki = r.Next(50, 100 + 1)
                kane = kane - 20000
                form1.lblkane.Text = "資金：F$" & kane
                ev = 5
                evhou = 5
                evecan = 1
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim r As New Random()
        If 50000 > kane Then
            MessageBox.Show("資金が足りません", "博覧会")
        Else
            Dim result As DialogResult
            result = MessageBox.Show("費用がF$50000になります" & vbCrLf & "博覧会を行いますか？", "確認", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' Inclusive range is 100 to 200, the widest and highest of the six, matching the
                ' largest cost.
                eveninki = r.Next(100, 200 + 1)
                kane = kane - 50000
                form1.lblkane.Text = "資金：F$" & kane
                ev = 6
                evhou = 6
                evecan = 1
                Me.Close()
            End If
        End If
    End Sub

End Class
