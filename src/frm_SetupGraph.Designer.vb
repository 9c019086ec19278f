<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SetupGraph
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SetupGraph))
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.YOffsetY = New System.Windows.Forms.NumericUpDown()
        Me.label21 = New System.Windows.Forms.Label()
        Me.XOffsetX = New System.Windows.Forms.NumericUpDown()
        Me.label20 = New System.Windows.Forms.Label()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtYAxisTitle = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.txtXAxisTitle = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.txtGraphTitle1 = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.groupBox4 = New System.Windows.Forms.GroupBox()
        Me.LevelOffsetY = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LevelOffsetX = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numLabelWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.button1 = New System.Windows.Forms.Button()
        Me.button2 = New System.Windows.Forms.Button()
        Me.groupBox1.SuspendLayout()
        CType(Me.YOffsetY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XOffsetX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBox4.SuspendLayout()
        CType(Me.LevelOffsetY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LevelOffsetX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLabelWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.YOffsetY)
        Me.groupBox1.Controls.Add(Me.label21)
        Me.groupBox1.Controls.Add(Me.XOffsetX)
        Me.groupBox1.Controls.Add(Me.label20)
        Me.groupBox1.Controls.Add(Me.groupBox2)
        Me.groupBox1.Controls.Add(Me.txtYAxisTitle)
        Me.groupBox1.Controls.Add(Me.label6)
        Me.groupBox1.Controls.Add(Me.txtXAxisTitle)
        Me.groupBox1.Controls.Add(Me.label5)
        Me.groupBox1.Controls.Add(Me.txtGraphTitle1)
        Me.groupBox1.Controls.Add(Me.label4)
        Me.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.groupBox1.Location = New System.Drawing.Point(4, 4)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(589, 149)
        Me.groupBox1.TabIndex = 8
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "等高線グラフ設定"
        '
        'YOffsetY
        '
        Me.YOffsetY.Location = New System.Drawing.Point(479, 119)
        Me.YOffsetY.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.YOffsetY.Name = "YOffsetY"
        Me.YOffsetY.Size = New System.Drawing.Size(42, 19)
        Me.YOffsetY.TabIndex = 39
        Me.YOffsetY.Value = New Decimal(New Integer() {30, 0, 0, 65536})
        '
        'label21
        '
        Me.label21.AutoSize = True
        Me.label21.ForeColor = System.Drawing.Color.Black
        Me.label21.Location = New System.Drawing.Point(306, 121)
        Me.label21.Name = "label21"
        Me.label21.Size = New System.Drawing.Size(167, 12)
        Me.label21.TabIndex = 38
        Me.label21.Text = "Y軸タイトル表示位置オフセット値："
        '
        'XOffsetX
        '
        Me.XOffsetX.Location = New System.Drawing.Point(195, 119)
        Me.XOffsetX.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.XOffsetX.Name = "XOffsetX"
        Me.XOffsetX.Size = New System.Drawing.Size(42, 19)
        Me.XOffsetX.TabIndex = 37
        Me.XOffsetX.Value = New Decimal(New Integer() {30, 0, 0, 65536})
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.ForeColor = System.Drawing.Color.Black
        Me.label20.Location = New System.Drawing.Point(22, 121)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(167, 12)
        Me.label20.TabIndex = 36
        Me.label20.Text = "X軸タイトル表示位置オフセット値："
        '
        'groupBox2
        '
        Me.groupBox2.BackColor = System.Drawing.Color.Yellow
        Me.groupBox2.Location = New System.Drawing.Point(3, 106)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(582, 2)
        Me.groupBox2.TabIndex = 18
        Me.groupBox2.TabStop = False
        '
        'txtYAxisTitle
        '
        Me.txtYAxisTitle.Location = New System.Drawing.Point(99, 75)
        Me.txtYAxisTitle.Name = "txtYAxisTitle"
        Me.txtYAxisTitle.Size = New System.Drawing.Size(483, 19)
        Me.txtYAxisTitle.TabIndex = 16
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.ForeColor = System.Drawing.Color.Black
        Me.label6.Location = New System.Drawing.Point(22, 78)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(65, 12)
        Me.label6.TabIndex = 15
        Me.label6.Text = "Y軸タイトル："
        '
        'txtXAxisTitle
        '
        Me.txtXAxisTitle.Location = New System.Drawing.Point(99, 51)
        Me.txtXAxisTitle.Name = "txtXAxisTitle"
        Me.txtXAxisTitle.Size = New System.Drawing.Size(483, 19)
        Me.txtXAxisTitle.TabIndex = 14
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.ForeColor = System.Drawing.Color.Black
        Me.label5.Location = New System.Drawing.Point(22, 54)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(65, 12)
        Me.label5.TabIndex = 13
        Me.label5.Text = "X軸タイトル："
        '
        'txtGraphTitle1
        '
        Me.txtGraphTitle1.Location = New System.Drawing.Point(99, 21)
        Me.txtGraphTitle1.Name = "txtGraphTitle1"
        Me.txtGraphTitle1.Size = New System.Drawing.Size(483, 19)
        Me.txtGraphTitle1.TabIndex = 12
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.ForeColor = System.Drawing.Color.Black
        Me.label4.Location = New System.Drawing.Point(22, 24)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(71, 12)
        Me.label4.TabIndex = 11
        Me.label4.Text = "グラフタイトル："
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.LevelOffsetY)
        Me.groupBox4.Controls.Add(Me.Label2)
        Me.groupBox4.Controls.Add(Me.LevelOffsetX)
        Me.groupBox4.Controls.Add(Me.Label3)
        Me.groupBox4.Controls.Add(Me.numLabelWidth)
        Me.groupBox4.Controls.Add(Me.Label1)
        Me.groupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox4.Location = New System.Drawing.Point(4, 159)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(589, 77)
        Me.groupBox4.TabIndex = 11
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "等高線ラベル設定"
        '
        'LevelOffsetY
        '
        Me.LevelOffsetY.Location = New System.Drawing.Point(479, 48)
        Me.LevelOffsetY.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.LevelOffsetY.Name = "LevelOffsetY"
        Me.LevelOffsetY.Size = New System.Drawing.Size(42, 19)
        Me.LevelOffsetY.TabIndex = 43
        Me.LevelOffsetY.Value = New Decimal(New Integer() {30, 0, 0, 65536})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(306, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(167, 12)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Y軸タイトル表示位置オフセット値："
        '
        'LevelOffsetX
        '
        Me.LevelOffsetX.Location = New System.Drawing.Point(195, 48)
        Me.LevelOffsetX.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.LevelOffsetX.Name = "LevelOffsetX"
        Me.LevelOffsetX.Size = New System.Drawing.Size(42, 19)
        Me.LevelOffsetX.TabIndex = 41
        Me.LevelOffsetX.Value = New Decimal(New Integer() {30, 0, 0, 65536})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(22, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 12)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "X軸タイトル表示位置オフセット値："
        '
        'numLabelWidth
        '
        Me.numLabelWidth.Location = New System.Drawing.Point(195, 22)
        Me.numLabelWidth.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numLabelWidth.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numLabelWidth.Name = "numLabelWidth"
        Me.numLabelWidth.Size = New System.Drawing.Size(42, 19)
        Me.numLabelWidth.TabIndex = 39
        Me.numLabelWidth.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(22, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 12)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "等高線ラベル表示幅："
        '
        'button1
        '
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button1.Location = New System.Drawing.Point(429, 242)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(79, 31)
        Me.button1.TabIndex = 12
        Me.button1.Text = "O K"
        Me.button1.UseVisualStyleBackColor = True
        '
        'button2
        '
        Me.button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button2.Location = New System.Drawing.Point(514, 242)
        Me.button2.Name = "button2"
        Me.button2.Size = New System.Drawing.Size(79, 31)
        Me.button2.TabIndex = 13
        Me.button2.Text = "キャンセル"
        Me.button2.UseVisualStyleBackColor = True
        '
        'frm_SetupGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(598, 278)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.button2)
        Me.Controls.Add(Me.groupBox4)
        Me.Controls.Add(Me.groupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_SetupGraph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SetupGraph"
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.YOffsetY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XOffsetX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox4.PerformLayout()
        CType(Me.LevelOffsetY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LevelOffsetX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLabelWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents txtYAxisTitle As System.Windows.Forms.TextBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents txtXAxisTitle As System.Windows.Forms.TextBox
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents txtGraphTitle1 As System.Windows.Forms.TextBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents YOffsetY As System.Windows.Forms.NumericUpDown
    Private WithEvents label21 As System.Windows.Forms.Label
    Private WithEvents XOffsetX As System.Windows.Forms.NumericUpDown
    Private WithEvents label20 As System.Windows.Forms.Label
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents numLabelWidth As System.Windows.Forms.NumericUpDown
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents LevelOffsetY As System.Windows.Forms.NumericUpDown
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents LevelOffsetX As System.Windows.Forms.NumericUpDown
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents button2 As System.Windows.Forms.Button
End Class
