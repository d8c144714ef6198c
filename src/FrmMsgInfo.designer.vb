<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMsgInfo
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Public WithEvents XpLetterCenter As ptxp1102.XPLetterBox
    Public WithEvents BtnOk As System.Windows.Forms.Button
    Public WithEvents MsgText As System.Windows.Forms.Label
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Sie kann mit dem Windows Form-Designer modifiziert werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmMsgInfo))
        Me.XpLetterCenter = New ptxp1102.XPLetterBox
        Me.BtnOk = New System.Windows.Forms.Button
        Me.MsgText = New System.Windows.Forms.Label
        Me.XpLetterCenter.SuspendLayout()
        Me.SuspendLayout()
        '
        'XpLetterCenter
        '
        Me.XpLetterCenter.BackColor = System.Drawing.Color.Transparent
        Me.XpLetterCenter.Controls.Add(Me.BtnOk)
        Me.XpLetterCenter.Controls.Add(Me.MsgText)
        Me.XpLetterCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpLetterCenter.DockPadding.Bottom = 48
        Me.XpLetterCenter.DockPadding.Top = 48
        Me.XpLetterCenter.HeaderText = "Information"
        Me.XpLetterCenter.Icon = CType(resources.GetObject("XpLetterCenter.Icon"), System.Drawing.Icon)
        Me.XpLetterCenter.Location = New System.Drawing.Point(0, 0)
        Me.XpLetterCenter.Name = "XpLetterCenter"
        Me.XpLetterCenter.Size = New System.Drawing.Size(374, 198)
        Me.XpLetterCenter.TabIndex = 0
        '
        'BtnOk
        '
        Me.BtnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnOk.Location = New System.Drawing.Point(140, 162)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(100, 25)
        Me.BtnOk.TabIndex = 1
        Me.BtnOk.Text = "&Ok"
        '
        'MsgText
        '
        Me.MsgText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MsgText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MsgText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MsgText.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.MsgText.Location = New System.Drawing.Point(0, 48)
        Me.MsgText.Name = "MsgText"
        Me.MsgText.Size = New System.Drawing.Size(374, 102)
        Me.MsgText.TabIndex = 0
        Me.MsgText.Text = "MsgText"
        Me.MsgText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmMsgInfo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(374, 198)
        Me.ControlBox = False
        Me.Controls.Add(Me.XpLetterCenter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "FrmMsgInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Info"
        Me.TopMost = True
        Me.XpLetterCenter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
