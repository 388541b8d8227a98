/*
 * A data-entry form that collects a resource type, location, folder choices and a target hit
 * count, then opens a Calibration form when OK is clicked. Each Yes/No radio pair toggles whether
 * its matching read-only folder text box is enabled.
 */
using System;
using System.Drawing;
using System.Windows.Forms;


namespace Organizer
{
	public class AddResources : System.Windows.Forms.Form
	{
		private System.Windows.Forms.ComboBox resources;
		private System.Windows.Forms.Label selectResourcelabel;
		private System.Windows.Forms.Label locationLabel;
		private System.Windows.Forms.ComboBox locations;
		private System.Windows.Forms.Label folderLabel;
		/// <summary>
		/// Each Yes/No pair sits in its own panel, so the two pairs select independently. Neither
		/// button starts checked, so both folder boxes stay disabled until the user picks.
		/// </summary>
		private System.Windows.Forms.RadioButton yesRadioButton;
		private System.Windows.Forms.RadioButton noRadioButton;
		private System.Windows.Forms.TextBox folderNameBox;
		private System.Windows.Forms.Label mannilaFolderlabel;
		private System.Windows.Forms.RadioButton yesRadioButton2;
		private System.Windows.Forms.RadioButton noRadioButton2;
		private System.Windows.Forms.Button okButton;
		private System.Windows.Forms.Panel panel1;
		private System.Windows.Forms.Panel panel2;
		private System.Windows.Forms.TextBox manilaFolderNameBox;
		private System.Windows.Forms.Label hitLabel;
		private System.Windows.Forms.TextBox hitTextBox;
		private System.Windows.Forms.Label label1;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public AddResources()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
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
			this.resources = new System.Windows.Forms.ComboBox();
			this.selectResourcelabel = new System.Windows.Forms.Label();
			this.locationLabel = new System.Windows.Forms.Label();
			this.locations = new System.Windows.Forms.ComboBox();
			this.folderLabel = new System.Windows.Forms.Label();
			this.yesRadioButton = new System.Windows.Forms.RadioButton();
			this.noRadioButton = new System.Windows.Forms.RadioButton();
			this.folderNameBox = new System.Windows.Forms.TextBox();
			this.mannilaFolderlabel = new System.Windows.Forms.Label();
			this.yesRadioButton2 = new System.Windows.Forms.RadioButton();
			this.noRadioButton2 = new System.Windows.Forms.RadioButton();
			this.manilaFolderNameBox = new System.Windows.Forms.TextBox();
			this.okButton = new System.Windows.Forms.Button();
			this.panel1 = new System.Windows.Forms.Panel();
			this.panel2 = new System.Windows.Forms.Panel();
			this.hitLabel = new System.Windows.Forms.Label();
			this.hitTextBox = new System.Windows.Forms.TextBox();
			this.label1 = new System.Windows.Forms.Label();
			this.panel1.SuspendLayout();
			this.panel2.SuspendLayout();
			this.SuspendLayout();
			// 
			// resources
			// 
			this.resources.Items.AddRange(new object[] {
														   "Slides",
														   "Article",
														   "Journal",
														   "Paper"});
			this.resources.Location = new System.Drawing.Point(160, 16);
			this.resources.Name = "resources";
			this.resources.Size = new System.Drawing.Size(121, 21);
			this.resources.TabIndex = 1;
			this.resources.Text = "Select resource";
			// 
			// selectResourcelabel
			// 
			this.selectResourcelabel.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.selectResourcelabel.Location = new System.Drawing.Point(24, 16);
			this.selectResourcelabel.Name = "selectResourcelabel";
			this.selectResourcelabel.Size = new System.Drawing.Size(120, 16);
			this.selectResourcelabel.TabIndex = 2;
			this.selectResourcelabel.Text = "Type of resource";
			// 
			// locationLabel
			// 
			this.locationLabel.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.locationLabel.Location = new System.Drawing.Point(24, 48);
			this.locationLabel.Name = "locationLabel";
			this.locationLabel.Size = new System.Drawing.Size(112, 16);
			this.locationLabel.TabIndex = 4;
			this.locationLabel.Text = "Location";
			// 
			// locations
			// 
			this.locations.Items.AddRange(new object[] {
														   "Room2/Morgan/C74",
														   "Room1/Taylor/A98",
														   "Room4/Quinn/B20"});
			this.locations.Location = new System.Drawing.Point(160, 48);
			this.locations.Name = "locations";
			this.locations.Size = new System.Drawing.Size(121, 21);
			this.locations.TabIndex = 5;
			this.locations.Text = "Select location";
			// 
			// folderLabel
			// 
			this.folderLabel.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.folderLabel.Location = new System.Drawing.Point(24, 80);
			this.folderLabel.Name = "folderLabel";
			this.folderLabel.Size = new System.Drawing.Size(104, 24);
			this.folderLabel.TabIndex = 6;
			this.folderLabel.Text = "Hanging Folder";
			// 
			// yesRadioButton
			// 
			this.yesRadioButton.Location = new System.Drawing.Point(8, 8);
			this.yesRadioButton.Name = "yesRadioButton";
			this.yesRadioButton.Size = new System.Drawing.Size(48, 32);
			this.yesRadioButton.TabIndex = 7;
			this.yesRadioButton.Text = "Yes";
			this.yesRadioButton.CheckedChanged += new System.EventHandler(this.yesRadioButton_CheckedChanged);
			// 
			// noRadioButton
			// 
			this.noRadioButton.Location = new System.Drawing.Point(72, 8);
			this.noRadioButton.Name = "noRadioButton";
			this.noRadioButton.Size = new System.Drawing.Size(48, 32);
			this.noRadioButton.TabIndex = 8;
			this.noRadioButton.Text = "No";
			this.noRadioButton.CheckedChanged += new System.EventHandler(this.noRadioButton_CheckedChanged);
			// 
			// folderNameBox
			// 
			this.folderNameBox.Enabled = false;
			this.folderNameBox.Location = new System.Drawing.Point(160, 112);
			this.folderNameBox.Name = "folderNameBox";
			this.folderNameBox.ReadOnly = true;
			this.folderNameBox.Size = new System.Drawing.Size(120, 20);
			this.folderNameBox.TabIndex = 10;
			this.folderNameBox.Text = "A65";
			// 
			// mannilaFolderlabel
			// 
			this.mannilaFolderlabel.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.mannilaFolderlabel.Location = new System.Drawing.Point(24, 152);
			this.mannilaFolderlabel.Name = "mannilaFolderlabel";
			this.mannilaFolderlabel.Size = new System.Drawing.Size(112, 23);
			this.mannilaFolderlabel.TabIndex = 11;
			this.mannilaFolderlabel.Text = "Manila Folder";
			// 
			// yesRadioButton2
			// 
			this.yesRadioButton2.Location = new System.Drawing.Point(8, 8);
			this.yesRadioButton2.Name = "yesRadioButton2";
			this.yesRadioButton2.Size = new System.Drawing.Size(48, 32);
			this.yesRadioButton2.TabIndex = 12;
			this.yesRadioButton2.Text = "Yes";
			this.yesRadioButton2.CheckedChanged += new System.EventHandler(this.yesRadioButton2_CheckedChanged);
			// 
			// noRadioButton2
			// 
			this.noRadioButton2.Location = new System.Drawing.Point(64, 8);
			this.noRadioButton2.Name = "noRadioButton2";
			this.noRadioButton2.Size = new System.Drawing.Size(48, 32);
			this.noRadioButton2.TabIndex = 13;
			this.noRadioButton2.Text = "No";
			this.noRadioButton2.CheckedChanged += new System.EventHandler(this.noRadioButton2_CheckedChanged);
			// 
			// manilaFolderNameBox
			// 
			this.manilaFolderNameBox.Enabled = false;
			this.manilaFolderNameBox.HideSelection = false;
			this.manilaFolderNameBox.Location = new System.Drawing.Point(160, 184);
			this.manilaFolderNameBox.Name = "manilaFolderNameBox";
			this.manilaFolderNameBox.ReadOnly = true;
			this.manilaFolderNameBox.Size = new System.Drawing.Size(160, 20);
			this.manilaFolderNameBox.TabIndex = 15;
			this.manilaFolderNameBox.Text = "Gene Therapy Research Papers";
			// 
			// okButton
			// 
			this.okButton.Font = new System.Drawing.Font("Arial", 9.75F);
			this.okButton.Location = new System.Drawing.Point(136, 248);
			this.okButton.Name = "okButton";
			this.okButton.TabIndex = 16;
			this.okButton.Text = "OK";
			this.okButton.Click += new System.EventHandler(this.okButton_Click);
			// 
			// panel1
			// 
			this.panel1.Controls.Add(this.yesRadioButton);
			this.panel1.Controls.Add(this.noRadioButton);
			this.panel1.Location = new System.Drawing.Point(160, 72);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(120, 40);
			this.panel1.TabIndex = 17;
			// 
			// panel2
			// 
			this.panel2.Controls.Add(this.yesRadioButton2);
			this.panel2.Controls.Add(this.noRadioButton2);
			this.panel2.Location = new System.Drawing.Point(160, 144);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(112, 40);
			this.panel2.TabIndex = 18;
			// 
			// hitLabel
			// 
			this.hitLabel.Font = new System.Drawing.Font("Arial", 9.75F, System.Drawing.FontStyle.Bold);
			this.hitLabel.Location = new System.Drawing.Point(24, 216);
			this.hitLabel.Name = "hitLabel";
			this.hitLabel.Size = new System.Drawing.Size(112, 23);
			this.hitLabel.TabIndex = 19;
			this.hitLabel.Text = "Enter target hits";
			// 
			// hitTextBox
			// 
			this.hitTextBox.Font = new System.Drawing.Font("Arial", 9.25F, System.Drawing.FontStyle.Bold);
			this.hitTextBox.Location = new System.Drawing.Point(160, 216);
			this.hitTextBox.Name = "hitTextBox";
			this.hitTextBox.ReadOnly = true;
			this.hitTextBox.TabIndex = 20;
			this.hitTextBox.Text = "80";
			// 
			// label1
			// 
			this.label1.Font = new System.Drawing.Font("Arial", 8.25F, ((System.Drawing.FontStyle)((System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic))), System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label1.Location = new System.Drawing.Point(24, 240);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(100, 16);
			this.label1.TabIndex = 21;
			this.label1.Text = "for Calibration";
			// 
			// AddResources
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(392, 273);
			this.Controls.Add(this.label1);
			this.Controls.Add(this.hitTextBox);
			this.Controls.Add(this.hitLabel);
			this.Controls.Add(this.panel2);
			this.Controls.Add(this.panel1);
			this.Controls.Add(this.okButton);
			this.Controls.Add(this.manilaFolderNameBox);
			this.Controls.Add(this.mannilaFolderlabel);
			this.Controls.Add(this.folderNameBox);
			this.Controls.Add(this.folderLabel);
			this.Controls.Add(this.locations);
			this.Controls.Add(this.locationLabel);
			this.Controls.Add(this.selectResourcelabel);
			this.Controls.Add(this.resources);
			this.Name = "AddResources";
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "AddResources";
			this.panel1.ResumeLayout(false);
			this.panel2.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		private void okButton_Click(object sender, System.EventArgs e)
		{
			// MessageBox.Show blocks until dismissed, so Calibration opens only afterwards. It
			// opens modelessly, leaving this form open, and is built without arguments.
			MessageBox.Show("Application will take you to calibration screen","Help");
			Calibration c = new Calibration();
			c.Show();
		}

		/// <summary>
		/// This sets Enabled without reading Checked. The box stays ReadOnly, so enabling it allows
		/// selecting its text, not editing it.
		/// </summary>
		private void yesRadioButton_CheckedChanged(object sender, System.EventArgs e)
		{
			folderNameBox.Enabled = true;
		}

		private void yesRadioButton2_CheckedChanged(object sender, System.EventArgs e)
		{
			manilaFolderNameBox.Enabled = true;
		}

		/// <summary>
		/// This mirrors the Yes handler for the same box.
		/// </summary>
		private void noRadioButton_CheckedChanged(object sender, System.EventArgs e)
		{
			folderNameBox.Enabled = false;
		}

		private void noRadioButton2_CheckedChanged(object sender, System.EventArgs e)
		{
			manilaFolderNameBox.Enabled = false;
		}

	}
}
