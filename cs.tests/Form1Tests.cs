/*
 * Tests Form1 by showing it, clicking its buttons and reading the text file that each print job
 * leaves in the directory named by DISPLAY_RECEIVED. Click snapshots that directory, clicks, polls
 * for a new .txt file, then waits longer so that a second job would make Single fail.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Xunit;

public class Form1Tests
{
	/// <summary>
	/// Shows a new Form1, picks the second line if asked, clicks the button, and returns the one
	/// job that the display stand-in received for it.
	/// </summary>
	private static string Click(string buttonName, bool line2 = false)
	{
		string received = Environment.GetEnvironmentVariable("DISPLAY_RECEIVED");
		// The snapshot lets Except keep only the files this click produces, ignoring those from
		// earlier tests.
		string[] before = Directory.GetFiles(received, "*.txt");
		using (Program01.Form1 form = new Program01.Form1())
		{
			form.Show();
			if (line2) ((RadioButton)form.Controls["optLine2"]).Checked = true;
			((Button)form.Controls[buttonName]).PerformClick();
		}
		// Polls at most 100 times, 100 ms apart (about 10 seconds), until the .txt count changes.
		for (int i = 0; i < 100 && Directory.GetFiles(received, "*.txt").Length == before.Length; i++)
			Thread.Sleep(100);
		// A second job, had the click printed twice, would land within this wait.
		Thread.Sleep(1000);
		// Single fails the test if no new file or more than one appeared.
		return File.ReadAllText(Directory.GetFiles(received, "*.txt").Except(before).Single());
	}

	[Fact]
	public void StartOpensForm1AndStaysUp()
	{
		using (Process program = Process.Start("mono", "\"" + typeof(Program01.Form1).Assembly.Location + "\""))
		{
			// WaitForExit returning false after 5 seconds means the program is still running, so
			// Kill ends it.
			Assert.False(program.WaitForExit(5000));
			program.Kill();
		}
		using (Program01.Form1 form = new Program01.Form1())
		{
			Assert.Equal("Step1 Alphameric characters display", form.Text);
			// Each caption is matched to the control name at the same position.
			Assert.Equal(new[] { "Clear", "Specify Position", "Blink Characters", "Close", "DM-D First Lline", "DM-D Second Line" },
				new[] { "cmdClear", "cmdPosition", "cmdBlink", "cmdClose", "optLine1", "optLine2" }.Select(name => form.Controls[name].Text));
			Assert.True(((RadioButton)form.Controls["optLine1"]).Checked);
		}
	}

	[Fact]
	public void ClearSendsClear()
	{
		Assert.Equal("page\nDejaVuSansMono a\n", Click("cmdClear"));
	}

	[Fact]
	public void PositionSendsGreetingInTheFirstLinesFont()
	{
		Assert.Equal("page\nDejaVuSansMono a\nDejaVuSans Hello APD!\n", Click("cmdPosition"));
	}

	[Fact]
	public void PositionOnTheSecondLineUsesItsFont()
	{
		Assert.Equal("page\nDejaVuSansMono a\nDejaVuSerif Hello APD!\n", Click("cmdPosition", true));
	}

	[Fact]
	public void BlinkSendsBlink()
	{
		Assert.Equal("page\nDejaVuSansMono e\n", Click("cmdBlink"));
	}

	[Fact]
	public void CloseClosesForm1()
	{
		Program01.Form1 form = new Program01.Form1();
		form.Show();
		((Button)form.Controls["cmdClose"]).PerformClick();
		// Close is expected to dispose the form during the click.
		Assert.True(form.IsDisposed);
	}
}
