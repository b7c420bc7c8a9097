Namespace Program01
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents optLine1 As System.Windows.Forms.RadioButton
    Friend WithEvents optLine2 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdPosition As System.Windows.Forms.Button
    Friend WithEvents cmdBlink As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdPosition = New System.Windows.Forms.Button
        Me.cmdBlink = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.optLine1 = New System.Windows.Forms.RadioButton
        Me.optLine2 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(16, 37)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(104, 21)
        Me.cmdClear.TabIndex = 0
        Me.cmdClear.Text = "クリア"
        '
        'cmdPosition
        '
        Me.cmdPosition.Location = New System.Drawing.Point(16, 74)
        Me.cmdPosition.Name = "cmdPosition"
        Me.cmdPosition.Size = New System.Drawing.Size(104, 21)
        Me.cmdPosition.TabIndex = 1
        Me.cmdPosition.Text = "位置指定"
        '
        'cmdBlink
        '
        Me.cmdBlink.Location = New System.Drawing.Point(16, 111)
        Me.cmdBlink.Name = "cmdBlink"
        Me.cmdBlink.Size = New System.Drawing.Size(104, 21)
        Me.cmdBlink.TabIndex = 2
        Me.cmdBlink.Text = "点滅文字"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(200, 15)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 21)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "終了"
        '
        'optLine1
        '
        Me.optLine1.Checked = True
        Me.optLine1.Location = New System.Drawing.Point(136, 59)
        Me.optLine1.Name = "optLine1"
        Me.optLine1.Size = New System.Drawing.Size(155, 22)
        Me.optLine1.TabIndex = 4
        Me.optLine1.TabStop = True
        Me.optLine1.Text = "DM-D 1st Line"
        '
        'optLine2
        '
        Me.optLine2.Location = New System.Drawing.Point(136, 81)
        Me.optLine2.Name = "optLine2"
        Me.optLine2.Size = New System.Drawing.Size(155, 22)
        Me.optLine2.TabIndex = 5
        Me.optLine2.Text = "DM-D 2nd Line"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(292, 166)
        Me.Controls.Add(Me.optLine2)
        Me.Controls.Add(Me.optLine1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdBlink)
        Me.Controls.Add(Me.cmdPosition)
        Me.Controls.Add(Me.cmdClear)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Step1 英数字の表示"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
