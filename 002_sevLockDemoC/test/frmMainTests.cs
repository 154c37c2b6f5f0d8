/*
 * Drives the demo's main form and its register and file dialogs through their controls and checks
 * labels, button texts and message box texts. Each test object points XDG_CONFIG_HOME at a new
 * random temp folder, so each test starts without a trial record of its own. Answered answers
 * modal dialogs from a timer while the click that opened them is still running. ClickLink raises a
 * link's click through reflection.
 */
namespace sevLockDemoC.Tests
{
	using System;
	using System.IO;
	using System.Linq;
	using System.Drawing;
	using System.Reflection;
	using System.Collections.Generic;
	using System.Windows.Forms;
	using sevSoft;
	using Xunit;

	/// <summary>
	/// Runs frmMain as the program does, each test on a fresh trial record in a folder of its own.
	/// </summary>
	public class frmMainTests
	{
		/// <summary>
		/// A new random name per test instance. The program under test writes its record below it,
		/// as sevLock/sevLockDemo.txt.
		/// </summary>
		private readonly string folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());

		public frmMainTests()
		{
			// Set before any form is built, because the tests read the record back from this
			// folder.
			Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", this.folder);
		}

		private static frmMain Start()
		{
			frmMain form = new frmMain();
			// Not run under Application.Run. Callers dispose the form with using, which ends that
			// start.
			form.Show();
			return form;
		}

		/// <summary>
		/// Runs call, answering each dialog or message box it opens with the next of answers and
		/// closing any beyond them; returns the texts of the message boxes.
		/// </summary>
		private static List<string> Answered(Action call, params Action<Form>[] answers)
		{
			// Forms already open, such as the test's own frmMain, are never treated as dialogs of
			// call.
			var seen = Application.OpenForms.Cast<Form>().ToList();
			var messages = new List<string>();
			int next = 0;
			// A Forms timer keeps ticking inside the modal loop of a dialog or message box that
			// call opens, so it can find and answer them. Disposing it after call returns stops
			// the ticks.
			using (var timer = new Timer { Interval = 50 })
			{
				timer.Tick += (s, e) =>
				{
					// At most one new form is handled per tick, every 50 ms.
					Form shown = Application.OpenForms.Cast<Form>().FirstOrDefault(f => !seen.Contains(f));
					if (shown == null) return;
					seen.Add(shown);
					// Message boxes are recognized by a private msgbox_text field. Forms without
					// it, like frmRegister, add no text.
					FieldInfo text = shown.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
					if (text != null) messages.Add((string)text.GetValue(shown));
					// Answered outside the tick, so that the timer goes on during a nested dialog.
					if (next < answers.Length) shown.BeginInvoke(answers[next++], shown); else shown.Close();
				};
				timer.Start();
				call();
			}
			return messages;
		}

		private static void ClickLink(LinkLabel link)
		{
			// OnLinkClicked is protected, so reflection calls it with the first link, as a click
			// on the label would.
			typeof(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic | BindingFlags.Instance)
				.Invoke(link, new object[] { new LinkLabelLinkClickedEventArgs(link.Links[0]) });
		}

		[Fact]
		public void FirstAndLaterStart()
		{
			// First start: there is no earlier run, so the last-run date label is empty and both
			// counters read 1.
			using (frmMain form = Start())
			{
				Assert.Equal("sevLockDemo", form.lblStatus_0.Text);
				Assert.Equal("1", form.lblStatus_2.Text);
				Assert.Equal("1", form.lblStatus_3.Text);
				Assert.Equal("", form.lblStatus_4.Text);
				Assert.Equal("Demo nicht registriert", form.lblStatus_5.Text);
				Assert.Equal("Testzeit noch nicht abgelaufen", form.lblStatus_6.Text);
			}
			// A second start in the same folder counts up and shows today's date as the last run.
			using (frmMain form = Start())
			{
				Assert.Equal("2", form.lblStatus_2.Text);
				Assert.Equal(DateTime.Now.ToShortDateString(), form.lblStatus_4.Text);
			}
		}

		[Fact]
		public void FirstStartUnderACalendarWithoutTheYearOne()
		{
			System.Globalization.CultureInfo culture = System.Threading.Thread.CurrentThread.CurrentCulture;
			// ar-SA uses a calendar whose range does not include year 1. The first start must
			// still show an empty last-run date under it.
			System.Threading.Thread.CurrentThread.CurrentCulture = new System.Globalization.CultureInfo("ar-SA");
			try
			{
				using (frmMain form = Start())
				{
					Assert.Equal("", form.lblStatus_4.Text);
				}
			}
			finally
			{
				// Restored in finally, because the culture stays on the thread after the test
				// ends.
				System.Threading.Thread.CurrentThread.CurrentCulture = culture;
			}
		}

