Partial Public Class FrmHoly
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents XpLetterBox1 As ptxp1102.XPLetterBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Lbl_6 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmHoly))
        Me.XpLetterBox1 = New ptxp1102.XPLetterBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Lbl_6 = New System.Windows.Forms.Label
        Me.XpLetterBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XpLetterBox1
        '
        Me.XpLetterBox1.BackColor = System.Drawing.Color.Transparent
        Me.XpLetterBox1.Controls.Add(Me.Button1)
        Me.XpLetterBox1.Controls.Add(Me.Lbl_6)
        Me.XpLetterBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpLetterBox1.DockPadding.Bottom = 48
        Me.XpLetterBox1.DockPadding.Top = 48
        Me.XpLetterBox1.HeaderText = "20 $ Week 2005"
        Me.XpLetterBox1.Icon = CType(resources.GetObject("XpLetterBox1.Icon"), System.Drawing.Icon)
        Me.XpLetterBox1.Location = New System.Drawing.Point(0, 0)
        Me.XpLetterBox1.Name = "XpLetterBox1"
        Me.XpLetterBox1.Size = New System.Drawing.Size(354, 176)
        Me.XpLetterBox1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(130, 141)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Ok"
        '
        'Lbl_6
        '
        Me.Lbl_6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbl_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_6.ForeColor = System.Drawing.Color.Yellow
        Me.Lbl_6.Location = New System.Drawing.Point(4, 70)
        Me.Lbl_6.Name = "Lbl_6"
        Me.Lbl_6.Size = New System.Drawing.Size(347, 40)
        Me.Lbl_6.TabIndex = 0
        Me.Lbl_6.Text = "Happy New Year, Buy Now"
        Me.Lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmHoly
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(354, 176)
        Me.Controls.Add(Me.XpLetterBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHoly"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Year"
        Me.XpLetterBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
