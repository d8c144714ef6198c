Partial Class FrmWait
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

    Public WithEvents XpLetterCenter As ptxp1102.XPLetterBox
    Public WithEvents MsgText As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.XpLetterCenter = New ptxp1102.XPLetterBox()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.XpLetterCenter.SuspendLayout()
        Me.SuspendLayout()
        '
        'XpLetterCenter
        '
        Me.XpLetterCenter.BackColor = System.Drawing.Color.Transparent
        Me.XpLetterCenter.Controls.Add(Me.MsgText)
        Me.XpLetterCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpLetterCenter.DockPadding.Bottom = 48
        Me.XpLetterCenter.DockPadding.Top = 48
        Me.XpLetterCenter.HeaderText = "Information"
        Me.XpLetterCenter.Location = New System.Drawing.Point(0, 0)
        Me.XpLetterCenter.Name = "XpLetterCenter"
        Me.XpLetterCenter.Size = New System.Drawing.Size(374, 198)
        Me.XpLetterCenter.TabIndex = 0
        '
        'MsgText
        '
        Me.MsgText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MsgText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MsgText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgText.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.MsgText.Location = New System.Drawing.Point(0, 48)
        Me.MsgText.Name = "MsgText"
        Me.MsgText.Size = New System.Drawing.Size(374, 102)
        Me.MsgText.TabIndex = 0
        Me.MsgText.Text = "MsgText"
        Me.MsgText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmWait
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(374, 198)
        Me.ControlBox = False
        Me.Controls.Add(Me.XpLetterCenter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmWait"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Info"
        Me.TopMost = True
        Me.XpLetterCenter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
