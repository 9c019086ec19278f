<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SetupBarLevel
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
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

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_SetupBarLevel))
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtBarLevel = New System.Windows.Forms.NumericUpDown()
        Me.label3 = New System.Windows.Forms.Label()
        Me.button1 = New System.Windows.Forms.Button()
        Me.groupBox1.SuspendLayout()
        CType(Me.txtBarLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.txtBarLevel)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox1.Location = New System.Drawing.Point(5, 4)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(283, 49)
        Me.groupBox1.TabIndex = 9
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "等高線レベル設定情報"
        '
        'txtBarLevel
        '
        Me.txtBarLevel.Location = New System.Drawing.Point(150, 19)
        Me.txtBarLevel.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtBarLevel.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtBarLevel.Name = "txtBarLevel"
        Me.txtBarLevel.Size = New System.Drawing.Size(42, 19)
        Me.txtBarLevel.TabIndex = 28
        Me.txtBarLevel.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.ForeColor = System.Drawing.Color.Black
        Me.label3.Location = New System.Drawing.Point(12, 21)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(132, 12)
        Me.label3.TabIndex = 4
        Me.label3.Text = "等高線レベル設定総数　："
        '
        'button1
        '
        Me.button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.button1.Location = New System.Drawing.Point(209, 59)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(79, 31)
        Me.button1.TabIndex = 10
        Me.button1.Text = "O K"
        Me.button1.UseVisualStyleBackColor = True
        '
        'frm_SetupBarLevel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(292, 94)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_SetupBarLevel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_SetupBarLevel"
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        CType(Me.txtBarLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents txtBarLevel As System.Windows.Forms.NumericUpDown
End Class
