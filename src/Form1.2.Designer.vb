Namespace Program01
Partial Public Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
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
		Me.cmdClear.Location = New System.Drawing.Point(16, 40)
		Me.cmdClear.Name = "cmdClear"
		Me.cmdClear.Size = New System.Drawing.Size(104, 23)
		Me.cmdClear.TabIndex = 0
		Me.cmdClear.Text = "Clear"
		'
		'cmdPosition
		'
		Me.cmdPosition.Location = New System.Drawing.Point(16, 80)
		Me.cmdPosition.Name = "cmdPosition"
		Me.cmdPosition.Size = New System.Drawing.Size(104, 23)
		Me.cmdPosition.TabIndex = 1
		Me.cmdPosition.Text = "Specify Position"
		'
		'cmdBlink
		'
		Me.cmdBlink.Location = New System.Drawing.Point(16, 120)
		Me.cmdBlink.Name = "cmdBlink"
		Me.cmdBlink.Size = New System.Drawing.Size(104, 23)
		Me.cmdBlink.TabIndex = 2
		Me.cmdBlink.Text = "Blink Characters"
		'
		'cmdClose
		'
		Me.cmdClose.Location = New System.Drawing.Point(200, 16)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.TabIndex = 3
		Me.cmdClose.Text = "Close"
		'
		'optLine1
		'
		Me.optLine1.Checked = True
		Me.optLine1.Location = New System.Drawing.Point(136, 64)
		Me.optLine1.Name = "optLine1"
		Me.optLine1.TabIndex = 4
		Me.optLine1.TabStop = True
		Me.optLine1.Text = "DM-D First Lline"
		'
		'optLine2
		'
		Me.optLine2.Location = New System.Drawing.Point(136, 88)
		Me.optLine2.Name = "optLine2"
		Me.optLine2.Size = New System.Drawing.Size(120, 24)
		Me.optLine2.TabIndex = 5
		Me.optLine2.Text = "DM-D Second Line"
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(292, 166)
		Me.Controls.Add(Me.optLine2)
		Me.Controls.Add(Me.optLine1)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdBlink)
		Me.Controls.Add(Me.cmdPosition)
		Me.Controls.Add(Me.cmdClear)
		Me.Name = "Form1"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Step1 Alphameric characters display"
		Me.ResumeLayout(False)

	End Sub

End Class
End Namespace
