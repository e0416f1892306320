<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMise
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMise))
        Me.lbluriage = New System.Windows.Forms.Label()
        Me.lblzengetu = New System.Windows.Forms.Label()
        Me.lblkyaku = New System.Windows.Forms.Label()
        Me.lblninki = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnYsiire = New System.Windows.Forms.Button()
        Me.nudYsiire = New System.Windows.Forms.NumericUpDown()
        Me.nudDsiire = New System.Windows.Forms.NumericUpDown()
        Me.lblYtanka = New System.Windows.Forms.Label()
        Me.btnDsiire = New System.Windows.Forms.Button()
        Me.lblDtanka = New System.Windows.Forms.Label()
        Me.nudZsiire = New System.Windows.Forms.NumericUpDown()
        Me.btnZsiire = New System.Windows.Forms.Button()
        Me.lblZtanka = New System.Windows.Forms.Label()
        Me.btnIsiire = New System.Windows.Forms.Button()
        Me.nudIsiire = New System.Windows.Forms.NumericUpDown()
        Me.lblItanka = New System.Windows.Forms.Label()
        Me.lblStanka = New System.Windows.Forms.Label()
        Me.nudSsiire = New System.Windows.Forms.NumericUpDown()
        Me.btnSsiire = New System.Windows.Forms.Button()
        Me.lblYzaiko = New System.Windows.Forms.Label()
        Me.lblDzaiko = New System.Windows.Forms.Label()
        Me.lblZzaiko = New System.Windows.Forms.Label()
        Me.lblIzaiko = New System.Windows.Forms.Label()
        Me.lblSzaiko = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnDm = New System.Windows.Forms.Button()
        Me.btnRd = New System.Windows.Forms.Button()
        Me.btnTv = New System.Windows.Forms.Button()
        Me.btnEve = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.btnMiseuri = New System.Windows.Forms.Button()
        Me.cmbUrine = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudYsiire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDsiire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudZsiire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudIsiire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSsiire, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbluriage
        '
        Me.lbluriage.AutoSize = True
        Me.lbluriage.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbluriage.Location = New System.Drawing.Point(13, 25)
        Me.lbluriage.Name = "lbluriage"
        Me.lbluriage.Size = New System.Drawing.Size(121, 16)
        Me.lbluriage.TabIndex = 2
        Me.lbluriage.Text = "売上高：F$10000"
        '
        'lblzengetu
        '
        Me.lblzengetu.AutoSize = True
        Me.lblzengetu.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblzengetu.Location = New System.Drawing.Point(74, 51)
        Me.lblzengetu.Name = "lblzengetu"
        Me.lblzengetu.Size = New System.Drawing.Size(32, 16)
        Me.lblzengetu.TabIndex = 3
        Me.lblzengetu.Text = "±0"
        '
        'lblkyaku
        '
        Me.lblkyaku.AutoSize = True
        Me.lblkyaku.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblkyaku.Location = New System.Drawing.Point(13, 81)
        Me.lblkyaku.Name = "lblkyaku"
        Me.lblkyaku.Size = New System.Drawing.Size(40, 16)
        Me.lblkyaku.TabIndex = 4
        Me.lblkyaku.Text = "客数"
        '
        'lblninki
        '
        Me.lblninki.AutoSize = True
        Me.lblninki.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblninki.Location = New System.Drawing.Point(13, 109)
        Me.lblninki.Name = "lblninki"
        Me.lblninki.Size = New System.Drawing.Size(40, 16)
        Me.lblninki.TabIndex = 5
        Me.lblninki.Text = "人気"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbluriage)
        Me.GroupBox1.Controls.Add(Me.lblninki)
        Me.GroupBox1.Controls.Add(Me.lblzengetu)
        Me.GroupBox1.Controls.Add(Me.lblkyaku)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(25, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(189, 134)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "本店"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "前月比："
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnYsiire)
        Me.GroupBox2.Controls.Add(Me.nudYsiire)
        Me.GroupBox2.Controls.Add(Me.nudDsiire)
        Me.GroupBox2.Controls.Add(Me.lblYtanka)
        Me.GroupBox2.Controls.Add(Me.btnDsiire)
        Me.GroupBox2.Controls.Add(Me.lblDtanka)
        Me.GroupBox2.Controls.Add(Me.nudZsiire)
        Me.GroupBox2.Controls.Add(Me.btnZsiire)
        Me.GroupBox2.Controls.Add(Me.lblZtanka)
        Me.GroupBox2.Controls.Add(Me.btnIsiire)
        Me.GroupBox2.Controls.Add(Me.nudIsiire)
        Me.GroupBox2.Controls.Add(Me.lblItanka)
        Me.GroupBox2.Controls.Add(Me.lblStanka)
        Me.GroupBox2.Controls.Add(Me.nudSsiire)
        Me.GroupBox2.Controls.Add(Me.btnSsiire)
        Me.GroupBox2.Controls.Add(Me.lblYzaiko)
        Me.GroupBox2.Controls.Add(Me.lblDzaiko)
        Me.GroupBox2.Controls.Add(Me.lblZzaiko)
        Me.GroupBox2.Controls.Add(Me.lblIzaiko)
        Me.GroupBox2.Controls.Add(Me.lblSzaiko)
        Me.GroupBox2.Location = New System.Drawing.Point(231, 21)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(138, 326)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "在庫"
        '
        'btnYsiire
        '
        Me.btnYsiire.Location = New System.Drawing.Point(89, 263)
        Me.btnYsiire.Name = "btnYsiire"
        Me.btnYsiire.Size = New System.Drawing.Size(38, 22)
        Me.btnYsiire.TabIndex = 19
        Me.btnYsiire.Text = "仕入"
        Me.btnYsiire.UseVisualStyleBackColor = True
        '
        'nudYsiire
        '
        Me.nudYsiire.Location = New System.Drawing.Point(89, 293)
        Me.nudYsiire.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudYsiire.Name = "nudYsiire"
        Me.nudYsiire.Size = New System.Drawing.Size(38, 19)
        Me.nudYsiire.TabIndex = 18
        '
        'nudDsiire
        '
        Me.nudDsiire.Location = New System.Drawing.Point(89, 233)
        Me.nudDsiire.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudDsiire.Name = "nudDsiire"
        Me.nudDsiire.Size = New System.Drawing.Size(38, 19)
        Me.nudDsiire.TabIndex = 13
        '
        'lblYtanka
        '
        Me.lblYtanka.AutoSize = True
        Me.lblYtanka.Location = New System.Drawing.Point(14, 295)
        Me.lblYtanka.Name = "lblYtanka"
        Me.lblYtanka.Size = New System.Drawing.Size(52, 12)
        Me.lblYtanka.TabIndex = 17
        Me.lblYtanka.Text = "(@F$300)"
        '
        'btnDsiire
        '
        Me.btnDsiire.Location = New System.Drawing.Point(89, 203)
        Me.btnDsiire.Name = "btnDsiire"
        Me.btnDsiire.Size = New System.Drawing.Size(38, 19)
        Me.btnDsiire.TabIndex = 16
        Me.btnDsiire.Text = "仕入"
        Me.btnDsiire.UseVisualStyleBackColor = True
        '
        'lblDtanka
        '
        Me.lblDtanka.AutoSize = True
        Me.lblDtanka.Location = New System.Drawing.Point(14, 235)
        Me.lblDtanka.Name = "lblDtanka"
        Me.lblDtanka.Size = New System.Drawing.Size(52, 12)
        Me.lblDtanka.TabIndex = 15
        Me.lblDtanka.Text = "(@F$500)"
        '
        'nudZsiire
        '
        Me.nudZsiire.Location = New System.Drawing.Point(89, 173)
        Me.nudZsiire.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudZsiire.Name = "nudZsiire"
        Me.nudZsiire.Size = New System.Drawing.Size(38, 19)
        Me.nudZsiire.TabIndex = 14
        '
        'btnZsiire
        '
        Me.btnZsiire.Location = New System.Drawing.Point(89, 143)
        Me.btnZsiire.Name = "btnZsiire"
        Me.btnZsiire.Size = New System.Drawing.Size(38, 19)
        Me.btnZsiire.TabIndex = 13
        Me.btnZsiire.Text = "仕入"
        Me.btnZsiire.UseVisualStyleBackColor = True
        '
        'lblZtanka
        '
        Me.lblZtanka.AutoSize = True
        Me.lblZtanka.Location = New System.Drawing.Point(14, 175)
        Me.lblZtanka.Name = "lblZtanka"
        Me.lblZtanka.Size = New System.Drawing.Size(68, 12)
        Me.lblZtanka.TabIndex = 12
        Me.lblZtanka.Text = "(@F$200) ×"
        '
        'btnIsiire
        '
        Me.btnIsiire.Location = New System.Drawing.Point(89, 83)
        Me.btnIsiire.Name = "btnIsiire"
        Me.btnIsiire.Size = New System.Drawing.Size(38, 19)
        Me.btnIsiire.TabIndex = 11
        Me.btnIsiire.Text = "仕入"
        Me.btnIsiire.UseVisualStyleBackColor = True
        '
        'nudIsiire
        '
        Me.nudIsiire.Location = New System.Drawing.Point(89, 113)
        Me.nudIsiire.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudIsiire.Name = "nudIsiire"
        Me.nudIsiire.Size = New System.Drawing.Size(38, 19)
        Me.nudIsiire.TabIndex = 10
        '
        'lblItanka
        '
        Me.lblItanka.AutoSize = True
        Me.lblItanka.Location = New System.Drawing.Point(14, 115)
        Me.lblItanka.Name = "lblItanka"
        Me.lblItanka.Size = New System.Drawing.Size(68, 12)
        Me.lblItanka.TabIndex = 9
        Me.lblItanka.Text = "(@F$200) ×"
        '
        'lblStanka
        '
        Me.lblStanka.AutoSize = True
        Me.lblStanka.Location = New System.Drawing.Point(14, 55)
        Me.lblStanka.Name = "lblStanka"
        Me.lblStanka.Size = New System.Drawing.Size(68, 12)
        Me.lblStanka.TabIndex = 8
        Me.lblStanka.Text = "(@F$100) ×"
        '
        'nudSsiire
        '
        Me.nudSsiire.Location = New System.Drawing.Point(89, 53)
        Me.nudSsiire.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudSsiire.Name = "nudSsiire"
        Me.nudSsiire.Size = New System.Drawing.Size(38, 19)
        Me.nudSsiire.TabIndex = 7
        '
        'btnSsiire
        '
        Me.btnSsiire.Location = New System.Drawing.Point(89, 23)
        Me.btnSsiire.Name = "btnSsiire"
        Me.btnSsiire.Size = New System.Drawing.Size(38, 22)
        Me.btnSsiire.TabIndex = 6
        Me.btnSsiire.Text = "仕入"
        Me.btnSsiire.UseVisualStyleBackColor = True
        '
        'lblYzaiko
        '
        Me.lblYzaiko.AutoSize = True
        Me.lblYzaiko.Location = New System.Drawing.Point(9, 266)
        Me.lblYzaiko.Name = "lblYzaiko"
        Me.lblYzaiko.Size = New System.Drawing.Size(35, 12)
        Me.lblYzaiko.TabIndex = 4
        Me.lblYzaiko.Text = "薬品："
        '
        'lblDzaiko
        '
        Me.lblDzaiko.AutoSize = True
        Me.lblDzaiko.Location = New System.Drawing.Point(9, 206)
        Me.lblDzaiko.Name = "lblDzaiko"
        Me.lblDzaiko.Size = New System.Drawing.Size(35, 12)
        Me.lblDzaiko.TabIndex = 3
        Me.lblDzaiko.Text = "電機："
        '
        'lblZzaiko
        '
        Me.lblZzaiko.AutoSize = True
        Me.lblZzaiko.Location = New System.Drawing.Point(9, 146)
        Me.lblZzaiko.Name = "lblZzaiko"
        Me.lblZzaiko.Size = New System.Drawing.Size(35, 12)
        Me.lblZzaiko.TabIndex = 2
        Me.lblZzaiko.Text = "雑貨："
        '
        'lblIzaiko
        '
        Me.lblIzaiko.AutoSize = True
        Me.lblIzaiko.Location = New System.Drawing.Point(9, 85)
        Me.lblIzaiko.Name = "lblIzaiko"
        Me.lblIzaiko.Size = New System.Drawing.Size(35, 12)
        Me.lblIzaiko.TabIndex = 1
        Me.lblIzaiko.Text = "衣類："
        '
        'lblSzaiko
        '
        Me.lblSzaiko.AutoSize = True
        Me.lblSzaiko.Location = New System.Drawing.Point(9, 28)
        Me.lblSzaiko.Name = "lblSzaiko"
        Me.lblSzaiko.Size = New System.Drawing.Size(35, 12)
        Me.lblSzaiko.TabIndex = 0
        Me.lblSzaiko.Text = "食品："
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnDm)
        Me.GroupBox3.Controls.Add(Me.btnRd)
        Me.GroupBox3.Controls.Add(Me.btnTv)
        Me.GroupBox3.Location = New System.Drawing.Point(25, 172)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(189, 143)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "販売促進"
        '
        'btnDm
        '
        Me.btnDm.Location = New System.Drawing.Point(16, 98)
        Me.btnDm.Name = "btnDm"
        Me.btnDm.Size = New System.Drawing.Size(157, 32)
        Me.btnDm.TabIndex = 3
        Me.btnDm.Text = "チラシ（F$：2000）"
        Me.btnDm.UseVisualStyleBackColor = True
        '
        'btnRd
        '
        Me.btnRd.Location = New System.Drawing.Point(16, 60)
        Me.btnRd.Name = "btnRd"
        Me.btnRd.Size = New System.Drawing.Size(157, 32)
        Me.btnRd.TabIndex = 2
        Me.btnRd.Text = "ラジオ（F$：5000）"
        Me.btnRd.UseVisualStyleBackColor = True
        '
        'btnTv
        '
        Me.btnTv.Location = New System.Drawing.Point(16, 22)
        Me.btnTv.Name = "btnTv"
        Me.btnTv.Size = New System.Drawing.Size(157, 32)
        Me.btnTv.TabIndex = 1
        Me.btnTv.Text = "テレビ（F$：10000）"
        Me.btnTv.UseVisualStyleBackColor = True
        '
        'btnEve
        '
        Me.btnEve.Location = New System.Drawing.Point(25, 364)
        Me.btnEve.Name = "btnEve"
        Me.btnEve.Size = New System.Drawing.Size(93, 26)
        Me.btnEve.TabIndex = 13
        Me.btnEve.Text = "イベント"
        Me.btnEve.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(276, 364)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(93, 26)
        Me.Button10.TabIndex = 14
        Me.Button10.Text = "閉じる"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'btnMiseuri
        '
        Me.btnMiseuri.Location = New System.Drawing.Point(151, 364)
        Me.btnMiseuri.Name = "btnMiseuri"
        Me.btnMiseuri.Size = New System.Drawing.Size(93, 26)
        Me.btnMiseuri.TabIndex = 15
        Me.btnMiseuri.Text = "店舗売却"
        Me.btnMiseuri.UseVisualStyleBackColor = True
        '
        'cmbUrine
        '
        Me.cmbUrine.FormattingEnabled = True
        Me.cmbUrine.Location = New System.Drawing.Point(102, 325)
        Me.cmbUrine.Name = "cmbUrine"
        Me.cmbUrine.Size = New System.Drawing.Size(55, 20)
        Me.cmbUrine.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 328)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 12)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "売価は単価の"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(163, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 12)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "倍で販売"
        '
        'frmMise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(398, 402)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbUrine)
        Me.Controls.Add(Me.btnMiseuri)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.btnEve)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMise"
        Me.Text = "frmMise1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudYsiire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDsiire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudZsiire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudIsiire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSsiire, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbluriage As System.Windows.Forms.Label
    Friend WithEvents lblzengetu As System.Windows.Forms.Label
    Friend WithEvents lblkyaku As System.Windows.Forms.Label
    Friend WithEvents lblninki As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSsiire As System.Windows.Forms.Button
    Friend WithEvents lblYzaiko As System.Windows.Forms.Label
    Friend WithEvents lblDzaiko As System.Windows.Forms.Label
    Friend WithEvents lblZzaiko As System.Windows.Forms.Label
    Friend WithEvents lblIzaiko As System.Windows.Forms.Label
    Friend WithEvents lblSzaiko As System.Windows.Forms.Label
    Friend WithEvents nudSsiire As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblItanka As System.Windows.Forms.Label
    Friend WithEvents lblStanka As System.Windows.Forms.Label
    Friend WithEvents nudYsiire As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudDsiire As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblYtanka As System.Windows.Forms.Label
    Friend WithEvents btnDsiire As System.Windows.Forms.Button
    Friend WithEvents lblDtanka As System.Windows.Forms.Label
    Friend WithEvents nudZsiire As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnZsiire As System.Windows.Forms.Button
    Friend WithEvents lblZtanka As System.Windows.Forms.Label
    Friend WithEvents btnIsiire As System.Windows.Forms.Button
    Friend WithEvents nudIsiire As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnDm As System.Windows.Forms.Button
    Friend WithEvents btnRd As System.Windows.Forms.Button
    Friend WithEvents btnTv As System.Windows.Forms.Button
    Friend WithEvents btnEve As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents btnMiseuri As System.Windows.Forms.Button
    Friend WithEvents btnYsiire As System.Windows.Forms.Button
    Friend WithEvents cmbUrine As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
