<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExit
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

    Friend WithEvents XpLetterCenter As ptxp1102.XPLetterBox
    Friend WithEvents Lbl_1 As System.Windows.Forms.Label
    Friend WithEvents Btn_Yes As System.Windows.Forms.Button
    Friend WithEvents Btn_No As System.Windows.Forms.Button
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Sie kann mit dem Windows Form-Designer modifiziert werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmExit))
        Me.XpLetterCenter = New ptxp1102.XPLetterBox
        Me.Btn_No = New System.Windows.Forms.Button
        Me.Btn_Yes = New System.Windows.Forms.Button
        Me.Lbl_1 = New System.Windows.Forms.Label
        Me.XpLetterCenter.SuspendLayout()
        Me.SuspendLayout()
        '
        'XpLetterCenter
        '
        Me.XpLetterCenter.BackColor = System.Drawing.Color.Transparent
        Me.XpLetterCenter.Controls.Add(Me.Btn_No)
        Me.XpLetterCenter.Controls.Add(Me.Btn_Yes)
        Me.XpLetterCenter.Controls.Add(Me.Lbl_1)
        Me.XpLetterCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpLetterCenter.DockPadding.Bottom = 48
        Me.XpLetterCenter.DockPadding.Top = 48
        Me.XpLetterCenter.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.XpLetterCenter.HeaderText = "Beenden"
        Me.XpLetterCenter.Icon = CType(resources.GetObject("XpLetterCenter.Icon"), System.Drawing.Icon)
        Me.XpLetterCenter.Location = New System.Drawing.Point(0, 0)
        Me.XpLetterCenter.Name = "XpLetterCenter"
        Me.XpLetterCenter.Size = New System.Drawing.Size(376, 200)
        Me.XpLetterCenter.TabIndex = 0
        '
        'Btn_No
        '
        Me.Btn_No.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_No.Location = New System.Drawing.Point(256, 165)
        Me.Btn_No.Name = "Btn_No"
        Me.Btn_No.Size = New System.Drawing.Size(100, 25)
        Me.Btn_No.TabIndex = 2
        Me.Btn_No.Text = "&Nein"
        '
        'Btn_Yes
        '
        Me.Btn_Yes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Btn_Yes.Location = New System.Drawing.Point(144, 165)
        Me.Btn_Yes.Name = "Btn_Yes"
        Me.Btn_Yes.Size = New System.Drawing.Size(100, 25)
        Me.Btn_Yes.TabIndex = 1
        Me.Btn_Yes.Text = "&Ja"
        '
        'Lbl_1
        '
        Me.Lbl_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_1.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Lbl_1.Location = New System.Drawing.Point(1, 84)
        Me.Lbl_1.Name = "Lbl_1"
        Me.Lbl_1.Size = New System.Drawing.Size(372, 32)
        Me.Lbl_1.TabIndex = 0
        Me.Lbl_1.Text = "Möchten Sie das Programm beenden?"
        Me.Lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmExit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(376, 200)
        Me.ControlBox = False
        Me.Controls.Add(Me.XpLetterCenter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmExit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Beenden"
        Me.TopMost = True
        Me.XpLetterCenter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
