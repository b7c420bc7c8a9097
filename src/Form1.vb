' A small form that sends commands and a line of text to the printer named by DISPLAY_NAME, one
' print job per button click. Each click handler creates a new PrintDocument, calls SetFont to
' rebuild the shared fonts, and calls Print. The matching PrintPage handler then draws
' single-letter command strings with controlFont, and the sample text with DMDLineFont, all at the
' origin. The font fields are shared state, so SetFont must run before each Print.
Namespace Program01
Public Class Form1
#Region "定数定義"
    Private Const DISPLAY_NAME As String = "EPSON DM-D Display"
    Private Const CMD_CLEAR As String = "a"
    Private Const CMD_BLINK As String = "e"
    Private Const CMD_BLINKRESET As String = "d"
#End Region
#Region "フォント用DC用"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whichever new instance a click
    ''' assigns to the field.
    ''' </summary>
    Private WithEvents pdDisplayClear As System.Drawing.Printing.PrintDocument
    Private WithEvents pdDisplayPosition As System.Drawing.Printing.PrintDocument
    Private WithEvents pdDisplayBlink As System.Drawing.Printing.PrintDocument
#End Region
#Region "変数定義"
    ''' <summary>
    ''' Both fonts are only valid after SetFont, and they are read by every PrintPage handler.
    ''' </summary>
    Dim controlFont As Font
    Dim DMDLineFont As Font
#End Region

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        pdDisplayClear = New Drawing.Printing.PrintDocument
        ' StandardPrintController prints without the progress dialog that the default WinForms
        ' controller shows.
        pdDisplayClear.PrintController = New Drawing.Printing.StandardPrintController
        ' Print raises PrintPage before it returns, so the fonts must exist now. The next click
        ' can then dispose them safely.
        Call SetFont()
        ' Print goes to this printer by name, not to the system default printer.
        pdDisplayClear.PrinterSettings.PrinterName = DISPLAY_NAME
        pdDisplayClear.Print()
    End Sub

    Private Sub cmdPosition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPosition.Click
        pdDisplayPosition = New Drawing.Printing.PrintDocument
        pdDisplayPosition.PrintController = New Drawing.Printing.StandardPrintController
        Call SetFont()
        pdDisplayPosition.PrinterSettings.PrinterName = DISPLAY_NAME
        pdDisplayPosition.Print()
    End Sub

    Private Sub cmdBlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBlink.Click
        pdDisplayBlink = New Drawing.Printing.PrintDocument
        pdDisplayBlink.PrintController = New Drawing.Printing.StandardPrintController
        Call SetFont()
        pdDisplayBlink.PrinterSettings.PrinterName = DISPLAY_NAME
        pdDisplayBlink.Print()
    End Sub

    Private Sub SetFont()
        'フォント指定
        ' Release the fonts of the previous click before replacing them.
        If controlFont IsNot Nothing Then controlFont.Dispose()
        If DMDLineFont IsNot Nothing Then DMDLineFont.Dispose()
        controlFont = New Font("Consolas", 9)
        ' optLine1 picks which font draws the text line. Any other choice falls back to the second
        ' font.
        If optLine1.Checked = True Then
            DMDLineFont = New Font("DotumChe", 10, FontStyle.Regular)
        Else
            DMDLineFont = New Font("MingLiU", 10, FontStyle.Regular)
        End If
    End Sub

    Private Sub pdDisplayClear_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayClear.PrintPage
        '実行
        e.Graphics.DrawString(CMD_CLEAR, controlFont, Brushes.Black, 0, 0)   'クリア
        ' Both command strings go to the same page at the origin, in this order, as separate draw
        ' calls.
        e.Graphics.DrawString(CMD_BLINKRESET, controlFont, Brushes.Black, 0, 0)   '点滅停止
        e.HasMorePages = False                                               'PRINTPAGE終了
    End Sub

    Private Sub pdDisplayPosition_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayPosition.PrintPage
        e.Graphics.DrawString(CMD_CLEAR, controlFont, Brushes.Black, 0, 0)   'クリア
        ' The text follows the CMD_CLEAR string on the same page, drawn in the line font rather
        ' than controlFont.
        e.Graphics.DrawString("Hello APD!", DMDLineFont, Brushes.Black, 0, 0) '表示
        e.HasMorePages = False                                               'PRINTPAGE終了
    End Sub

    Private Sub pdDisplayBlink_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdDisplayBlink.PrintPage
        e.Graphics.DrawString(CMD_CLEAR, controlFont, Brushes.Black, 0, 0)                    'クリア
        ' CMD_BLINK is drawn after CMD_CLEAR and before the text, the only difference from the
        ' Position page.
        e.Graphics.DrawString(CMD_BLINK, controlFont, Brushes.Black, 0, 0)                    '点滅コマンド
        e.Graphics.DrawString("Hello APD!", DMDLineFont, Brushes.Black, 0, 0) '表示
        e.HasMorePages = False                                                                'PRINTPAGE終了
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
