/*
 * The part of Form1 that prints to the display: the printer name, the blink command, the fonts
 * that SetFont assigns, and the three buttons that each print one page through their own
 * PrintDocument.
 */
using System.Drawing;
using System.Drawing.Printing;

namespace Program01
{
	public partial class Form1
	{
		/// <summary>
		/// インストールしたプリンタ名と同じでなければなりません。
		/// </summary>
		private const string DISPLAY_NAME = "EPSON DM-D Display";
		/// <summary>
		/// 点滅コマンド
		/// </summary>
		private const string CMD_BLINK = "e";

		private Font controlFont;
		private Font DMDLine1Font;
		private Font DMDLine2Font;

		/// <summary>
		/// Clearボタン押下時の処理
		/// </summary>
		private void cmdClear_Click(object sender, System.EventArgs e)
		{
			this.PrintDisplay(new System.Drawing.Printing.PrintPageEventHandler(this.pdDisplayClear_PrintPage));
		}

		/// <summary>
		/// Specify Positionボタン押下時の処理
		/// </summary>
		private void cmdPosition_Click(object sender, System.EventArgs e)
		{
			this.PrintDisplay(new System.Drawing.Printing.PrintPageEventHandler(this.pdDisplayPosition_PrintPage));
		}

		/// <summary>
		/// Blink Charactersボタン押下時の処理
		/// </summary>
		private void cmdBlink_Click(object sender, System.EventArgs e)
		{
			this.PrintDisplay(new System.Drawing.Printing.PrintPageEventHandler(this.pdDisplayBlink_PrintPage));
		}

		/// <summary>
		/// 印刷ドキュメントを作成し、ディスプレイに1ページ印刷します
		/// </summary>
		/// <param name="printPage">そのページを描くPrintPage処理</param>
		private void PrintDisplay(System.Drawing.Printing.PrintPageEventHandler printPage)
		{
			PrintDocument pdDisplay = new PrintDocument();
			// 印刷中ダイアログを表示しない
			pdDisplay.PrintController = new StandardPrintController();
			pdDisplay.PrintPage += printPage;
			// PrintPage処理が使うフォントを、印刷前に設定する
			this.SetFont();
			pdDisplay.PrinterSettings.PrinterName = DISPLAY_NAME;
			pdDisplay.Print();
		}
	}
}
