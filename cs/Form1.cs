/*
 * A Windows Forms window whose buttons and two radio buttons drive a two-line display by printing.
 * Each PrintPage handler draws a control string in controlFont at the page origin. The positioning
 * handler then adds a greeting in the font of the chosen line. Every handler sets HasMorePages to
 * false, so each job is a single page. SetFont assigns the fonts these handlers use, so it must
 * run before any print job starts, or DrawString receives a null font.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Printing;

namespace Program01
{
	/// <summary>
	/// Form1 の概要の説明です。
	/// </summary>
	public partial class Form1 : System.Windows.Forms.Form
	{
		/// <summary>
		/// 必要なデザイナ変数です。
		/// </summary>
		private System.Windows.Forms.RadioButton optLine2;
		/// <summary>
		/// Checked by default, so the greeting uses the first-line font until optLine2 is picked;
		/// both radio buttons sit on this form, so they behave as one group.
		/// </summary>
		private System.Windows.Forms.RadioButton optLine1;
		private System.Windows.Forms.Button cmdClose;
		private System.Windows.Forms.Button cmdBlink;
		private System.Windows.Forms.Button cmdPosition;
		private System.Windows.Forms.Button cmdClear;
		/// <summary>
		/// 必要なデザイナ変数です。
		/// </summary>
		private System.ComponentModel.Container components ;

		public Form1()
		{
			//
			// Windows フォーム デザイナ サポートに必要です。
			//
			components = null;

			// Creates the controls and hooks their Click handlers; nothing may read optLine1
			// before this runs.
			InitializeComponent();

		}

		/// <summary>
		/// 使われているリソースに後処理を実行します。
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing && components != null )
			{
				components.Dispose();
			}
			base.Dispose( disposing );
		}
		#region Windows フォーム デザイナで生成されたコード
		/// <summary>
		/// デザイナ サポートに必要なメソッドです。このメソッドの内容を
		/// コード エディタで変更しないでください。
		/// </summary>
		private void InitializeComponent()
		{
			this.optLine2 = new System.Windows.Forms.RadioButton();
			this.optLine1 = new System.Windows.Forms.RadioButton();
			this.cmdClose = new System.Windows.Forms.Button();
			this.cmdBlink = new System.Windows.Forms.Button();
			this.cmdPosition = new System.Windows.Forms.Button();
			this.cmdClear = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// optLine2
			// 
			this.optLine2.Location = new System.Drawing.Point(137, 92);
			this.optLine2.Name = "optLine2";
			this.optLine2.Size = new System.Drawing.Size(120, 24);
			this.optLine2.TabIndex = 11;
			this.optLine2.Text = "DM-D Second Line";
			// 
			// optLine1
			// 
			this.optLine1.Checked = true;
			this.optLine1.Location = new System.Drawing.Point(137, 68);
			this.optLine1.Name = "optLine1";
			this.optLine1.TabIndex = 10;
			this.optLine1.TabStop = true;
			this.optLine1.Text = "DM-D First Lline";
			// 
			// cmdClose
			// 
			this.cmdClose.Location = new System.Drawing.Point(201, 20);
			this.cmdClose.Name = "cmdClose";
			this.cmdClose.TabIndex = 9;
			this.cmdClose.Text = "Close";
			this.cmdClose.Click += new System.EventHandler(this.cmdClose_Click);
			// 
			// cmdBlink
			// 
			this.cmdBlink.Location = new System.Drawing.Point(17, 124);
			this.cmdBlink.Name = "cmdBlink";
			this.cmdBlink.Size = new System.Drawing.Size(104, 23);
			this.cmdBlink.TabIndex = 8;
			this.cmdBlink.Text = "Blink Characters";
			this.cmdBlink.Click += new System.EventHandler(this.cmdBlink_Click);
			// 
			// cmdPosition
			// 
			this.cmdPosition.Location = new System.Drawing.Point(17, 84);
			this.cmdPosition.Name = "cmdPosition";
			this.cmdPosition.Size = new System.Drawing.Size(104, 23);
			this.cmdPosition.TabIndex = 7;
			this.cmdPosition.Text = "Specify Position";
			this.cmdPosition.Click += new System.EventHandler(this.cmdPosition_Click);
			// 
			// cmdClear
			// 
			this.cmdClear.Location = new System.Drawing.Point(17, 44);
			this.cmdClear.Name = "cmdClear";
			this.cmdClear.Size = new System.Drawing.Size(104, 23);
			this.cmdClear.TabIndex = 6;
			this.cmdClear.Text = "Clear";
			this.cmdClear.Click += new System.EventHandler(this.cmdClear_Click);
			// 
			// Form1
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(292, 166);
			this.Controls.Add(this.optLine2);
			this.Controls.Add(this.optLine1);
			this.Controls.Add(this.cmdClose);
			this.Controls.Add(this.cmdBlink);
			this.Controls.Add(this.cmdPosition);
			this.Controls.Add(this.cmdClear);
			this.Name = "Form1";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "Step1 Alphameric characters display";
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// アプリケーションのメイン エントリ ポイントです。
		/// </summary>
		[STAThread]
		static void Main() 
		{
			Application.Run(new Form1());
		}

		/// <summary>
		/// フォントを取得します
		/// </summary>
		private void SetFont()
		{
			// 前回のフォントを解放
			if( controlFont != null )
			{
				controlFont.Dispose();
				DMDLine1Font.Dispose();
				DMDLine2Font.Dispose();
			}
			// フォント設定
			controlFont				= new Font( "Arial", 7 );
			DMDLine1Font			= new Font( "Microsoft Sans Serif", 7, FontStyle.Regular );
			// Only the font tells the two lines apart, so these two fonts differ in family.
			DMDLine2Font			= new Font( "Courier New", 7, FontStyle.Regular );

		}
		/// <summary>
		/// 文字列クリア処理
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void pdDisplayClear_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
		{

			// 表示文字列を表示
			e.Graphics.DrawString("a", controlFont, Brushes.Black,0,0);

			// 印刷ドキュメントを指定
			e.HasMorePages = false;


		}

		/// <summary>
		/// Set Positionボタン押下時の処理
		/// <para>指定位置から文字列を表示</para>
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void pdDisplayPosition_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
		{
			// 画面表示用の文字列
			e.Graphics.DrawString("a", controlFont, Brushes.Black,0,0);
			
		
			// With the default choice, optLine1 checked, the greeting is drawn in DMDLine1Font;
			// picking optLine2 takes the else branch and DMDLine2Font. Both draws land at 0,0,
			// after the control string.
			if(this.optLine1.Checked == true)
			{
				// DMD第一行を選択している場合
				e.Graphics.DrawString("Hello APD!", DMDLine1Font, Brushes.Black,0,0);
			}
			else
			{
				// DMD第二行を選択している場合
				e.Graphics.DrawString("Hello APD!", DMDLine2Font, Brushes.Black,0,0);
			}

			// 印刷ドキュメントを指定
			e.HasMorePages = false;
		}

		/// <summary>
		/// Blink Characters
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void pdDisplayBlink_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
		{

			// 表示文字列を設置する
			e.Graphics.DrawString(CMD_BLINK, controlFont, Brushes.Black,0,0);
			
			// 印刷ドキュメントを指定
			e.HasMorePages = false;

		}

		/// <summary>
		/// 終了ボタンの押下時の処理
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		private void cmdClose_Click(object sender, System.EventArgs e)
		{
			// Closing the main form ends Application.Run in Main, and with it the program.
			this.Close();

		}
	}
}
