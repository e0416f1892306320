<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRank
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRank))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblKengai = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblRank1 = New System.Windows.Forms.Label()
        Me.lblRank2 = New System.Windows.Forms.Label()
        Me.lblRank3 = New System.Windows.Forms.Label()
        Me.lblRank4 = New System.Windows.Forms.Label()
        Me.lblRank5 = New System.Windows.Forms.Label()
        Me.lblRank6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "第１位"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(36, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "第２位"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 175)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 29)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "第３位"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 29)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "第４位"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(36, 275)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 29)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "第５位"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(71, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 35)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "総合ランキング"
        '
        'lblKengai
        '
        Me.lblKengai.AutoSize = True
        Me.lblKengai.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKengai.Location = New System.Drawing.Point(56, 330)
        Me.lblKengai.Name = "lblKengai"
        Me.lblKengai.Size = New System.Drawing.Size(71, 29)
        Me.lblKengai.TabIndex = 6
        Me.lblKengai.Text = "圏外"
        Me.lblKengai.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(115, 377)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 43)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lblRank1
        '
        Me.lblRank1.AutoSize = True
        Me.lblRank1.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRank1.Location = New System.Drawing.Point(143, 75)
        Me.lblRank1.Name = "lblRank1"
        Me.lblRank1.Size = New System.Drawing.Size(157, 29)
        Me.lblRank1.TabIndex = 8
        Me.lblRank1.Text = "10000000pt"
        '
        'lblRank2
        '
        Me.lblRank2.AutoSize = True
        Me.lblRank2.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRank2.Location = New System.Drawing.Point(143, 125)
        Me.lblRank2.Name = "lblRank2"
        Me.lblRank2.Size = New System.Drawing.Size(142, 29)
        Me.lblRank2.TabIndex = 9
        Me.lblRank2.Text = "8000000pt"
        '
        'lblRank3
        '
        Me.lblRank3.AutoSize = True
        Me.lblRank3.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRank3.Location = New System.Drawing.Point(143, 175)
        Me.lblRank3.Name = "lblRank3"
        Me.lblRank3.Size = New System.Drawing.Size(142, 29)
        Me.lblRank3.TabIndex = 10
        Me.lblRank3.Text = "5000000pt"
        '
        'lblRank4
        '
        Me.lblRank4.AutoSize = True
        Me.lblRank4.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRank4.Location = New System.Drawing.Point(143, 225)
        Me.lblRank4.Name = "lblRank4"
        Me.lblRank4.Size = New System.Drawing.Size(142, 29)
        Me.lblRank4.TabIndex = 11
        Me.lblRank4.Text = "3000000pt"
        '
        'lblRank5
        '
        Me.lblRank5.AutoSize = True
        Me.lblRank5.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRank5.Location = New System.Drawing.Point(143, 275)
        Me.lblRank5.Name = "lblRank5"
        Me.lblRank5.Size = New System.Drawing.Size(142, 29)
        Me.lblRank5.TabIndex = 12
        Me.lblRank5.Text = "1000000pt"
        '
        'lblRank6
        '
        Me.lblRank6.AutoSize = True
        Me.lblRank6.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblRank6.ForeColor = System.Drawing.Color.Red
        Me.lblRank6.Location = New System.Drawing.Point(143, 330)
        Me.lblRank6.Name = "lblRank6"
        Me.lblRank6.Size = New System.Drawing.Size(111, 29)
        Me.lblRank6.TabIndex = 13
        Me.lblRank6.Text = "500pt★"
        Me.lblRank6.Visible = False
        '
        'frmRank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 442)
        Me.Controls.Add(Me.lblRank6)
        Me.Controls.Add(Me.lblRank5)
        Me.Controls.Add(Me.lblRank4)
        Me.Controls.Add(Me.lblRank3)
        Me.Controls.Add(Me.lblRank2)
        Me.Controls.Add(Me.lblRank1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblKengai)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmRank"
        Me.Text = "frmRank"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblKengai As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblRank1 As System.Windows.Forms.Label
    Friend WithEvents lblRank2 As System.Windows.Forms.Label
    Friend WithEvents lblRank3 As System.Windows.Forms.Label
    Friend WithEvents lblRank4 As System.Windows.Forms.Label
    Friend WithEvents lblRank5 As System.Windows.Forms.Label
    Friend WithEvents lblRank6 As System.Windows.Forms.Label
End Class