		[Fact]
		public void ClockSetBackLocksTheTrial()
		{
			// A first run writes the record. Its LastRunDate line is then replaced with tomorrow
			// in round-trip format, so the next start sees a clock that went back a day.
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
			// The lock is kept: a third start with a normal clock still reports the trial as
			// expired.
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
				// The button toggles: it locks a running trial and unlocks a locked one, and each
				// state survives a restart.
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

		[Fact]
		public void RegisterDialogRefusesTheKey()
		{
			var hints = new List<string>();
			string reloaded = null;
			bool open = false;
			using (frmMain form = Start())
			{
				// The single answer runs inside frmRegister's modal loop. The two refusal boxes
				// that cmdOK opens are closed by the timer as extra forms.
				List<string> messages = Answered(form.cmdRegister.PerformClick, shown =>
				{
					var dialog = (sevLockDemo.frmRegister)shown;
					// Focusing a field changes the hint in lblInfo. For the name, Text2 shows the
					// value to type; for the company it is hidden.
					dialog.txtUserName.Focus();
					hints.Add(dialog.lblInfo.Text + " " + dialog.Text2.Text);
					dialog.txtUserCompany.Focus();
					hints.Add(dialog.lblInfo.Text + " " + dialog.Text2.Visible);
					dialog.txtUserName.Text = "Max Mustermann";
					dialog.txtUserPostalcode.Text = "99999";
					dialog.txtUserCity.Text = "Musterstadt";
					dialog.txtUserKey.Text = "AAAAAA-BBBBBB-CCCCCC-DDDDDD";
					dialog.cmdOK.PerformClick();
					// Read after the refused key, to check that no user data was stored.
					reloaded = dialog.oLock.get_UserData(sevLock.sevLockUserData.ltUserName);
					foreach (TextBox box in new[] { dialog.txtUserName, dialog.txtUserPostalcode, dialog.txtUserCity, dialog.txtUserKey })
						box.Text = "";
					// Empty fields are refused with the same message, and the dialog stays open.
					dialog.cmdOK.PerformClick();
					open = dialog.Visible;
					dialog.cmdCancel.PerformClick();
				});
				string refused = "Sorry, aber der eingebene Lizenz-Key passt nicht zu den eingegebenen Lizenzdaten!";
				Assert.Equal(new[] { refused, refused }, messages);
				Assert.Equal(new[] { "Tragen Sie hier folgenden 'Namen' ein: Max Mustermann",
					"Diese Eingabe ist optional und muss für das Demoprojekt nicht vorgenommen werden. False" }, hints);
				Assert.Equal("", reloaded);
				Assert.True(open);
				Assert.Equal("Demo nicht registriert", form.lblStatus_5.Text);
			}
		}

		[Fact]
		public void KeyFileDialogOpensTwoFoldersUp()
		{
			string key = Path.Combine(this.folder, "demo.key");
			Directory.CreateDirectory(this.folder);
			File.WriteAllText(key, "AAAAAA-BBBBBB-CCCCCC-DDDDDD");
			OpenFileDialog opened = null;
			using (frmMain form = Start())
			{
				List<string> messages = Answered(form.cmdReadKeyFile.PerformClick, shown =>
				{
					// The file dialog form keeps its OpenFileDialog in a private owner field,
					// which is read before Cancel is clicked.
					opened = (OpenFileDialog)shown.GetType().GetField("owner", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(shown);
					shown.Controls.OfType<Button>().First(b => b.Text == "Cancel").PerformClick();
				});
				Assert.Empty(messages);
				// The initial folder is two levels above the startup path, and only .key files are
				// listed.
				Assert.Equal(Directory.GetParent(Application.StartupPath).Parent.FullName, opened.InitialDirectory);
				Assert.Equal("KeyFile (*.key)|*.key", opened.Filter);

				messages = Answered(form.cmdReadKeyFile.PerformClick, shown =>
				{
					// The file name box is the empty plain ComboBox. The exact type check excludes
					// subclasses.
					shown.Controls.OfType<ComboBox>().First(c => c.Text == "" && c.GetType() == typeof(ComboBox)).Text = key;
					shown.Controls.OfType<Button>().First(b => b.Text == "Open").PerformClick();
				});
				// The file is read, but its key is rejected with error code 2.
				Assert.Equal("Fehler beim Einlesen des KeyFiles!\n\nFehlercode: 2 - ErrInvalidKey", Assert.Single(messages));
			}
		}

		[Fact]
		public void DocumentLinksReportMissingFiles()
		{
			using (frmMain form = Start())
			{
				// Neither document is found by the program in the test run, so each link reports
				// its file as missing.
				Assert.Equal(new[] { "Die Datei 'sev.Lock.chm' konnte nicht gefunden werden!" }, Answered(() => ClickLink(form.LinkLabel1)));
				Assert.Equal(new[] { "Die Datei 'ReadMe.htm' konnte nicht gefunden werden!" }, Answered(() => ClickLink(form.lblDoc)));
			}
		}
	}
}
