/*
 * Shows the state of a sevLock trial and licence object in a fixed-size dialog and lets the user
 * change that state. frmMain_Load creates the shared oLock, sets its user mode and AppId, and
 * fills the status labels from its counters and dates. It also marks the trial expired when the
 * error code reports ltDateIsOld. ShowRegStatus maps IsRegistered and Expired onto the status
 * labels and button captions, and the handlers call it again after they change oLock. The other
 * handlers read a key file, toggle expiry, clear user data and open frmRegister with the same
 * oLock, or open help files and a web page.
 */
namespace sevLockDemoC
{
	using System;
	using sevSoft;
	using sevLockDemo;
	using System.Drawing;
	using System.ComponentModel;
	using System.Windows.Forms;

	public class frmMain : System.Windows.Forms.Form
	{
		internal System.Windows.Forms.Panel Panel1;
		internal System.Windows.Forms.LinkLabel lblURL;
		internal System.Windows.Forms.PictureBox Image2;
		internal System.Windows.Forms.Label Label6;
		internal System.Windows.Forms.Label lblStatus_6;
		internal System.Windows.Forms.Label Label3_6;
		internal System.Windows.Forms.Label lblStatus_5;
		internal System.Windows.Forms.Label Label3_5;
		internal System.Windows.Forms.Label lblStatus_4;
		internal System.Windows.Forms.Label Label3_4;
		internal System.Windows.Forms.Label lblStatus_3;
		internal System.Windows.Forms.Label Label3_3;
		internal System.Windows.Forms.Label lblStatus_2;
		internal System.Windows.Forms.Label Label3_2;
		internal System.Windows.Forms.Label lblStatus_1;
		internal System.Windows.Forms.Label Label3_1;
		/// <summary>
		/// lblStatus_0 to lblStatus_6 each sit to the right of the matching Label3_n caption in
		/// Panel1, and their designer text is overwritten by frmMain_Load and ShowRegStatus.
		/// </summary>
		internal System.Windows.Forms.Label lblStatus_0;
		internal System.Windows.Forms.Label Label3_0;
		internal System.Windows.Forms.Label Label2;
		internal System.Windows.Forms.Label Label5;
		internal System.Windows.Forms.Label Label1;
		internal System.Windows.Forms.PictureBox Image1;
		internal System.Windows.Forms.Label Label8_0;
		internal System.Windows.Forms.Label Label8_1;
		internal System.Windows.Forms.Label Label7_0;
		internal System.Windows.Forms.Button cmdExpired;
		internal System.Windows.Forms.Button cmdReadKeyFile;
		internal System.Windows.Forms.PictureBox ImageLine1;
		internal System.Windows.Forms.Label Label4;
		internal System.Windows.Forms.Label Label8_2;
		internal System.Windows.Forms.Label Label7_1;
		internal System.Windows.Forms.Button cmdRegister;
		internal System.Windows.Forms.LinkLabel LinkLabel1;
		internal System.Windows.Forms.PictureBox ImageLine2;
		internal System.Windows.Forms.LinkLabel lblDoc;

