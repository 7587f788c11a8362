<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.Menu1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM01 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM02 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM03 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM04 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM05 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM06 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM07 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM08 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM09 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM14 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM17 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM18 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM19 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM20 = New System.Windows.Forms.ToolStripMenuItem
        Me.Menu4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM21 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM22 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM23 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM24 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM25 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM26 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM27 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM28 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM29 = New System.Windows.Forms.ToolStripMenuItem
        Me.ITEM30 = New System.Windows.Forms.ToolStripMenuItem
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblChumon = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblSeigenjikan = New System.Windows.Forms.Label
        Me.lblScore = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Menu1, Me.Menu2, Me.Menu3, Me.Menu4})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(314, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Menu1
        '
        Me.Menu1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM01})
        Me.Menu1.Name = "Menu1"
        Me.Menu1.Size = New System.Drawing.Size(75, 22)
        Me.Menu1.Text = "メニュー1"
        '
        'ITEM01
        '
        Me.ITEM01.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM02, Me.ITEM03, Me.ITEM05, Me.ITEM06})
        Me.ITEM01.Name = "ITEM01"
        Me.ITEM01.Size = New System.Drawing.Size(120, 22)
        Me.ITEM01.Text = "ITEM01"
        '
        'ITEM02
        '
        Me.ITEM02.Name = "ITEM02"
        Me.ITEM02.Size = New System.Drawing.Size(120, 22)
        Me.ITEM02.Text = "ITEM02"
        '
        'ITEM03
        '
        Me.ITEM03.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM04})
        Me.ITEM03.Name = "ITEM03"
        Me.ITEM03.Size = New System.Drawing.Size(120, 22)
        Me.ITEM03.Text = "ITEM03"
        '
        'ITEM04
        '
        Me.ITEM04.Name = "ITEM04"
        Me.ITEM04.Size = New System.Drawing.Size(120, 22)
        Me.ITEM04.Text = "ITEM04"
        '
        'ITEM05
        '
        Me.ITEM05.Name = "ITEM05"
        Me.ITEM05.Size = New System.Drawing.Size(120, 22)
        Me.ITEM05.Text = "ITEM05"
        '
        'ITEM06
        '
        Me.ITEM06.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM07, Me.ITEM08})
        Me.ITEM06.Name = "ITEM06"
        Me.ITEM06.Size = New System.Drawing.Size(120, 22)
        Me.ITEM06.Text = "ITEM06"
        '
        'ITEM07
        '
        Me.ITEM07.Name = "ITEM07"
        Me.ITEM07.Size = New System.Drawing.Size(120, 22)
        Me.ITEM07.Text = "ITEM07"
        '
        'ITEM08
        '
        Me.ITEM08.Name = "ITEM08"
        Me.ITEM08.Size = New System.Drawing.Size(120, 22)
        Me.ITEM08.Text = "ITEM08"
        '
        'Menu2
        '
        Me.Menu2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM09})
        Me.Menu2.Name = "Menu2"
        Me.Menu2.Size = New System.Drawing.Size(75, 22)
        Me.Menu2.Text = "メニュー2"
        '
        'ITEM09
        '
        Me.ITEM09.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM10, Me.ITEM14})
        Me.ITEM09.Name = "ITEM09"
        Me.ITEM09.Size = New System.Drawing.Size(120, 22)
        Me.ITEM09.Text = "ITEM09"
        '
        'ITEM10
        '
        Me.ITEM10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM11, Me.ITEM12, Me.ITEM13})
        Me.ITEM10.Name = "ITEM10"
        Me.ITEM10.Size = New System.Drawing.Size(120, 22)
        Me.ITEM10.Text = "ITEM10"
        '
        'ITEM11
        '
        Me.ITEM11.Name = "ITEM11"
        Me.ITEM11.Size = New System.Drawing.Size(120, 22)
        Me.ITEM11.Text = "ITEM11"
        '
        'ITEM12
        '
        Me.ITEM12.Name = "ITEM12"
        Me.ITEM12.Size = New System.Drawing.Size(120, 22)
        Me.ITEM12.Text = "ITEM12"
        '
        'ITEM13
        '
        Me.ITEM13.Name = "ITEM13"
        Me.ITEM13.Size = New System.Drawing.Size(120, 22)
        Me.ITEM13.Text = "ITEM13"
        '
        'ITEM14
        '
        Me.ITEM14.Name = "ITEM14"
        Me.ITEM14.Size = New System.Drawing.Size(120, 22)
        Me.ITEM14.Text = "ITEM14"
        '
        'Menu3
        '
        Me.Menu3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM15, Me.ITEM16, Me.ITEM17, Me.ITEM19})
        Me.Menu3.Name = "Menu3"
        Me.Menu3.Size = New System.Drawing.Size(75, 22)
        Me.Menu3.Text = "メニュー3"
        '
        'ITEM15
        '
        Me.ITEM15.Name = "ITEM15"
        Me.ITEM15.Size = New System.Drawing.Size(120, 22)
        Me.ITEM15.Text = "ITEM15"
        '
        'ITEM16
        '
        Me.ITEM16.Name = "ITEM16"
        Me.ITEM16.Size = New System.Drawing.Size(120, 22)
        Me.ITEM16.Text = "ITEM16"
        '
        'ITEM17
        '
        Me.ITEM17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM18})
        Me.ITEM17.Name = "ITEM17"
        Me.ITEM17.Size = New System.Drawing.Size(120, 22)
        Me.ITEM17.Text = "ITEM17"
        '
        'ITEM18
        '
        Me.ITEM18.Name = "ITEM18"
        Me.ITEM18.Size = New System.Drawing.Size(120, 22)
        Me.ITEM18.Text = "ITEM18"
        '
        'ITEM19
        '
        Me.ITEM19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM20})
        Me.ITEM19.Name = "ITEM19"
        Me.ITEM19.Size = New System.Drawing.Size(120, 22)
        Me.ITEM19.Text = "ITEM19"
        '
        'ITEM20
        '
        Me.ITEM20.Name = "ITEM20"
        Me.ITEM20.Size = New System.Drawing.Size(120, 22)
        Me.ITEM20.Text = "ITEM20"
        '
        'Menu4
        '
        Me.Menu4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM21, Me.ITEM22, Me.ITEM27})
        Me.Menu4.Name = "Menu4"
        Me.Menu4.Size = New System.Drawing.Size(75, 22)
        Me.Menu4.Text = "メニュー4"
        '
        'ITEM21
        '
        Me.ITEM21.Name = "ITEM21"
        Me.ITEM21.Size = New System.Drawing.Size(120, 22)
        Me.ITEM21.Text = "ITEM21"
        '
        'ITEM22
        '
        Me.ITEM22.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM23, Me.ITEM24})
        Me.ITEM22.Name = "ITEM22"
        Me.ITEM22.Size = New System.Drawing.Size(120, 22)
        Me.ITEM22.Text = "ITEM22"
        '
        'ITEM23
        '
        Me.ITEM23.Name = "ITEM23"
        Me.ITEM23.Size = New System.Drawing.Size(120, 22)
        Me.ITEM23.Text = "ITEM23"
        '
        'ITEM24
        '
        Me.ITEM24.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM25, Me.ITEM26})
        Me.ITEM24.Name = "ITEM24"
        Me.ITEM24.Size = New System.Drawing.Size(120, 22)
        Me.ITEM24.Text = "ITEM24"
        '
        'ITEM25
        '
        Me.ITEM25.Name = "ITEM25"
        Me.ITEM25.Size = New System.Drawing.Size(120, 22)
        Me.ITEM25.Text = "ITEM25"
        '
        'ITEM26
        '
        Me.ITEM26.Name = "ITEM26"
        Me.ITEM26.Size = New System.Drawing.Size(120, 22)
        Me.ITEM26.Text = "ITEM26"
        '
        'ITEM27
        '
        Me.ITEM27.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM28, Me.ITEM29})
        Me.ITEM27.Name = "ITEM27"
        Me.ITEM27.Size = New System.Drawing.Size(120, 22)
        Me.ITEM27.Text = "ITEM27"
        '
        'ITEM28
        '
        Me.ITEM28.Name = "ITEM28"
        Me.ITEM28.Size = New System.Drawing.Size(120, 22)
        Me.ITEM28.Text = "ITEM28"
        '
        'ITEM29
        '
        Me.ITEM29.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ITEM30})
        Me.ITEM29.Name = "ITEM29"
        Me.ITEM29.Size = New System.Drawing.Size(120, 22)
        Me.ITEM29.Text = "ITEM29"
        '
        'ITEM30
        '
        Me.ITEM30.Name = "ITEM30"
        Me.ITEM30.Size = New System.Drawing.Size(120, 22)
        Me.ITEM30.Text = "ITEM30"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(72, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(164, 60)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "注文受付開始"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(266, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(44, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "説明"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(4, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "客の注文"
        Me.Label1.Visible = False
        '
        'lblChumon
        '
        Me.lblChumon.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lblChumon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChumon.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblChumon.ForeColor = System.Drawing.Color.White
        Me.lblChumon.Location = New System.Drawing.Point(56, 32)
        Me.lblChumon.Name = "lblChumon"
        Me.lblChumon.Size = New System.Drawing.Size(212, 20)
        Me.lblChumon.TabIndex = 4
        Me.lblChumon.Text = "あの肉"
        Me.lblChumon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblChumon.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblSeigenjikan
        '
        Me.lblSeigenjikan.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSeigenjikan.Location = New System.Drawing.Point(76, 56)
        Me.lblSeigenjikan.Name = "lblSeigenjikan"
        Me.lblSeigenjikan.Size = New System.Drawing.Size(76, 12)
        Me.lblSeigenjikan.TabIndex = 5
        Me.lblSeigenjikan.Text = "残り時間:60"
        Me.lblSeigenjikan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSeigenjikan.Visible = False
        '
        'lblScore
        '
        Me.lblScore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblScore.Location = New System.Drawing.Point(156, 56)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(76, 12)
        Me.lblScore.TabIndex = 5
        Me.lblScore.Text = "オーダー:0"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblScore.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(314, 74)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblSeigenjikan)
        Me.Controls.Add(Me.lblChumon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BAKAPOS - PrireZa(C)2008"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Menu1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITEM08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblChumon As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblSeigenjikan As System.Windows.Forms.Label
    Friend WithEvents lblScore As System.Windows.Forms.Label

End Class
