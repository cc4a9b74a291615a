/*
 * Shows eight temperature readings and eight fan readings taken from a native library, and
 * refreshes them every ten seconds. The Load handler first puts the designer labels into two
 * indexed arrays and fills the caption prefixes, opens the native session, starts the timer and
 * reads once at once. Each timer tick reads both value sets again, and the Closed handler closes
 * the native session. If either read fails, the first label of that group shows "NG" and the timer
 * stops, so polling does not resume.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.IO;

namespace FcTempFanVCS
{
	public class frmTempFan : System.Windows.Forms.Form
	{
		private System.ComponentModel.IContainer components;
		private System.Windows.Forms.Timer timer1;
		/// <summary>
		/// Both reads count only a return of zero as success, and treat every other code as
		/// failure.
		/// </summary>
		private const int FCSRASAPI_SUCCESS = 0;
		private const int FCSRASAPI_DRVERR = 1;
		public System.Windows.Forms.GroupBox Frame2;
		public System.Windows.Forms.Label _lblTemp_0;
		public System.Windows.Forms.Label _lblTemp_1;
		public System.Windows.Forms.Label _lblTemp_2;
		public System.Windows.Forms.Label _lblTemp_3;
		public System.Windows.Forms.Label _lblTemp_4;
		public System.Windows.Forms.Label _lblTemp_5;
		public System.Windows.Forms.Label _lblTemp_6;
		public System.Windows.Forms.Label _lblTemp_7;
		public System.Windows.Forms.GroupBox Frame4;
		public System.Windows.Forms.Label _lblFan_0;
		public System.Windows.Forms.Label _lblFan_1;
		public System.Windows.Forms.Label _lblFan_2;
		public System.Windows.Forms.Label _lblFan_3;
		public System.Windows.Forms.Label _lblFan_4;
		public System.Windows.Forms.Label _lblFan_5;
		public System.Windows.Forms.Label _lblFan_6;
		public System.Windows.Forms.Label _lblFan_7;
		/// <summary>
		/// Filled in Load before the timer is enabled, so each index 0-7 holds a label by the time
		/// any read runs.
		/// </summary>
		private System.Windows.Forms.Label[] lblTempAry;
		private System.Windows.Forms.Label[] lblFanAry;
		[DllImport("FcSrasapiP.dll")]
		private static extern int fcsoftrasOpenP();
		[DllImport("FcSrasapiP.dll")]
		private static extern int fcsoftrasCloseP();
		[DllImport("FcSrasapiP.dll")]
		private static extern int fcsoftrasGetTempP([MarshalAs(UnmanagedType.SafeArray)] ref byte[] byteData);
		[DllImport("FcSrasapiP.dll")]
		private static extern int fcsoftrasGetFanP([MarshalAs(UnmanagedType.SafeArray)] ref byte[] byteData);

		private string[] strTemp = new string [8];
		private string[] strFan = new string [8];

		public frmTempFan()
		{
			//
			// Windows フォーム デザイナ サポートに必要です。
			//
			InitializeComponent();
		}
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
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
			this.components = new System.ComponentModel.Container();
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(frmTempFan));
			this.Frame2 = new System.Windows.Forms.GroupBox();
			this._lblTemp_7 = new System.Windows.Forms.Label();
			this._lblTemp_6 = new System.Windows.Forms.Label();
			this._lblTemp_5 = new System.Windows.Forms.Label();
			this._lblTemp_4 = new System.Windows.Forms.Label();
			this._lblTemp_3 = new System.Windows.Forms.Label();
			this._lblTemp_2 = new System.Windows.Forms.Label();
			this._lblTemp_0 = new System.Windows.Forms.Label();
			this._lblTemp_1 = new System.Windows.Forms.Label();
			this.Frame4 = new System.Windows.Forms.GroupBox();
			this._lblFan_7 = new System.Windows.Forms.Label();
			this._lblFan_6 = new System.Windows.Forms.Label();
			this._lblFan_5 = new System.Windows.Forms.Label();
			this._lblFan_0 = new System.Windows.Forms.Label();
			this._lblFan_1 = new System.Windows.Forms.Label();
			this._lblFan_2 = new System.Windows.Forms.Label();
			this._lblFan_3 = new System.Windows.Forms.Label();
			this._lblFan_4 = new System.Windows.Forms.Label();
			this.timer1 = new System.Windows.Forms.Timer(this.components);
			this.Frame2.SuspendLayout();
			this.Frame4.SuspendLayout();
			this.SuspendLayout();
			// 
			// Frame2
			// 
			this.Frame2.BackColor = System.Drawing.SystemColors.Control;
			this.Frame2.Controls.Add(this._lblTemp_7);
			this.Frame2.Controls.Add(this._lblTemp_6);
			this.Frame2.Controls.Add(this._lblTemp_5);
			this.Frame2.Controls.Add(this._lblTemp_4);
			this.Frame2.Controls.Add(this._lblTemp_3);
			this.Frame2.Controls.Add(this._lblTemp_2);
			this.Frame2.Controls.Add(this._lblTemp_0);
			this.Frame2.Controls.Add(this._lblTemp_1);
			this.Frame2.ForeColor = System.Drawing.SystemColors.ControlText;
			this.Frame2.Location = new System.Drawing.Point(11, 9);
			this.Frame2.Name = "Frame2";
			this.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.Frame2.Size = new System.Drawing.Size(105, 153);
			this.Frame2.TabIndex = 1;
			this.Frame2.TabStop = false;
			this.Frame2.Text = "Temp";
			// 
			// _lblTemp_7
			// 
			this._lblTemp_7.BackColor = System.Drawing.SystemColors.Control;
			this._lblTemp_7.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblTemp_7.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblTemp_7.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblTemp_7.Location = new System.Drawing.Point(16, 131);
			this._lblTemp_7.Name = "_lblTemp_7";
			this._lblTemp_7.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblTemp_7.Size = new System.Drawing.Size(74, 17);
			this._lblTemp_7.TabIndex = 8;
			this._lblTemp_7.Text = "Label1";
			// 
			// _lblTemp_6
			// 
			this._lblTemp_6.BackColor = System.Drawing.SystemColors.Control;
			this._lblTemp_6.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblTemp_6.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblTemp_6.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblTemp_6.Location = new System.Drawing.Point(16, 115);
			this._lblTemp_6.Name = "_lblTemp_6";
			this._lblTemp_6.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblTemp_6.Size = new System.Drawing.Size(74, 17);
			this._lblTemp_6.TabIndex = 7;
			this._lblTemp_6.Text = "Label1";
			// 
			// _lblTemp_5
			// 
			this._lblTemp_5.BackColor = System.Drawing.SystemColors.Control;
			this._lblTemp_5.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblTemp_5.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblTemp_5.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblTemp_5.Location = new System.Drawing.Point(16, 99);
			this._lblTemp_5.Name = "_lblTemp_5";
			this._lblTemp_5.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblTemp_5.Size = new System.Drawing.Size(74, 17);
			this._lblTemp_5.TabIndex = 6;
			this._lblTemp_5.Text = "Label1";
			// 
			// _lblTemp_4
			// 
			this._lblTemp_4.BackColor = System.Drawing.SystemColors.Control;
			this._lblTemp_4.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblTemp_4.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblTemp_4.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblTemp_4.Location = new System.Drawing.Point(16, 83);
			this._lblTemp_4.Name = "_lblTemp_4";
			this._lblTemp_4.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblTemp_4.Size = new System.Drawing.Size(74, 17);
			this._lblTemp_4.TabIndex = 5;
			this._lblTemp_4.Text = "Label1";
			// 
			// _lblTemp_3
			// 
			this._lblTemp_3.BackColor = System.Drawing.SystemColors.Control;
			this._lblTemp_3.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblTemp_3.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblTemp_3.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblTemp_3.Location = new System.Drawing.Point(16, 67);
			this._lblTemp_3.Name = "_lblTemp_3";
			this._lblTemp_3.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblTemp_3.Size = new System.Drawing.Size(74, 17);
			this._lblTemp_3.TabIndex = 4;
			this._lblTemp_3.Text = "Label1";
			// 
			// _lblTemp_2
			// 
			this._lblTemp_2.BackColor = System.Drawing.SystemColors.Control;
			this._lblTemp_2.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblTemp_2.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblTemp_2.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblTemp_2.Location = new System.Drawing.Point(16, 51);
			this._lblTemp_2.Name = "_lblTemp_2";
			this._lblTemp_2.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblTemp_2.Size = new System.Drawing.Size(74, 17);
			this._lblTemp_2.TabIndex = 3;
			this._lblTemp_2.Text = "Label1";
			// 
			// _lblTemp_0
			// 
			this._lblTemp_0.BackColor = System.Drawing.SystemColors.Control;
			this._lblTemp_0.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblTemp_0.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblTemp_0.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblTemp_0.Location = new System.Drawing.Point(16, 19);
			this._lblTemp_0.Name = "_lblTemp_0";
			this._lblTemp_0.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblTemp_0.Size = new System.Drawing.Size(74, 17);
			this._lblTemp_0.TabIndex = 2;
			this._lblTemp_0.Text = "Label1";
			// 
			// _lblTemp_1
			// 
			this._lblTemp_1.BackColor = System.Drawing.SystemColors.Control;
			this._lblTemp_1.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblTemp_1.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblTemp_1.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblTemp_1.Location = new System.Drawing.Point(16, 35);
			this._lblTemp_1.Name = "_lblTemp_1";
			this._lblTemp_1.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblTemp_1.Size = new System.Drawing.Size(74, 17);
			this._lblTemp_1.TabIndex = 1;
			this._lblTemp_1.Text = "Label1";
			// 
			// Frame4
			// 
			this.Frame4.BackColor = System.Drawing.SystemColors.Control;
			this.Frame4.Controls.Add(this._lblFan_7);
			this.Frame4.Controls.Add(this._lblFan_6);
			this.Frame4.Controls.Add(this._lblFan_5);
			this.Frame4.Controls.Add(this._lblFan_0);
			this.Frame4.Controls.Add(this._lblFan_1);
			this.Frame4.Controls.Add(this._lblFan_2);
			this.Frame4.Controls.Add(this._lblFan_3);
			this.Frame4.Controls.Add(this._lblFan_4);
			this.Frame4.ForeColor = System.Drawing.SystemColors.ControlText;
			this.Frame4.Location = new System.Drawing.Point(128, 9);
			this.Frame4.Name = "Frame4";
			this.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.Frame4.Size = new System.Drawing.Size(105, 153);
			this.Frame4.TabIndex = 4;
			this.Frame4.TabStop = false;
			this.Frame4.Text = "FAN";
			// 
			// _lblFan_7
			// 
			this._lblFan_7.AutoSize = true;
			this._lblFan_7.BackColor = System.Drawing.SystemColors.Control;
			this._lblFan_7.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblFan_7.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblFan_7.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblFan_7.Location = new System.Drawing.Point(16, 131);
			this._lblFan_7.Name = "_lblFan_7";
			this._lblFan_7.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblFan_7.Size = new System.Drawing.Size(41, 12);
			this._lblFan_7.TabIndex = 11;
			this._lblFan_7.Text = "Label1";
			// 
			// _lblFan_6
			// 
			this._lblFan_6.AutoSize = true;
			this._lblFan_6.BackColor = System.Drawing.SystemColors.Control;
			this._lblFan_6.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblFan_6.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblFan_6.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblFan_6.Location = new System.Drawing.Point(16, 115);
			this._lblFan_6.Name = "_lblFan_6";
			this._lblFan_6.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblFan_6.Size = new System.Drawing.Size(41, 12);
			this._lblFan_6.TabIndex = 10;
			this._lblFan_6.Text = "Label1";
			// 
			// _lblFan_5
			// 
			this._lblFan_5.AutoSize = true;
			this._lblFan_5.BackColor = System.Drawing.SystemColors.Control;
			this._lblFan_5.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblFan_5.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblFan_5.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblFan_5.Location = new System.Drawing.Point(16, 99);
			this._lblFan_5.Name = "_lblFan_5";
			this._lblFan_5.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblFan_5.Size = new System.Drawing.Size(41, 12);
			this._lblFan_5.TabIndex = 9;
			this._lblFan_5.Text = "Label1";
			// 
			// _lblFan_0
			// 
			this._lblFan_0.AutoSize = true;
			this._lblFan_0.BackColor = System.Drawing.SystemColors.Control;
			this._lblFan_0.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblFan_0.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblFan_0.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblFan_0.Location = new System.Drawing.Point(16, 19);
			this._lblFan_0.Name = "_lblFan_0";
			this._lblFan_0.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblFan_0.Size = new System.Drawing.Size(41, 12);
			this._lblFan_0.TabIndex = 8;
			this._lblFan_0.Text = "Label1";
			// 
			// _lblFan_1
			// 
			this._lblFan_1.AutoSize = true;
			this._lblFan_1.BackColor = System.Drawing.SystemColors.Control;
			this._lblFan_1.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblFan_1.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblFan_1.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblFan_1.Location = new System.Drawing.Point(16, 35);
			this._lblFan_1.Name = "_lblFan_1";
			this._lblFan_1.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblFan_1.Size = new System.Drawing.Size(41, 12);
			this._lblFan_1.TabIndex = 7;
			this._lblFan_1.Text = "Label1";
			// 
			// _lblFan_2
			// 
			this._lblFan_2.AutoSize = true;
			this._lblFan_2.BackColor = System.Drawing.SystemColors.Control;
			this._lblFan_2.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblFan_2.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblFan_2.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblFan_2.Location = new System.Drawing.Point(16, 51);
			this._lblFan_2.Name = "_lblFan_2";
			this._lblFan_2.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblFan_2.Size = new System.Drawing.Size(41, 12);
			this._lblFan_2.TabIndex = 6;
			this._lblFan_2.Text = "Label1";
			// 
			// _lblFan_3
			// 
			this._lblFan_3.AutoSize = true;
			this._lblFan_3.BackColor = System.Drawing.SystemColors.Control;
			this._lblFan_3.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblFan_3.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblFan_3.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblFan_3.Location = new System.Drawing.Point(16, 67);
			this._lblFan_3.Name = "_lblFan_3";
			this._lblFan_3.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblFan_3.Size = new System.Drawing.Size(41, 12);
			this._lblFan_3.TabIndex = 5;
			this._lblFan_3.Text = "Label1";
			// 
			// _lblFan_4
			// 
			this._lblFan_4.AutoSize = true;
			this._lblFan_4.BackColor = System.Drawing.SystemColors.Control;
			this._lblFan_4.Cursor = System.Windows.Forms.Cursors.Default;
			this._lblFan_4.Font = new System.Drawing.Font("ＭＳ ゴシック", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(128)));
			this._lblFan_4.ForeColor = System.Drawing.SystemColors.ControlText;
			this._lblFan_4.Location = new System.Drawing.Point(16, 83);
			this._lblFan_4.Name = "_lblFan_4";
			this._lblFan_4.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this._lblFan_4.Size = new System.Drawing.Size(41, 12);
			this._lblFan_4.TabIndex = 4;
			this._lblFan_4.Text = "Label1";
			// 
			// timer1
			// 
			this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
			// 
			// frmTempFan
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 12);
			this.ClientSize = new System.Drawing.Size(244, 177);
			this.Controls.Add(this.Frame4);
			this.Controls.Add(this.Frame2);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.Location = new System.Drawing.Point(3, 22);
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "frmTempFan";
			this.Text = "Temp/Fan State";
			this.Load += new System.EventHandler(this.frmTempFan_Load);
			this.Closed += new System.EventHandler(this.frmTempFan_Closed);
			this.Frame2.ResumeLayout(false);
			this.Frame4.ResumeLayout(false);
			this.Frame4.PerformLayout();
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// アプリケーションのメイン エントリ ポイントです。
		/// </summary>
		[STAThread]
		static void Main() 
		{
			Application.Run(new frmTempFan());
		}


		private void frmTempFan_Load(object sender, System.EventArgs e)
		{
			lblTempAry = new Label[8];
			lblFanAry = new Label[8];

			lblTempAry[0] = _lblTemp_0;
			lblTempAry[1] = _lblTemp_1;
			lblTempAry[2] = _lblTemp_2;
			lblTempAry[3] = _lblTemp_3;
			lblTempAry[4] = _lblTemp_4;
			lblTempAry[5] = _lblTemp_5;
			lblTempAry[6] = _lblTemp_6;
			lblTempAry[7] = _lblTemp_7;

			lblFanAry[0] = _lblFan_0;
			lblFanAry[1] = _lblFan_1;
			lblFanAry[2] = _lblFan_2;
			lblFanAry[3] = _lblFan_3;
			lblFanAry[4] = _lblFan_4;
			lblFanAry[5] = _lblFan_5;
			lblFanAry[6] = _lblFan_6;
			lblFanAry[7] = _lblFan_7;

			// Makes lookups relative to the current directory resolve against the executable's
			// folder before the first native call.
			Directory.SetCurrentDirectory(Application.StartupPath);
			fcsoftrasOpenP();

			strTemp[0] = "TEMP1 : ";
			strTemp[1] = "TEMP2 : ";
			strTemp[2] = "TEMP3 : ";
			strTemp[3] = "TEMP4 : ";
			strTemp[4] = "TEMP5 : ";
			strTemp[5] = "TEMP6 : ";
			strTemp[6] = "TEMP7 : ";
			strTemp[7] = "TEMP8 : ";
			strFan[0] = "FAN1 : ";
			strFan[1] = "FAN2 : ";
			strFan[2] = "FAN3 : ";
			strFan[3] = "FAN4 : ";
			strFan[4] = "FAN5 : ";
			strFan[5] = "FAN6 : ";
			strFan[6] = "FAN7 : ";
			strFan[7] = "FAN8 : ";
			timer1.Interval = 10000;
			timer1.Enabled = true;
			// Reads once now so the labels show values without waiting for the first 10-second
			// tick.
			subSetTemp();
			subSetFan();
		}

		private void frmTempFan_Closed(object sender, System.EventArgs e)
		{
			fcsoftrasCloseP();
		}


		private void timer1_Tick(object sender, System.EventArgs e)
		{
			subSetTemp();
			subSetFan();
		}
		private void subSetTemp()
		{
			byte[] byteTemp = new byte[10];

			int	ret;
			int i;

			// The native call fills a 10-byte buffer, and the eight readings sit at indexes 2 to
			// 9.
			ret = fcsoftrasGetTempP(ref byteTemp);

			if (ret == FCSRASAPI_SUCCESS)
			{
				for(i = 0; i < 8; ++i)
				{
					// Each raw byte is shown as a decimal number, so a byteTemp[2] of 45 gives
					// "TEMP1 : 45".
					lblTempAry[i].Text = strTemp[i] + byteTemp[i + 2];
				}
			}
			else
			{
				lblTempAry[0].Text = "NG";
				// Stopping here also ends fan updates, although subSetFan still runs once more in
				// the current tick.
				timer1.Enabled = false;
			}

		}
		private void subSetFan()
		{
			byte[] byteFan = new byte[17];

			int	ret;
			int i;

			ret = fcsoftrasGetFanP(ref byteFan);

			if (ret == FCSRASAPI_SUCCESS)
			{
				for(i = 0; i < 8; ++i)
				{
					// Each fan value is a low byte followed by a high byte: bytes 184 and 11 give
					// 184 + 11*256 = 3000. For i = 7 this uses indexes 15 and 16, the last two in
					// the 17-byte buffer.
					lblFanAry[i].Text = strFan[i] + (byteFan[i * 2 + 1] + byteFan[i * 2 + 2] * 256);
				}
			}
			else
			{
				lblFanAry[0].Text = "NG";
				timer1.Enabled = false;
			}
		}
	}
}
