Partial Class FrmAbout
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Friend WithEvents XpLetterBox1 As ptxp1102.XPLetterBox
	Friend WithEvents BtnOk As System.Windows.Forms.Button
	Friend WithEvents Lbl_1 As System.Windows.Forms.Label
	Friend WithEvents Lbl_2 As System.Windows.Forms.Label
	Friend WithEvents Lbl_3 As System.Windows.Forms.Label
	Friend WithEvents Lbl_4 As System.Windows.Forms.Label
	Friend WithEvents Lbl_5 As System.Windows.Forms.Label
	Friend WithEvents Lbl_6 As System.Windows.Forms.Label
	Friend WithEvents Lbl_7 As System.Windows.Forms.Label
	Friend WithEvents Lbl_8 As System.Windows.Forms.Label
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmAbout))
		Me.XpLetterBox1 = New ptxp1102.XPLetterBox
		Me.Lbl_8 = New System.Windows.Forms.Label
		Me.Lbl_7 = New System.Windows.Forms.Label
		Me.Lbl_6 = New System.Windows.Forms.Label
		Me.Lbl_5 = New System.Windows.Forms.Label
		Me.Lbl_4 = New System.Windows.Forms.Label
		Me.Lbl_3 = New System.Windows.Forms.Label
		Me.Lbl_2 = New System.Windows.Forms.Label
		Me.Lbl_1 = New System.Windows.Forms.Label
		Me.BtnOk = New System.Windows.Forms.Button
		Me.XpLetterBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'XpLetterBox1
		'
		Me.XpLetterBox1.BackColor = System.Drawing.Color.Transparent
		Me.XpLetterBox1.Controls.Add(Me.Lbl_8)
		Me.XpLetterBox1.Controls.Add(Me.Lbl_7)
		Me.XpLetterBox1.Controls.Add(Me.Lbl_6)
		Me.XpLetterBox1.Controls.Add(Me.Lbl_5)
		Me.XpLetterBox1.Controls.Add(Me.Lbl_4)
		Me.XpLetterBox1.Controls.Add(Me.Lbl_3)
		Me.XpLetterBox1.Controls.Add(Me.Lbl_2)
		Me.XpLetterBox1.Controls.Add(Me.Lbl_1)
		Me.XpLetterBox1.Controls.Add(Me.BtnOk)
		Me.XpLetterBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.XpLetterBox1.DockPadding.Bottom = 48
		Me.XpLetterBox1.DockPadding.Top = 48
		Me.XpLetterBox1.Icon = CType(resources.GetObject("XpLetterBox1.Icon"), System.Drawing.Icon)
		Me.XpLetterBox1.Location = New System.Drawing.Point(0, 0)
		Me.XpLetterBox1.Name = "XpLetterBox1"
		Me.XpLetterBox1.Size = New System.Drawing.Size(354, 268)
		Me.XpLetterBox1.TabIndex = 0
		'
		'Lbl_8
		'
		Me.Lbl_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Lbl_8.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.Lbl_8.Location = New System.Drawing.Point(2, 196)
		Me.Lbl_8.Name = "Lbl_8"
		Me.Lbl_8.Size = New System.Drawing.Size(348, 16)
		Me.Lbl_8.TabIndex = 8
		Me.Lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Lbl_8.UseMnemonic = False
		'
		'Lbl_7
		'
		Me.Lbl_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Lbl_7.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.Lbl_7.Location = New System.Drawing.Point(2, 176)
		Me.Lbl_7.Name = "Lbl_7"
		Me.Lbl_7.Size = New System.Drawing.Size(348, 16)
		Me.Lbl_7.TabIndex = 7
		Me.Lbl_7.Text = "Programmversion"
		Me.Lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Lbl_7.UseMnemonic = False
		'
		'Lbl_6
		'
		Me.Lbl_6.Cursor = System.Windows.Forms.Cursors.Hand
		Me.Lbl_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Lbl_6.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.Lbl_6.Location = New System.Drawing.Point(2, 154)
		Me.Lbl_6.Name = "Lbl_6"
		Me.Lbl_6.Size = New System.Drawing.Size(348, 16)
		Me.Lbl_6.TabIndex = 6
		Me.Lbl_6.TabStop = True
		Me.Lbl_6.Text = "www.author-tool.example"
		Me.Lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Lbl_6.UseMnemonic = False
		'
		'Lbl_5
		'
		Me.Lbl_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Lbl_5.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.Lbl_5.Location = New System.Drawing.Point(2, 136)
		Me.Lbl_5.Name = "Lbl_5"
		Me.Lbl_5.Size = New System.Drawing.Size(348, 16)
		Me.Lbl_5.TabIndex = 5
		Me.Lbl_5.Text = "Website"
		Me.Lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Lbl_5.UseMnemonic = False
		'
		'Lbl_4
		'
		Me.Lbl_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Lbl_4.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.Lbl_4.Location = New System.Drawing.Point(2, 116)
		Me.Lbl_4.Name = "Lbl_4"
		Me.Lbl_4.Size = New System.Drawing.Size(348, 16)
		Me.Lbl_4.TabIndex = 4
		Me.Lbl_4.Text = "Sample Soft Ltd., Tel:  +00 000  00 00 000"
		Me.Lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Lbl_4.UseMnemonic = False
		'
		'Lbl_3
		'
		Me.Lbl_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Lbl_3.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.Lbl_3.Location = New System.Drawing.Point(2, 94)
		Me.Lbl_3.Name = "Lbl_3"
		Me.Lbl_3.Size = New System.Drawing.Size(348, 16)
		Me.Lbl_3.TabIndex = 3
		Me.Lbl_3.Text = "Alle Rechte vorbehalten"
		Me.Lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Lbl_3.UseMnemonic = False
		'
		'Lbl_2
		'
		Me.Lbl_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Lbl_2.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.Lbl_2.Location = New System.Drawing.Point(2, 72)
		Me.Lbl_2.Name = "Lbl_2"
		Me.Lbl_2.Size = New System.Drawing.Size(348, 20)
		Me.Lbl_2.TabIndex = 2
		Me.Lbl_2.Text = "Sample Soft Ltd. Sample City"
		Me.Lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Lbl_2.UseMnemonic = False
		'
		'Lbl_1
		'
		Me.Lbl_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Lbl_1.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
		Me.Lbl_1.Location = New System.Drawing.Point(2, 50)
		Me.Lbl_1.Name = "Lbl_1"
		Me.Lbl_1.Size = New System.Drawing.Size(348, 20)
		Me.Lbl_1.TabIndex = 1
		Me.Lbl_1.Text = "cAuthor ein Produkt von"
		Me.Lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Lbl_1.UseMnemonic = False
		'
		'BtnOk
		'
		Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.BtnOk.Location = New System.Drawing.Point(130, 233)
		Me.BtnOk.Name = "BtnOk"
		Me.BtnOk.Size = New System.Drawing.Size(100, 25)
		Me.BtnOk.TabIndex = 0
		Me.BtnOk.Text = "&Ok"
		'
		'FrmAbout
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(354, 268)
		Me.Controls.Add(Me.XpLetterBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmAbout"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "About"
		Me.TopMost = True
		Me.XpLetterBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
