namespace sevLockDemoC.Tests
{
	using System;
	using System.IO;
	using System.Linq;
	using System.Drawing;
	using Xunit;

	/// <summary>
	/// Runs frmMain as the program does, each test on a fresh trial record in a folder of its own.
	/// </summary>
	public class frmMainTests
	{
		private readonly string folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());

		public frmMainTests()
		{
			Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", this.folder);
		}

		private static frmMain Start()
		{
			frmMain form = new frmMain();
			form.Show();
			return form;
		}

		[Fact]
		public void FirstAndLaterStart()
		{
			using (frmMain form = Start())
			{
				Assert.Equal("sevLockDemo", form.lblStatus_0.Text);
				Assert.Equal("1", form.lblStatus_2.Text);
				Assert.Equal("1", form.lblStatus_3.Text);
				Assert.Equal("", form.lblStatus_4.Text);
				Assert.Equal("Demo nicht registriert", form.lblStatus_5.Text);
				Assert.Equal("Testzeit noch nicht abgelaufen", form.lblStatus_6.Text);
			}
			using (frmMain form = Start())
			{
				Assert.Equal("2", form.lblStatus_2.Text);
				Assert.Equal(DateTime.Now.ToShortDateString(), form.lblStatus_4.Text);
			}
		}

		[Fact]
		public void ClockSetBackLocksTheTrial()
		{
			Start().Close();
			string record = Path.Combine(this.folder, "sevLock", "sevLockDemo.txt");
			var lines = File.ReadAllLines(record).Where(l => !l.StartsWith("LastRunDate=")).ToList();
			lines.Add("LastRunDate=" + DateTime.Now.AddDays(1).ToString("o"));
			File.WriteAllLines(record, lines);
			using (frmMain form = Start())
			{
				Assert.Equal("Achtung! Systemdatum wurde zurückgesetzt!", form.lblStatus_6.Text);
				Assert.Equal(Color.Red, form.lblStatus_6.ForeColor);
				Assert.Equal("Testversion entsperren", form.cmdExpired.Text);
			}
			using (frmMain form = Start())
			{
				Assert.Equal("Testzeit abgelaufen", form.lblStatus_6.Text);
			}
		}

		[Fact]
		public void LockButtonLocksAndUnlocks()
		{
			using (frmMain form = Start())
			{
				form.cmdExpired.PerformClick();
				Assert.Equal("Testzeit abgelaufen", form.lblStatus_6.Text);
				Assert.Equal("Testversion entsperren", form.cmdExpired.Text);
			}
			using (frmMain form = Start())
			{
				Assert.Equal("Testzeit abgelaufen", form.lblStatus_6.Text);
				form.cmdExpired.PerformClick();
				Assert.Equal("Testzeit noch nicht abgelaufen", form.lblStatus_6.Text);
				Assert.Equal("Testversion sperren", form.cmdExpired.Text);
			}
			using (frmMain form = Start())
			{
				Assert.Equal("Testzeit noch nicht abgelaufen", form.lblStatus_6.Text);
			}
		}
	}
}
