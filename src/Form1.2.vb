Option Explicit On

Namespace Program01
Partial Public Class Form1

    ''' <summary>
    ''' Wires the three display buttons with AddHandler once InitializeComponent has created them,
    ''' while cmdClose is bound through its Handles clause instead.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler cmdClear.Click, AddressOf cmdClear_Click
        AddHandler cmdPosition.Click, AddressOf cmdPosition_Click
        AddHandler cmdBlink.Click, AddressOf cmdBlink_Click
    End Sub

	Dim DMDLine1Font As Font
	Dim DMDLine2Font As Font
	''' <summary>
	''' The three fonts stay Nothing until this runs, so it must run before any of the documents
	''' prints.
	''' </summary>
	Private Sub SetFont()
	    controlFont = New Font("Arial", 7)
	    DMDLine1Font = New Font("Microsoft Sans Serif", 7, FontStyle.Regular)
	    DMDLine2Font = New Font("Courier New", 7, FontStyle.Regular)
	End Sub

    Private Sub pdDisplayClear_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayClear.PrintPage
	    ' The whole job is one glyph at the origin, and setting HasMorePages to False ends it
	    ' after this page.
	    e.Graphics.DrawString("a", controlFont, System.Drawing.Brushes.Black, 0, 0)
	    e.HasMorePages = False
	End Sub

    Private Sub pdDisplayPosition_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayPosition.PrintPage
	    e.Graphics.DrawString("a", controlFont, System.Drawing.Brushes.Black, 0, 0)

	    ' Both lines draw at (0,0), so the target line is chosen only by the font. optLine1 starts
	    ' checked, so the first line is the default.
	    If optLine1.Checked Then
	        e.Graphics.DrawString("Hello APD!", DMDLine1Font, System.Drawing.Brushes.Black, 0, 0)
	    Else
	        e.Graphics.DrawString("Hello APD!", DMDLine2Font, System.Drawing.Brushes.Black, 0, 0)
	    End If
	    e.HasMorePages = False
	End Sub

	Private Sub pdDisplayBlink_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayBlink.PrintPage
	    e.Graphics.DrawString(CMD_BLINK, controlFont, System.Drawing.Brushes.Black, 0, 0)
	    e.HasMorePages = False
	End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
	    Me.Close()
	End Sub

End Class
End Namespace
