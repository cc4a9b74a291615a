// Jobs 1.1 to 1.5: frmTempFan shown as Main runs it, reading a device file through the driver stand-in.
using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace FcTempFanVCS.Tests
{
	public class frmTempFanTests : IDisposable
	{
		const string Readings = "temp 38 41 45 36 52 47 33 30\nfan 2592 2400 3120 1980 0 2832 2700 65535\n";
		readonly string device = Path.GetTempFileName();
		frmTempFan form;

		public frmTempFanTests()
		{
			// Set in the constructor, before Open creates any form, so every form in a test points
			// at this test's temporary file.
			Environment.SetEnvironmentVariable("FCSRAS_DEVICE", device);
		}

		public void Dispose()
		{
			// The form is null when a test never opened one, and already disposed when a test
			// closed it itself.
			if (form != null && !form.IsDisposed)
				form.Close();
			File.Delete(device);
		}

		frmTempFan Open(string readings)
		{
			File.WriteAllText(device, readings);
			form = new frmTempFan();
			form.Show();
			return form;
		}

		Timer Timer1
		{
			get { return (Timer)typeof(frmTempFan).GetField("timer1", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form); }
		}

		void Tick(string readings)
		{
			File.WriteAllText(device, readings);
			// Timer.OnTick is protected, so it is invoked through reflection; this raises Tick at
			// once on the test thread, and the labels change before the next assertion without
			// waiting ten seconds.
			typeof(Timer).GetMethod("OnTick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(Timer1, new object[] { EventArgs.Empty });
		}

		static string[] Texts(params Label[] labels)
		{
			return Array.ConvertAll(labels, label => label.Text);
		}

		[Fact]
		public void ShowsEachTemperatureFromItsIndex()
		{
			var f = Open(Readings);
			Assert.Equal(new[] { "TEMP1 : 38", "TEMP2 : 41", "TEMP3 : 45", "TEMP4 : 36", "TEMP5 : 52", "TEMP6 : 47", "TEMP7 : 33", "TEMP8 : 30" },
				Texts(f._lblTemp_0, f._lblTemp_1, f._lblTemp_2, f._lblTemp_3, f._lblTemp_4, f._lblTemp_5, f._lblTemp_6, f._lblTemp_7));
		}

		[Fact]
		public void ShowsEachFanFromItsLowAndHighByte()
		{
			var f = Open(Readings);
			Assert.Equal(new[] { "FAN1 : 2592", "FAN2 : 2400", "FAN3 : 3120", "FAN4 : 1980", "FAN5 : 0", "FAN6 : 2832", "FAN7 : 2700", "FAN8 : 65535" },
				Texts(f._lblFan_0, f._lblFan_1, f._lblFan_2, f._lblFan_3, f._lblFan_4, f._lblFan_5, f._lblFan_6, f._lblFan_7));
		}

		[Fact]
		public void RefreshesBothGroupsEveryTenSeconds()
		{
			var f = Open(Readings);
			Assert.True(Timer1.Enabled);
			Assert.Equal(10000, Timer1.Interval);
			// Only the first value of each row changes, so one tick shows both the temperature and
			// the fan group being read again.
			Tick("temp 60 41 45 36 52 47 33 30\nfan 1000 2400 3120 1980 0 2832 2700 65535\n");
			Assert.Equal("TEMP1 : 60", f._lblTemp_0.Text);
			Assert.Equal("FAN1 : 1000", f._lblFan_0.Text);
		}

		[Theory]
		[InlineData("fan 1 2 3 4 5 6 7 8\n", "_lblTemp_0", "_lblTemp_1", "TEMP2 : 41")]
		[InlineData("temp 1 2 3 4 5 6 7 8\n", "_lblFan_0", "_lblFan_1", "FAN2 : 2400")]
		public void FailedReadShowsNgInFirstLabelAndStopsRefreshing(string readings, string first, string second, string kept)
		{
			Open(Readings);
			// Each case drops one of the two rows, so only the group named by first and second
			// should fail while the other keeps the values from the readings given at load.
			Tick(readings);
			Assert.Equal("NG", ((Label)typeof(frmTempFan).GetField(first).GetValue(form)).Text);
			Assert.Equal(kept, ((Label)typeof(frmTempFan).GetField(second).GetValue(form)).Text);
			Assert.False(Timer1.Enabled);
		}

		[Fact]
		public void FailedReadAtLoadStopsRefreshing()
		{
			var f = Open("fan 1 2 3 4 5 6 7 8\n");
			Assert.Equal("NG", f._lblTemp_0.Text);
			Assert.False(Timer1.Enabled);
		}

		[Fact]
		public void OpensDriverInProgramFolderAndClosesItWithTheWindow()
		{
			// The working directory is moved away first, so the next assertion shows that opening
			// the form changed it to the program folder.
			Directory.SetCurrentDirectory(Path.GetTempPath());
			var f = Open(Readings);
			Assert.Equal(Application.StartupPath, Directory.GetCurrentDirectory());
			f.Close();
			// The file still holds valid readings, so NG after this tick comes only from the form
			// having been closed.
			Tick(Readings);
			Assert.Equal("NG", f._lblTemp_0.Text);
		}
	}
}