		/// <summary>
		/// Created in frmMain_Load and used by the status and button handlers, so those handlers
		/// rely on Load having run first; cmdRegister_Click hands this same reference to
		/// frmRegister.
		/// </summary>
		private sevSoft.sevLock oLock = null;

		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Windows Form Designer generated code

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmMain));
			this.Panel1 = new System.Windows.Forms.Panel();
			this.lblURL = new System.Windows.Forms.LinkLabel();
			this.Image2 = new System.Windows.Forms.PictureBox();
			this.Label6 = new System.Windows.Forms.Label();
			this.lblStatus_6 = new System.Windows.Forms.Label();
			this.Label3_6 = new System.Windows.Forms.Label();
			this.lblStatus_5 = new System.Windows.Forms.Label();
			this.Label3_5 = new System.Windows.Forms.Label();
			this.lblStatus_4 = new System.Windows.Forms.Label();
			this.Label3_4 = new System.Windows.Forms.Label();
			this.lblStatus_3 = new System.Windows.Forms.Label();
			this.Label3_3 = new System.Windows.Forms.Label();
			this.lblStatus_2 = new System.Windows.Forms.Label();
			this.Label3_2 = new System.Windows.Forms.Label();
			this.lblStatus_1 = new System.Windows.Forms.Label();
			this.Label3_1 = new System.Windows.Forms.Label();
			this.lblStatus_0 = new System.Windows.Forms.Label();
			this.Label3_0 = new System.Windows.Forms.Label();
			this.Label2 = new System.Windows.Forms.Label();
			this.Label5 = new System.Windows.Forms.Label();
			this.Label1 = new System.Windows.Forms.Label();
			this.Image1 = new System.Windows.Forms.PictureBox();
			this.Label8_0 = new System.Windows.Forms.Label();
			this.Label8_1 = new System.Windows.Forms.Label();
			this.Label7_0 = new System.Windows.Forms.Label();
			this.cmdExpired = new System.Windows.Forms.Button();
			this.cmdReadKeyFile = new System.Windows.Forms.Button();
			this.ImageLine1 = new System.Windows.Forms.PictureBox();
			this.Label4 = new System.Windows.Forms.Label();
			this.Label8_2 = new System.Windows.Forms.Label();
			this.Label7_1 = new System.Windows.Forms.Label();
			this.cmdRegister = new System.Windows.Forms.Button();
			this.LinkLabel1 = new System.Windows.Forms.LinkLabel();
			this.ImageLine2 = new System.Windows.Forms.PictureBox();
			this.lblDoc = new System.Windows.Forms.LinkLabel();
			this.Panel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.Image2)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.Image1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.ImageLine1)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.ImageLine2)).BeginInit();
			this.SuspendLayout();
			// 
			// Panel1
			// 
			this.Panel1.BackColor = System.Drawing.Color.FromArgb(232, 234, 244);
			this.Panel1.Controls.Add(this.lblURL);
			this.Panel1.Controls.Add(this.Image2);
			this.Panel1.Controls.Add(this.Label6);
			this.Panel1.Controls.Add(this.lblStatus_6);
			this.Panel1.Controls.Add(this.Label3_6);
			this.Panel1.Controls.Add(this.lblStatus_5);
			this.Panel1.Controls.Add(this.Label3_5);
			this.Panel1.Controls.Add(this.lblStatus_4);
			this.Panel1.Controls.Add(this.Label3_4);
			this.Panel1.Controls.Add(this.lblStatus_3);
			this.Panel1.Controls.Add(this.Label3_3);
			this.Panel1.Controls.Add(this.lblStatus_2);
			this.Panel1.Controls.Add(this.Label3_2);
			this.Panel1.Controls.Add(this.lblStatus_1);
			this.Panel1.Controls.Add(this.Label3_1);
			this.Panel1.Controls.Add(this.lblStatus_0);
			this.Panel1.Controls.Add(this.Label3_0);
			this.Panel1.Controls.Add(this.Label2);
			this.Panel1.Controls.Add(this.Label5);
			this.Panel1.Controls.Add(this.Label1);
			this.Panel1.Controls.Add(this.Image1);
			this.Panel1.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.Panel1.Location = new System.Drawing.Point(0, 0);
			this.Panel1.Name = "Panel1";
			this.Panel1.Size = new System.Drawing.Size(244, 414);
			this.Panel1.TabIndex = 40;
			// 
			// lblURL
			// 
			this.lblURL.LinkColor = System.Drawing.Color.FromArgb(((System.Byte)(27)), ((System.Byte)(104)), ((System.Byte)(209)));
			this.lblURL.Location = new System.Drawing.Point(113, 391);
			this.lblURL.Name = "lblURL";
			this.lblURL.Size = new System.Drawing.Size(106, 16);
			this.lblURL.TabIndex = 20;
			this.lblURL.TabStop = true;
			this.lblURL.Text = "www.vendor-tools.example";
			this.lblURL.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.lblURL_LinkClicked);
			// 
			// Image2
			// 
			this.Image2.Cursor = System.Windows.Forms.Cursors.Hand;
			this.Image2.Image = ((System.Drawing.Image)(resources.GetObject("Image2.Image")));
			this.Image2.Location = new System.Drawing.Point(7, 364);
			this.Image2.Name = "Image2";
			this.Image2.Size = new System.Drawing.Size(100, 43);
			this.Image2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize;
			this.Image2.TabIndex = 19;
			this.Image2.TabStop = false;
			this.Image2.Click += new System.EventHandler(this.Image2_Click);
			// 
			// Label6
			// 
			this.Label6.Location = new System.Drawing.Point(15, 325);
			this.Label6.Name = "Label6";
			this.Label6.Size = new System.Drawing.Size(189, 32);
			this.Label6.TabIndex = 18;
			this.Label6.Text = "Copyright ©2015 Beispiel Software";
			this.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			this.Label6.UseMnemonic = false;
			// 
			// lblStatus_6
			// 
			this.lblStatus_6.Location = new System.Drawing.Point(105, 252);
			this.lblStatus_6.Name = "lblStatus_6";
			this.lblStatus_6.Size = new System.Drawing.Size(127, 64);
			this.lblStatus_6.TabIndex = 17;
			this.lblStatus_6.Text = "Label3";
			// 
			// Label3_6
			// 
			this.Label3_6.Location = new System.Drawing.Point(7, 252);
			this.Label3_6.Name = "Label3_6";
			this.Label3_6.Size = new System.Drawing.Size(85, 15);
			this.Label3_6.TabIndex = 16;
			this.Label3_6.Text = "Abgelaufen?";
			// 
			// lblStatus_5
			// 
			this.lblStatus_5.Location = new System.Drawing.Point(105, 217);
			this.lblStatus_5.Name = "lblStatus_5";
			this.lblStatus_5.Size = new System.Drawing.Size(127, 29);
			this.lblStatus_5.TabIndex = 15;
			this.lblStatus_5.Text = "Label3";
			// 
			// Label3_5
			// 
			this.Label3_5.Location = new System.Drawing.Point(7, 217);
			this.Label3_5.Name = "Label3_5";
			this.Label3_5.Size = new System.Drawing.Size(85, 15);
			this.Label3_5.TabIndex = 14;
			this.Label3_5.Text = "Registriert?";
			// 
			// lblStatus_4
			// 
			this.lblStatus_4.Location = new System.Drawing.Point(105, 196);
			this.lblStatus_4.Name = "lblStatus_4";
			this.lblStatus_4.Size = new System.Drawing.Size(127, 15);
			this.lblStatus_4.TabIndex = 13;
			this.lblStatus_4.Text = "Label3";
			// 
			// Label3_4
			// 
			this.Label3_4.Location = new System.Drawing.Point(7, 196);
			this.Label3_4.Name = "Label3_4";
			this.Label3_4.Size = new System.Drawing.Size(92, 15);
			this.Label3_4.TabIndex = 12;
			this.Label3_4.Text = "Letzter Aufruf:";
			// 
			// lblStatus_3
			// 
			this.lblStatus_3.Location = new System.Drawing.Point(105, 175);
			this.lblStatus_3.Name = "lblStatus_3";
			this.lblStatus_3.Size = new System.Drawing.Size(127, 15);
			this.lblStatus_3.TabIndex = 11;
			this.lblStatus_3.Text = "Label3";
			// 
			// Label3_3
			// 
			this.Label3_3.Location = new System.Drawing.Point(7, 175);
			this.Label3_3.Name = "Label3_3";
			this.Label3_3.Size = new System.Drawing.Size(85, 15);
			this.Label3_3.TabIndex = 10;
			this.Label3_3.Text = "Anz. Tage:";
			// 
			// lblStatus_2
			// 
			this.lblStatus_2.Location = new System.Drawing.Point(105, 154);
			this.lblStatus_2.Name = "lblStatus_2";
			this.lblStatus_2.Size = new System.Drawing.Size(127, 15);
			this.lblStatus_2.TabIndex = 9;
			this.lblStatus_2.Text = "Label3";
			// 
			// Label3_2
			// 
			this.Label3_2.Location = new System.Drawing.Point(7, 154);
			this.Label3_2.Name = "Label3_2";
			this.Label3_2.Size = new System.Drawing.Size(85, 15);
			this.Label3_2.TabIndex = 8;
			this.Label3_2.Text = "Anz. Aufrufe:";
			// 
			// lblStatus_1
			// 
			this.lblStatus_1.Location = new System.Drawing.Point(105, 133);
			this.lblStatus_1.Name = "lblStatus_1";
			this.lblStatus_1.Size = new System.Drawing.Size(127, 15);
			this.lblStatus_1.TabIndex = 7;
			this.lblStatus_1.Text = "Label3";
			// 
			// Label3_1
			// 
			this.Label3_1.Location = new System.Drawing.Point(7, 133);
			this.Label3_1.Name = "Label3_1";
			this.Label3_1.Size = new System.Drawing.Size(85, 15);
			this.Label3_1.TabIndex = 6;
			this.Label3_1.Text = "Erstaufruf:";
			// 
			// lblStatus_0
			// 
			this.lblStatus_0.Location = new System.Drawing.Point(105, 112);
			this.lblStatus_0.Name = "lblStatus_0";
			this.lblStatus_0.Size = new System.Drawing.Size(127, 15);
			this.lblStatus_0.TabIndex = 5;
			this.lblStatus_0.Text = "Label3";
			// 
			// Label3_0
			// 
			this.Label3_0.Location = new System.Drawing.Point(7, 112);
			this.Label3_0.Name = "Label3_0";
			this.Label3_0.Size = new System.Drawing.Size(85, 15);
			this.Label3_0.TabIndex = 4;
			this.Label3_0.Text = "AppID:";
			// 
			// Label2
			// 
			this.Label2.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.Label2.Location = new System.Drawing.Point(7, 91);
			this.Label2.Name = "Label2";
			this.Label2.Size = new System.Drawing.Size(192, 16);
			this.Label2.TabIndex = 3;
			this.Label2.Text = "Aktueller Status Demoprojekt:";
			// 
			// Label5
			// 
			this.Label5.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.Label5.ForeColor = System.Drawing.Color.FromArgb(((System.Byte)(192)), 0, 0);
			this.Label5.Location = new System.Drawing.Point(49, 35);
			this.Label5.Name = "Label5";
			this.Label5.Size = new System.Drawing.Size(144, 29);
			this.Label5.TabIndex = 2;
			this.Label5.Text = "SOFTWARE PROTECTION SYSTEM";
			this.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// Label1
			// 
			this.Label1.Font = new System.Drawing.Font("Verdana", 9F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline))), System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.Label1.ForeColor = System.Drawing.Color.FromArgb(((System.Byte)(27)), ((System.Byte)(104)), ((System.Byte)(209)));
			this.Label1.Location = new System.Drawing.Point(56, 14);
			this.Label1.Name = "Label1";
			this.Label1.Size = new System.Drawing.Size(148, 16);
			this.Label1.TabIndex = 1;
			this.Label1.Text = "sev.Lock Version 2.0";
			// 
			// Image1
			// 
			this.Image1.Image = ((System.Drawing.Image)(resources.GetObject("Image1.Image")));
			this.Image1.Location = new System.Drawing.Point(14, 14);
			this.Image1.Name = "Image1";
			this.Image1.Size = new System.Drawing.Size(32, 32);
			this.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize;
			this.Image1.TabIndex = 0;
			this.Image1.TabStop = false;
			// 
			// Label8_0
			// 
			this.Label8_0.Location = new System.Drawing.Point(261, 75);
			this.Label8_0.Name = "Label8_0";
			this.Label8_0.Size = new System.Drawing.Size(427, 71);
			this.Label8_0.TabIndex = 44;
			this.Label8_0.Text = resources.GetString("Label8_0.Text");
			// 
			// Label8_1
			// 
			this.Label8_1.Location = new System.Drawing.Point(261, 152);
			this.Label8_1.Name = "Label8_1";
			this.Label8_1.Size = new System.Drawing.Size(427, 55);
			this.Label8_1.TabIndex = 45;
			this.Label8_1.Text = resources.GetString("Label8_1.Text");
			// 
			// Label7_0
			// 
			this.Label7_0.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.Label7_0.Location = new System.Drawing.Point(261, 54);
			this.Label7_0.Name = "Label7_0";
			this.Label7_0.Size = new System.Drawing.Size(392, 16);
			this.Label7_0.TabIndex = 43;
			this.Label7_0.Text = "Schützen Sie Ihre Software vor Software-Piraterie!";
			// 
			// cmdExpired
			// 
			this.cmdExpired.BackColor = System.Drawing.SystemColors.Control;
			this.cmdExpired.Location = new System.Drawing.Point(548, 376);
			this.cmdExpired.Name = "cmdExpired";
			this.cmdExpired.Size = new System.Drawing.Size(147, 24);
			this.cmdExpired.TabIndex = 52;
			this.cmdExpired.Text = "Testversion sperren";
			this.cmdExpired.UseVisualStyleBackColor = false;
			this.cmdExpired.Click += new System.EventHandler(this.cmdExpired_Click);
			// 
			// cmdReadKeyFile
			// 
			this.cmdReadKeyFile.BackColor = System.Drawing.SystemColors.Control;
			this.cmdReadKeyFile.Location = new System.Drawing.Point(394, 376);
			this.cmdReadKeyFile.Name = "cmdReadKeyFile";
			this.cmdReadKeyFile.Size = new System.Drawing.Size(127, 24);
			this.cmdReadKeyFile.TabIndex = 51;
			this.cmdReadKeyFile.Text = "KeyFile einlesen";
			this.cmdReadKeyFile.UseVisualStyleBackColor = false;
			this.cmdReadKeyFile.Click += new System.EventHandler(this.cmdReadKeyFile_Click);
			// 
			// ImageLine1
			// 
			this.ImageLine1.Image = ((System.Drawing.Image)(resources.GetObject("ImageLine1.Image")));
			this.ImageLine1.Location = new System.Drawing.Point(261, 33);
			this.ImageLine1.Name = "ImageLine1";
			this.ImageLine1.Size = new System.Drawing.Size(427, 2);
			this.ImageLine1.TabIndex = 42;
			this.ImageLine1.TabStop = false;
			// 
			// Label4
			// 
			this.Label4.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.Label4.Location = new System.Drawing.Point(261, 12);
			this.Label4.Name = "Label4";
			this.Label4.Size = new System.Drawing.Size(322, 22);
			this.Label4.TabIndex = 41;
			this.Label4.Text = "Willkommen zur sev.Lock - Library";
			// 
			// Label8_2
			// 
			this.Label8_2.Location = new System.Drawing.Point(261, 243);
			this.Label8_2.Name = "Label8_2";
			this.Label8_2.Size = new System.Drawing.Size(427, 80);
			this.Label8_2.TabIndex = 47;
			this.Label8_2.Text = resources.GetString("Label8_2.Text");
			// 
			// Label7_1
			// 
			this.Label7_1.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.Label7_1.Location = new System.Drawing.Point(261, 222);
			this.Label7_1.Name = "Label7_1";
			this.Label7_1.Size = new System.Drawing.Size(400, 15);
			this.Label7_1.TabIndex = 46;
			this.Label7_1.Text = "Erzeugen von sicheren Registrierschlüsseln";
			// 
			// cmdRegister
			// 
			this.cmdRegister.BackColor = System.Drawing.SystemColors.Control;
			this.cmdRegister.Location = new System.Drawing.Point(261, 376);
			this.cmdRegister.Name = "cmdRegister";
			this.cmdRegister.Size = new System.Drawing.Size(127, 24);
			this.cmdRegister.TabIndex = 50;
			this.cmdRegister.Text = "Demo: Freischalten";
			this.cmdRegister.UseVisualStyleBackColor = false;
			this.cmdRegister.Click += new System.EventHandler(this.cmdRegister_Click);
			// 
			// LinkLabel1
			// 
			this.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(((System.Byte)(27)), ((System.Byte)(104)), ((System.Byte)(209)));
			this.LinkLabel1.Location = new System.Drawing.Point(488, 341);
			this.LinkLabel1.Name = "LinkLabel1";
			this.LinkLabel1.Size = new System.Drawing.Size(81, 16);
			this.LinkLabel1.TabIndex = 53;
			this.LinkLabel1.TabStop = true;
			this.LinkLabel1.Text = "Online-Hilfe";
			this.LinkLabel1.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.LinkLabel1_LinkClicked);
			// 
			// ImageLine2
			// 
			this.ImageLine2.Image = ((System.Drawing.Image)(resources.GetObject("ImageLine2.Image")));
			this.ImageLine2.Location = new System.Drawing.Point(261, 362);
			this.ImageLine2.Name = "ImageLine2";
			this.ImageLine2.Size = new System.Drawing.Size(430, 2);
			this.ImageLine2.TabIndex = 49;
			this.ImageLine2.TabStop = false;
			// 
			// lblDoc
			// 
			this.lblDoc.LinkColor = System.Drawing.Color.FromArgb(((System.Byte)(27)), ((System.Byte)(104)), ((System.Byte)(209)));
			this.lblDoc.Location = new System.Drawing.Point(585, 341);
			this.lblDoc.Name = "lblDoc";
			this.lblDoc.Size = new System.Drawing.Size(103, 16);
			this.lblDoc.TabIndex = 48;
			this.lblDoc.TabStop = true;
			this.lblDoc.Text = "Weitere Infos...";
			this.lblDoc.TextAlign = System.Drawing.ContentAlignment.TopRight;
			this.lblDoc.LinkClicked += new System.Windows.Forms.LinkLabelLinkClickedEventHandler(this.lblDoc_LinkClicked);
			// 
			// frmMain
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(7F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.Color.White;
			this.ClientSize = new System.Drawing.Size(707, 412);
			this.Controls.Add(this.Panel1);
			this.Controls.Add(this.Label8_0);
			this.Controls.Add(this.Label8_1);
			this.Controls.Add(this.Label7_0);
			this.Controls.Add(this.cmdExpired);
			this.Controls.Add(this.cmdReadKeyFile);
			this.Controls.Add(this.ImageLine1);
			this.Controls.Add(this.Label4);
			this.Controls.Add(this.Label8_2);
			this.Controls.Add(this.Label7_1);
			this.Controls.Add(this.cmdRegister);
			this.Controls.Add(this.LinkLabel1);
			this.Controls.Add(this.ImageLine2);
			this.Controls.Add(this.lblDoc);
			this.Font = new System.Drawing.Font("Verdana", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
			this.MaximizeBox = false;
			this.Name = "frmMain";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "sev.Lock 2.0 für .NET  [ Demo-Projekt ]";
			this.Load += new System.EventHandler(this.frmMain_Load);
			this.Panel1.ResumeLayout(false);
			this.Panel1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.Image2)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.Image1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.ImageLine1)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.ImageLine2)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion

		public frmMain()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}



        private void frmMain_Load(object sender, System.EventArgs e)
        {
            this.oLock = new sevLock("");

            //Nutzermodus: Etwas weniger aufwand für den Nutzer
            this.oLock.UserMode = sevLock.sevLockUserMode.ltUser;

            //AppId
            this.oLock.AppId = "sevLockDemo";

            // The error code is captured once, right after AppId is set, and tested twice below:
            // first to mark the trial expired, then to replace the expiry text with a warning.
            sevLock.sevLockErrCode errCode = this.oLock.ErrCode;

            this.lblStatus_0.Text = this.oLock.AppId;

            //Installdatum auslesen
            this.lblStatus_1.Text = this.oLock.InstallDate.ToString("dd.MM.yyyy HH:mm:ss");
            this.lblStatus_2.Text = this.oLock.StartedCount.ToString();
            this.lblStatus_3.Text = this.oLock.DaysUsed.ToString();
            // Formatting with the invariant culture keeps this comparison independent of the
            // user's locale; a last-run date that formats to 010101 under ddMMyy leaves the label
            // empty, and any other date is shown in the current culture's short date form.
            if (this.oLock.LastRunDate.ToString("ddMMyy", System.Globalization.CultureInfo.InvariantCulture) != "010101")
            {
                this.lblStatus_4.Text = this.oLock.LastRunDate.ToShortDateString();
            }
            else
            {
                this.lblStatus_4.Text = "";
            }
            if (errCode == sevLock.sevLockErrCode.ltDateIsOld)
            {
                // Setting Expired before ShowRegStatus runs makes an unregistered demo show as
                // expired and gives cmdExpired the unlock caption.
                this.oLock.Expired = true;
            }

            //Registrierungsstatus lesen
            this.ShowRegStatus();

            // The warning takes the place of the expiry text that ShowRegStatus has just written.
            if (errCode == sevLock.sevLockErrCode.ltDateIsOld)
            {
                this.lblStatus_6.Text = "Achtung! Systemdatum wurde zurückgesetzt!";
                this.lblStatus_6.ForeColor = Color.Red;
            }


        }

		/// <summary>
		/// For a registered demo, lblStatus_6 shows "-" and cmdExpired is disabled; otherwise
		/// cmdExpired is enabled and its caption names the opposite of the current Expired state,
		/// so one click inverts it.
		/// </summary>
		private void ShowRegStatus()
		{
			//Registrierungsstatus lesen
			if (this.oLock.IsRegistered)
			{
				this.lblStatus_5.Text = "Demo registriert";
				this.lblStatus_6.Text = "-";
				this.cmdExpired.Enabled = false;
				this.cmdRegister.Text = "UserDaten löschen";
			}
			else
			{
				this.lblStatus_5.Text = "Demo nicht registriert";
				this.cmdExpired.Enabled = true;
				this.cmdRegister.Text = "Demo: Freischalten";
				if (this.oLock.Expired)
				{
					this.lblStatus_6.Text = "Testzeit abgelaufen";
					this.cmdExpired.Text = "Testversion entsperren";
				}
				else
				{
					this.lblStatus_6.Text = "Testzeit noch nicht abgelaufen";
					this.cmdExpired.Text = "Testversion sperren";
				}
			}
		}

		private void cmdReadKeyFile_Click(object sender, System.EventArgs e)
		{
			//KeyFile einlesen und Nutzerdaten auslesen
			string sPath = Application.StartupPath;
			string sFileName = string.Empty;

			// Each step cuts off the last path segment, so the dialog opens two folders above the
			// startup folder: a\b\c\d becomes a\b. The startup path needs at least two separators
			// for both cuts.
			sPath = sPath.Substring(0, sPath.LastIndexOf(System.IO.Path.DirectorySeparatorChar));
			sPath = sPath.Substring(0, sPath.LastIndexOf(System.IO.Path.DirectorySeparatorChar));

			OpenFileDialog dlg = new OpenFileDialog();
			dlg.Filter = "KeyFile (*.key)|*.key";
			dlg.Title = "KeyFile einlesen";
			dlg.InitialDirectory = sPath;

			if (dlg.ShowDialog() == DialogResult.OK)
			{
				sFileName = dlg.FileName;
			}

			// A cancelled dialog leaves sFileName empty, so nothing is read and no message
			// appears.
			if (sFileName.Length > 0)
			{
				// On success the status is refreshed before the user data is read back and shown;
				// on failure the message gives ErrCode both as its number and as its enum name.
				if (this.oLock.ReadKeyFile(sFileName, false))
				{
					//Registrierungsstatus lesen
					this.ShowRegStatus();

					//Nutzerdaten auslesen und anzeigen
					string sData = "USER-DATEN" + "\n\nName:\t" + this.oLock.get_UserData(sevLock.sevLockUserData.ltUserName) + 
															"\nFirma:\t" + this.oLock.get_UserData(sevLock.sevLockUserData.ltUserDetail) +
															"\nAdresse:\t" + this.oLock.get_UserData(sevLock.sevLockUserData.ltUserCompany) +
															"\nPLZ Ort:\t" + this.oLock.get_UserData(sevLock.sevLockUserData.ltUserAdr1) + 
															" " + this.oLock.get_UserData(sevLock.sevLockUserData.ltUserAdr2) +
															"\n\nKey: \t" + this.oLock.get_UserData(sevLock.sevLockUserData.ltUserKey);

					System.Windows.Forms.MessageBox.Show(sData);
				}
				else
				{
					System.Windows.Forms.MessageBox.Show("Fehler beim Einlesen des KeyFiles!\n\nFehlercode: " + 
														 (int)this.oLock.ErrCode + " - " + this.oLock.ErrCode.ToString());
				}
			}
		}
		
		/// <summary>
		/// Only reachable while unregistered, because ShowRegStatus disables cmdExpired for a
		/// registered demo; each click inverts Expired and then refreshes the labels and captions.
		/// </summary>
		private void cmdExpired_Click(object sender, System.EventArgs e)
		{
			//Testzeit manuell sperren bzw entsperren
			if (this.oLock.Expired)
			{
				this.oLock.Expired = false; 
			}
			else
			{
				this.oLock.Expired = true;
			}
			this.ShowRegStatus();
		}

		/// <summary>
		/// For a registered demo the user data is removed and the display refreshed first, and the
		/// registration dialog then opens in both cases; the form is refreshed again only when
		/// frmRegister returns OK.
		/// </summary>
		private void cmdRegister_Click(object sender, System.EventArgs e)
		{
			//UserDaten löschen, falls registriert, dann Freischaltcode speichern
			if (this.oLock.IsRegistered)
			{
				this.oLock.RemoveData(sevLock.sevLockRemoveData.ltRemoveUserData);
				this.ShowRegStatus();
			}
			frmRegister frm = new frmRegister();
			frm.oLock = this.oLock;
			if (frm.ShowDialog() == DialogResult.OK)
			{
				this.ShowRegStatus();
			}
			frm = null;
		}

		private void LinkLabel1_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			//Online Hilfedatei aufrufen
			try
			{
				// The help file is looked up three folders above the startup folder; if
				// Process.Start throws for any reason, the catch shows the not-found message.
				System.Diagnostics.Process.Start(Application.StartupPath + "\\..\\..\\..\\sev.Lock.chm");
			}
			catch
			{
				MessageBox.Show("Die Datei 'sev.Lock.chm' konnte nicht gefunden werden!");
			}
		}

		private void lblDoc_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			//ReadMe.htm öffnen
			try
			{
				// Same three-folders-up lookup as the help link, inside the ReadMe subfolder, with
				// the same catch-all message.
				System.Diagnostics.Process.Start(Application.StartupPath + "\\..\\..\\..\\ReadMe\\ReadMe.htm");
			}
			catch
			{
				MessageBox.Show("Die Datei 'ReadMe.htm' konnte nicht gefunden werden!");
			}
		}

		private void lblURL_LinkClicked(object sender, System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			//Homepage aufrufen
			System.Diagnostics.Process.Start("http://www.vendor-tools.example");
		}

		/// <summary>
		/// Clicking the logo picture opens the same page as lblURL.
		/// </summary>
		private void Image2_Click(object sender, System.EventArgs e)
		{
			System.Diagnostics.Process.Start("http://www.vendor-tools.example");
		}

	}

}
