<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_main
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
        Me.btnReadData = New System.Windows.Forms.Button()
        Me.btnSetupGraph = New System.Windows.Forms.Button()
        Me.btnSetupBarLevel = New System.Windows.Forms.Button()
        Me.btnSaveImage = New System.Windows.Forms.Button()
        Me.picGraph = New System.Windows.Forms.PictureBox()
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReadData
        '
        Me.btnReadData.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReadData.Location = New System.Drawing.Point(8, 8)
        Me.btnReadData.Name = "btnReadData"
        Me.btnReadData.Size = New System.Drawing.Size(130, 31)
        Me.btnReadData.TabIndex = 0
        Me.btnReadData.Text = "データファイル読込"
        Me.btnReadData.UseVisualStyleBackColor = True
        '
        'btnSetupGraph
        '
        Me.btnSetupGraph.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetupGraph.Location = New System.Drawing.Point(144, 8)
        Me.btnSetupGraph.Name = "btnSetupGraph"
        Me.btnSetupGraph.Size = New System.Drawing.Size(130, 31)
        Me.btnSetupGraph.TabIndex = 1
        Me.btnSetupGraph.Text = "グラフ設定"
        Me.btnSetupGraph.UseVisualStyleBackColor = True
        '
        'btnSetupBarLevel
        '
        Me.btnSetupBarLevel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetupBarLevel.Location = New System.Drawing.Point(280, 8)
        Me.btnSetupBarLevel.Name = "btnSetupBarLevel"
        Me.btnSetupBarLevel.Size = New System.Drawing.Size(130, 31)
        Me.btnSetupBarLevel.TabIndex = 2
        Me.btnSetupBarLevel.Text = "等高線レベル数"
        Me.btnSetupBarLevel.UseVisualStyleBackColor = True
        '
        'btnSaveImage
        '
        Me.btnSaveImage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveImage.Location = New System.Drawing.Point(416, 8)
        Me.btnSaveImage.Name = "btnSaveImage"
        Me.btnSaveImage.Size = New System.Drawing.Size(130, 31)
        Me.btnSaveImage.TabIndex = 3
        Me.btnSaveImage.Text = "グラフ画像保存"
        Me.btnSaveImage.UseVisualStyleBackColor = True
        '
        'picGraph
        '
        Me.picGraph.BackColor = System.Drawing.Color.White
        Me.picGraph.Location = New System.Drawing.Point(8, 45)
        Me.picGraph.Name = "picGraph"
        Me.picGraph.Size = New System.Drawing.Size(784, 547)
        Me.picGraph.TabIndex = 4
        Me.picGraph.TabStop = False
        '
        'frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.btnReadData)
        Me.Controls.Add(Me.btnSetupGraph)
        Me.Controls.Add(Me.btnSetupBarLevel)
        Me.Controls.Add(Me.btnSaveImage)
        Me.Controls.Add(Me.picGraph)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_main"
        CType(Me.picGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnReadData As System.Windows.Forms.Button
    Private WithEvents btnSetupGraph As System.Windows.Forms.Button
    Private WithEvents btnSetupBarLevel As System.Windows.Forms.Button
    Private WithEvents btnSaveImage As System.Windows.Forms.Button
    Private WithEvents picGraph As System.Windows.Forms.PictureBox
End Class
