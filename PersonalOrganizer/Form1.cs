/*
 * Main organizer window with four tabs: an address-book grid over the Person table, a free-text
 * notebook, a calendar and a diary of memos by date. The constructor runs a registry-based
 * registration check and returns before BuildWindow when the check fails. Handlers share several
 * fields. alGroup and sGroup hold the group names that lbx lists after "Все". cm tracks the
 * current grid row and is fetched again after every change of data source. htMemo and alDates hold
 * memos and the dates shown in bold. The File menu writes and reads all of this as one ToSave
 * object through BinaryFormatter.
 */
using System;
using System.Drawing;
using System.Collections;
using System.Data;
using System.IO;
using Microsoft.Win32;
using System.Windows.Forms;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
namespace Organizer
{
	public class Form1 : Form
	{
		
		private TabPage[] page;
		private DataGrid grid;
		private Panel pnlCtrl;
		private Button[] btn;
		/// <summary>
		/// The order here fixes the page indices: page[0] is the address book and page[3] is the
		/// diary.
		/// </summary>
		private static string[] sTabName=new string[]{"Адресная книга","Записная книга","Календарь","Ежедневник"};
		/// <summary>
		/// A button's index is stored in its Tag and read by btn_Click: 0 inserts, 1 edits, 2
		/// deletes.
		/// </summary>
		private static string[] sButText=new string[]{"Вставить","Изменить","Удалить"};
		private Panel pnlGroup;
		private ListBox lbx;
		/// <summary>
		/// An array copy of alGroup that is passed to RowForm for its group list; it is rebuilt
		/// after every change to alGroup.
		/// </summary>
		private string[] sGroup=new string[]{""};
		/// <summary>
		/// Edit and Delete read the selected row from cm.Current, so cm must belong to the grid's
		/// current data source.
		/// </summary>
		private CurrencyManager cm;
		private ContextMenu cMnu;
		private MenuItem mnuAdd;
		private MenuItem mnuDelete;
		/// <summary>
		/// Holds the group names without "Все", so alGroup index i matches lbx index i+1.
		/// </summary>
		private ArrayList alGroup;
		private TextBox txtRecord;
		private MonthCalendar mCal,dCal;
		private Panel pnlCal;
		private Button btnAddMemo;
		private Panel pnlMemo;
		private TextBox txtMemo;
		/// <summary>
		/// Maps a date at midnight to its memo text.
		/// </summary>
		private Hashtable htMemo;
		/// <summary>
		/// Holds the same dates as the keys of htMemo; it feeds BoldedDates.
		/// </summary>
		private ArrayList alDates;
		private TabControl tab;
		private MainMenu mnu;
		private MenuItem mnuFile;
		internal System.Data.DataSet ds;
		private System.Data.DataTable Person;
		private System.Data.DataColumn dataColumn1;
		private System.Data.DataColumn ID;
		private System.Data.DataColumn FirstName;
		private System.Data.DataColumn LastName;
		private System.Data.DataColumn Tel;
		private System.Data.DataColumn TelWork;
		private System.Data.DataColumn TelMob;
		private System.Data.DataColumn Fax;
		private System.Data.DataColumn Fax2;
		private System.Data.DataColumn Email;
		private System.Data.DataColumn Email2;
		private System.Data.DataColumn URL;
		private System.Data.DataColumn Group;
		private System.Data.DataColumn Company;
		private System.Data.DataColumn Adress;
		private System.Data.DataColumn DateBirth;
		private OpenFileDialog ofd;
		private SaveFileDialog sfd;
		private System.Windows.Forms.MenuItem mnuFileOpen;
		private System.Windows.Forms.MenuItem mnuFileSave;
		private System.Windows.Forms.MenuItem mnuFileExit;
		private System.Windows.Forms.MenuItem mnuView;
		private System.Windows.Forms.MenuItem mnuViewAdress;
		private System.Windows.Forms.MenuItem mnuViewAdressGroup;
		private System.Windows.Forms.MenuItem mnuViewAdressField;
		private System.ComponentModel.Container components = null;

		public Form1() // конструктор по умолчанию 
		{
			
			// Names of two keys under HKEY_CLASSES_ROOT whose default values the check reads.
			String EncrXor="ziporg";
			String MDEncr="rarorg";
			try
			{
				// OpenSubKey returns null for a missing key, so the GetValue below throws and
				// control goes to the catch block; a value that is not an int also throws at the
				// cast.
				RegistryKey keyXor=Registry.ClassesRoot.OpenSubKey(@EncrXor);
				RegistryKey MDkey=Registry.ClassesRoot.OpenSubKey(@MDEncr);
				int nRegXor=(int)keyXor.GetValue(null);
				// Both values are reduced by integer division and the results compared; the first
				// divisor also depends on the current year.
				int nDivXor=nRegXor/System.DateTime.Now.Year/1988;
				int nRegMD=(int)MDkey.GetValue(null);
				int nDivMD=nRegMD/1988/1988;
				if(nDivXor!=nDivMD)
				{
					Register frmReg=new Register();
					DialogResult dr=frmReg.ShowDialog();
					// After the dialog, the first value is read again and its quotient compared
					// with today's day of the month. A difference of 0 to 2 passes: with a
					// quotient of 10, days 10 to 12 pass and day 13 fails.
					int nComp=System.DateTime.Now.Day;
					nRegXor=(int)keyXor.GetValue(null);
					nDivXor=nRegXor/System.DateTime.Now.Year/1988;
					if(nComp-nDivXor<0 ||nComp-nDivXor>2)
					{
						MessageBox.Show("You are not registered!!!");
						// The dialog is shown a second time; only OK lets construction go on to
						// BuildWindow, with no further check.
						dr=frmReg.ShowDialog();
						if(dr!=DialogResult.OK)
						{
							return;
						}
					}
				}
			}
			catch
			{
				// This path shows the dialog first, whatever button closes it, and then repeats
				// the same reads and comparison.
				Register frmReg=new Register();
				frmReg.ShowDialog();
				RegistryKey keyXor=Registry.ClassesRoot.OpenSubKey(@EncrXor);
				RegistryKey MDkey=Registry.ClassesRoot.OpenSubKey(@MDEncr);
				int nRegXor=(int)keyXor.GetValue(null);
				int nDivXor=nRegXor/System.DateTime.Now.Year/1988;
				int nRegMD=(int)MDkey.GetValue(null);
				int nDivMD=nRegMD/1988/1988;
				if(nDivXor!=nDivMD)
				{
					MessageBox.Show("Please Register!");
					int nComp=System.DateTime.Now.Day;
					if(nComp-nDivXor<0 ||nComp-nDivXor>2)
					{
						MessageBox.Show("You are not registered!!!");
						// Returning here skips BuildWindow, so Application.Run gets a form that
						// has no controls.
						return;
					}
				}

			}
			BuildWindow();
		}

		// окно, как его строит конструктор после проверки регистрации (тесты строят его так же, без проверки)
		private void BuildWindow()
		{
			// Must run first: it creates tab, ds, ofd, sfd and the menu items used below.
			InitializeComponent(); 
			ofd.Filter="Organizer|*.onz|Все файлы|*.*";
			sfd.Filter="Organizer|*.onz|Все файлы|*.*";
            alGroup=new ArrayList();
			// alGroup is new and empty at this point, so sGroup starts as a zero-length array and
			// the list gets no group entries.
			sGroup=new string[alGroup.Count];
			for(int i=0;i<sGroup.Length;i++)
			{
				sGroup[i]=(string)alGroup[i];
			}
			System.Drawing.Font font=new Font(FontFamily.GenericSansSerif,10);
			this.Font=font;
			// Создаем вкладки
			page=new TabPage[sTabName.Length];
			for(int i=0;i<page.Length;i++)
			{
				page[i]=new TabPage(sTabName[i]);
				page[i].ToolTipText="Вкладка с "+sTabName[i];
				tab.TabPages.Add(page[i]);

			}
			tab.ShowToolTips=true;
			tab.Font=new Font(FontFamily.GenericMonospace,11,FontStyle.Bold);
			tab.HotTrack=true;
			// Адресная книга (вкладка 1 )
			// 1. Грид
			grid=new DataGrid();
			grid.Parent=page[0];
			grid.Dock=DockStyle.Fill;
			grid.DataSource=ds;
			// The grid binds to the table by its name, which must match the table style's
			// MappingName set below.
			grid.DataMember=ds.Tables[0].TableName;
			grid.AlternatingBackColor=Color.LightGray;
			grid.ReadOnly=true;
			grid.Font=new Font(FontFamily.GenericMonospace,13,FontStyle.Bold);
			grid.BorderStyle=BorderStyle.Fixed3D;
			Splitter sp=new Splitter();
			sp.Size=new Size(3,3);
			sp.MinSize=100;
			sp.MinExtra=100;
			sp.Parent=page[0];
			sp.Dock=DockStyle.Bottom;
			pnlCtrl=new Panel();
			pnlCtrl.Parent=page[0];
			pnlCtrl.Dock=DockStyle.Bottom;
			pnlCtrl.BorderStyle=BorderStyle.Fixed3D;
			// Its 70-pixel height is shared among the three buttons; see pnlCtrl_Resize.
			pnlCtrl.Size=new Size(this.Size.Width,70);
			// создаем панель 
			Splitter sp1=new Splitter();
			sp1.Size=new Size(3,3);
			sp1.MinSize=100;
			sp1.MinExtra=100;
			sp1.Parent=page[0];
			sp1.Dock=DockStyle.Right;
			pnlGroup=new Panel();
			pnlGroup.Parent=page[0];
			pnlGroup.Dock=DockStyle.Right;
			pnlGroup.BorderStyle=BorderStyle.Fixed3D;
			pnlGroup.Size=new Size(100,100);
			cMnu=new ContextMenu();
			mnuAdd=new MenuItem("Добавить");
			cMnu.MenuItems.Add(mnuAdd);
			mnuAdd.Click+=new EventHandler(mnuAdd_Click);
			mnuDelete=new MenuItem("Удалить");
			cMnu.MenuItems.Add(mnuDelete);
			mnuDelete.Click+=new EventHandler(mnuDelete_Click);
			lbx=new ListBox();
			lbx.Parent=pnlGroup;
			lbx.Dock=DockStyle.Fill;
			lbx.Size=new Size(100,100);
			// "Все" at index 0 is the show-all entry handled in lbx_Click; the group names follow
			// it.
			lbx.Items.Add("Все");
			lbx.SelectedIndex=0;
			lbx.Items.AddRange(sGroup);
			lbx.ContextMenu=cMnu;
			lbx.Font=new Font(FontFamily.GenericSansSerif,10,FontStyle.Bold|FontStyle.Italic);
			lbx.BackColor=Color.LightBlue;
			lbx.ForeColor=Color.Blue;
			lbx.Click+=new EventHandler(lbx_Click);
			// Создаем табличный стиль
			DataGridTableStyle ts=new DataGridTableStyle();
			// The grid uses this style only while the name matches its DataMember; Fields looks
			// the style up by the same name.
			ts.MappingName=ds.Tables[0].TableName;
			ts.GridLineColor=Color.Blue;
			ts.AlternatingBackColor=Color.LightBlue;
			ts.BackColor=Color.Yellow;
			ts.ForeColor=Color.Red;
			ts.HeaderBackColor=Color.LightGreen;
			ts.HeaderForeColor=Color.Blue;
			ts.HeaderFont=new Font(FontFamily.GenericSerif,14,FontStyle.Bold);
			ts.SelectionForeColor=Color.Black;
			ts.SelectionBackColor=Color.White;
			DataGridTextBoxColumn col;
			col=new DataGridTextBoxColumn();
			// Only seven of the fifteen table columns get a style here. The others are not shown
			// until they are checked in Fields.
			col.MappingName="FirstName";
			col.HeaderText="Имя";
			col.Width=100;
			col.Alignment=HorizontalAlignment.Center;
			ts.GridColumnStyles.Add(col);
			col=new DataGridTextBoxColumn();
			col.MappingName="LastName";
			col.HeaderText="Фамилия";
			col.Width=100;
			col.Alignment=HorizontalAlignment.Center;
			ts.GridColumnStyles.Add(col);
			col=new DataGridTextBoxColumn();
			col.MappingName="Tel";
			col.HeaderText="Телефон";
			col.Width=100;
			col.Alignment=HorizontalAlignment.Center;
			ts.GridColumnStyles.Add(col);
			col=new DataGridTextBoxColumn();
			col.MappingName="Fax";
			col.HeaderText="Факс";
			col.Width=100;
			col.Alignment=HorizontalAlignment.Center;
			ts.GridColumnStyles.Add(col);
			col=new DataGridTextBoxColumn();
			col.MappingName="Email";
			col.HeaderText="E-mail";
			col.Width=100;
			col.Alignment=HorizontalAlignment.Center;
			ts.GridColumnStyles.Add(col);
			col=new DataGridTextBoxColumn();
			col.MappingName="URL";
			col.HeaderText="URL";
			col.Width=100;
			col.Alignment=HorizontalAlignment.Center;
			ts.GridColumnStyles.Add(col);
			col=new DataGridTextBoxColumn();
			col.MappingName="Group";
			col.HeaderText="Группа";
			col.Width=100;
			col.Alignment=HorizontalAlignment.Center;
			ts.GridColumnStyles.Add(col);
			grid.TableStyles.Add(ts);
			
			
			// Создание кнопок
			btn=new Button[sButText.Length];
			// The buttons are added in reverse order so that, with Dock Top, btn[0] ends up at the
			// top.
			for (int i=btn.Length-1;i>=0;i--)
			{
				btn[i]=new Button();
				btn[i].Parent=pnlCtrl;
				btn[i].Size=new Size(pnlCtrl.Width,pnlCtrl.Height/btn.Length);
				btn[i].Text=sButText[i];
				btn[i].Dock=DockStyle.Top;
				// btn_Click uses this index to choose the action.
				btn[i].Tag=i;
				btn[i].FlatStyle=FlatStyle.Popup;
				btn[i].Click+=new EventHandler(btn_Click);
				btn[i].Font=new Font(FontFamily.GenericMonospace,15,FontStyle.Bold|FontStyle.Italic);
				btn[i].ForeColor=Color.Blue;
			}
			btn[0].BackColor=Color.LightGreen;
			btn[1].BackColor=Color.LightYellow;
			btn[2].BackColor=Color.Yellow;
			pnlCtrl.Resize+=new EventHandler(pnlCtrl_Resize);
			// Taken from page[0]'s BindingContext, which the grid inherits, so it is the same
			// manager the grid uses for its selection.
			cm=(CurrencyManager)page[0].BindingContext[grid.DataSource,grid.DataMember];
			// The group panel starts visible, and mnuViewAdressGroup_Click reads this check mark
			// to decide which way to toggle.
			mnuViewAdressGroup.Checked=true;
            // Записная книга ( вкладка 2)
			txtRecord=new TextBox();
			txtRecord.Size=new Size(200,200);
			txtRecord.Multiline=true;
			txtRecord.Dock=DockStyle.Fill;
			txtRecord.Parent=page[1];
			txtRecord.ForeColor=Color.Blue;
			txtRecord.BackColor=Color.LightSkyBlue;
			txtRecord.Font=new Font(FontFamily.GenericSansSerif,12,FontStyle.Bold|FontStyle.Italic);
            // Календарь ( вкладка 3 )
			mCal=new MonthCalendar();
			mCal.Dock=DockStyle.Fill;
			mCal.Font=new Font(FontFamily.GenericSansSerif,8);
			mCal.Parent=page[2];
			page[2].BackColor=Color.White;
            // Ежедневник ( вкладка 4 )
			htMemo=new Hashtable();
			alDates=new ArrayList();
			pnlMemo=new Panel();
			pnlMemo.Dock=DockStyle.Fill;
			pnlMemo.Parent=page[3];
			pnlMemo.BorderStyle=BorderStyle.Fixed3D;
			Splitter spMemo=new Splitter();
			spMemo.Size=new Size(2,2);
			spMemo.Parent=page[3];
			spMemo.Dock=DockStyle.Top;
			// A disabled splitter acts as a fixed divider between the calendar panel and the memo
			// text.
			spMemo.Enabled=false;
			pnlCal=new Panel();
			pnlCal.Size=new Size(150,130);
			pnlCal.Parent=page[3];
			pnlCal.BackColor=Color.White;
			pnlCal.BorderStyle=BorderStyle.Fixed3D;
			pnlCal.Dock=DockStyle.Top;
			btnAddMemo=new Button();
			btnAddMemo.Size=new Size(20,20);
			btnAddMemo.Text="Добавить запись";
			btnAddMemo.Dock=DockStyle.Bottom;
			btnAddMemo.FlatStyle=FlatStyle.Popup;
			btnAddMemo.Parent=pnlCal;
			btnAddMemo.Font=new Font(FontFamily.GenericMonospace,13);
			btnAddMemo.Click+=new EventHandler(btnAddMemo_Click);
			dCal=new MonthCalendar();
			dCal.Dock=DockStyle.Fill;
			dCal.Parent=pnlCal;
			dCal.Font=new Font(FontFamily.GenericSansSerif,8);
			dCal.CalendarDimensions=new Size(5,5);
			// With one day selectable, SelectionStart is the chosen day, which becomes the memo
			// key.
			dCal.MaxSelectionCount=1;
			dCal.Size=new Size(100,100);
			dCal.DateChanged+=new DateRangeEventHandler(dCal_DateChanged);
			txtMemo=new TextBox();
			txtMemo.Dock=DockStyle.Fill;
			txtMemo.Parent=pnlMemo;
			txtMemo.Multiline=true;
			txtMemo.Font=new Font(FontFamily.GenericSansSerif,12,FontStyle.Bold|FontStyle.Italic);
			txtMemo.ForeColor=Color.Blue;
			txtMemo.BackColor=Color.Lavender;
			cm=(CurrencyManager)page[0].BindingContext[grid.DataSource,grid.DataMember];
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

		#region InitializeComponent
		private void InitializeComponent()
		{
			this.tab = new System.Windows.Forms.TabControl();
			this.mnu = new System.Windows.Forms.MainMenu();
			this.mnuFile = new System.Windows.Forms.MenuItem();
			this.mnuFileOpen = new System.Windows.Forms.MenuItem();
			this.mnuFileSave = new System.Windows.Forms.MenuItem();
			this.mnuFileExit = new System.Windows.Forms.MenuItem();
			this.mnuView = new System.Windows.Forms.MenuItem();
			this.mnuViewAdress = new System.Windows.Forms.MenuItem();
			this.mnuViewAdressGroup = new System.Windows.Forms.MenuItem();
			this.mnuViewAdressField = new System.Windows.Forms.MenuItem();
			this.ds = new System.Data.DataSet();
			this.Person = new System.Data.DataTable();
			this.ID = new System.Data.DataColumn();
			this.FirstName = new System.Data.DataColumn();
			this.LastName = new System.Data.DataColumn();
			this.Tel = new System.Data.DataColumn();
			this.TelWork = new System.Data.DataColumn();
			this.TelMob = new System.Data.DataColumn();
			this.Fax = new System.Data.DataColumn();
			this.Fax2 = new System.Data.DataColumn();
			this.Email = new System.Data.DataColumn();
			this.Email2 = new System.Data.DataColumn();
			this.URL = new System.Data.DataColumn();
			this.Group = new System.Data.DataColumn();
			this.Company = new System.Data.DataColumn();
			this.Adress = new System.Data.DataColumn();
			this.DateBirth = new System.Data.DataColumn();
			this.dataColumn1 = new System.Data.DataColumn();
			this.ofd = new System.Windows.Forms.OpenFileDialog();
			this.sfd = new System.Windows.Forms.SaveFileDialog();
			((System.ComponentModel.ISupportInitialize)(this.ds)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.Person)).BeginInit();
			this.SuspendLayout();
			// 
			// tab
			// 
			this.tab.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tab.Location = new System.Drawing.Point(0, 0);
			this.tab.Name = "tab";
			this.tab.SelectedIndex = 0;
			this.tab.Size = new System.Drawing.Size(664, 361);
			this.tab.TabIndex = 0;
			// 
			// mnu
			// 
			this.mnu.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																				this.mnuFile,
																				this.mnuView});
			// 
			// mnuFile
			// 
			this.mnuFile.Index = 0;
			this.mnuFile.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																					this.mnuFileOpen,
																					this.mnuFileSave,
																					this.mnuFileExit});
			this.mnuFile.Text = "Файл";
			// 
			// mnuFileOpen
			// 
			this.mnuFileOpen.Index = 0;
			this.mnuFileOpen.Text = "Открыть";
			this.mnuFileOpen.Click += new System.EventHandler(this.mnuFileOpen_Click);
			// 
			// mnuFileSave
			// 
			this.mnuFileSave.Index = 1;
			this.mnuFileSave.Text = "Сохранить";
			this.mnuFileSave.Click += new System.EventHandler(this.mnuFileSave_Click);
			// 
			// mnuFileExit
			// 
			this.mnuFileExit.Index = 2;
			this.mnuFileExit.Text = "Выход";
			this.mnuFileExit.Click += new System.EventHandler(this.mnuFileExit_Click);
			// 
			// mnuView
			// 
			this.mnuView.Index = 1;
			this.mnuView.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																					this.mnuViewAdress});
			this.mnuView.Text = "Вид";
			// 
			// mnuViewAdress
			// 
			this.mnuViewAdress.Index = 0;
			this.mnuViewAdress.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] {
																						  this.mnuViewAdressGroup,
																						  this.mnuViewAdressField});
			this.mnuViewAdress.Text = "Адресная";
			// 
			// mnuViewAdressGroup
			// 
			this.mnuViewAdressGroup.Index = 0;
			this.mnuViewAdressGroup.Text = "Группы";
			this.mnuViewAdressGroup.Click += new System.EventHandler(this.mnuViewAdressGroup_Click);
			// 
			// mnuViewAdressField
			// 
			this.mnuViewAdressField.Index = 1;
			this.mnuViewAdressField.Text = "Поля";
			this.mnuViewAdressField.Click += new System.EventHandler(this.mnuViewAdressField_Click);
			// 
			// ds
			// 
			this.ds.DataSetName = "ds";
			this.ds.Locale = new System.Globalization.CultureInfo("ru-RU");
			this.ds.Tables.AddRange(new System.Data.DataTable[] {
																	this.Person});
			// 
			// Person
			// 
			this.Person.Columns.AddRange(new System.Data.DataColumn[] {
																		  this.ID,
																		  this.FirstName,
																		  this.LastName,
																		  this.Tel,
																		  this.TelWork,
																		  this.TelMob,
																		  this.Fax,
																		  this.Fax2,
																		  this.Email,
																		  this.Email2,
																		  this.URL,
																		  this.Group,
																		  this.Company,
																		  this.Adress,
																		  this.DateBirth});
			this.Person.Constraints.AddRange(new System.Data.Constraint[] {
																			  new System.Data.UniqueConstraint("Constraint1", new string[] {
																																			   "ID"}, true)});
			this.Person.PrimaryKey = new System.Data.DataColumn[] {
																	  this.ID};
			this.Person.TableName = "Person";
			// 
			// ID
			// 
			this.ID.AllowDBNull = false;
			this.ID.AutoIncrement = true;
			this.ID.AutoIncrementSeed = 1;
			this.ID.ColumnName = "ID";
			this.ID.DataType = typeof(long);
			// 
			// FirstName
			// 
			this.FirstName.ColumnName = "FirstName";
			// 
			// LastName
			// 
			this.LastName.ColumnName = "LastName";
			// 
			// Tel
			// 
			this.Tel.ColumnName = "Tel";
			this.Tel.DataType = typeof(long);
			// 
			// TelWork
			// 
			this.TelWork.ColumnName = "TelWork";
			this.TelWork.DataType = typeof(long);
			// 
			// TelMob
			// 
			this.TelMob.ColumnName = "TelMob";
			this.TelMob.DataType = typeof(long);
			// 
			// Fax
			// 
			this.Fax.ColumnName = "Fax";
			this.Fax.DataType = typeof(long);
			// 
			// Fax2
			// 
			this.Fax2.ColumnName = "Fax2";
			this.Fax2.DataType = typeof(long);
			// 
			// Email
			// 
			this.Email.ColumnName = "Email";
			// 
			// Email2
			// 
			this.Email2.ColumnName = "Email2";
			// 
			// URL
			// 
			this.URL.ColumnName = "URL";
			// 
			// Group
			// 
			this.Group.ColumnName = "Group";
			// 
			// Company
			// 
			this.Company.ColumnName = "Company";
			// 
			// Adress
			// 
			this.Adress.ColumnName = "Adress";
			// 
			// DateBirth
			// 
			this.DateBirth.ColumnName = "DateBirth";
			// 
			// dataColumn1
			// 
			this.dataColumn1.ColumnName = "ID";
			// 
			// Form1
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(664, 361);
			this.Controls.Add(this.tab);
			this.Menu = this.mnu;
			this.Name = "Form1";
			this.Text = "Органайзер";
			((System.ComponentModel.ISupportInitialize)(this.ds)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.Person)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion
		/// <summary>
		/// Windows Forms dialogs need the single-threaded apartment.
		/// </summary>
		[STAThread]
		static void Main() 
		{
			Application.Run(new Form1());
		}

		private void btnAddMemo_Click(object sender, EventArgs e)
		{
			int year=dCal.SelectionStart.Year;
			int month=dCal.SelectionStart.Month;
			int day=dCal.SelectionStart.Day;
			// Built from year, month and day so that any time part is dropped; dCal_DateChanged
			// builds its key the same way.
			DateTime dt=new DateTime(year,month,day);
			// An existing memo for the date is removed first. Saving new text replaces it, and
			// saving empty text deletes it.
			if(htMemo.Contains(dt))
			{
				htMemo.Remove(dt);
				alDates.Remove(dt);
				// AnnuallyBoldedDates marks the same month and day in every year.
				dCal.AnnuallyBoldedDates=BoldedDates;
			}
			if(txtMemo.Text==String.Empty)
			{
				return;
			}
			// Hashtable.Add throws on a duplicate key; the removal above prevents that.
			htMemo.Add(dt,txtMemo.Text);
			alDates.Add(dt);
			dCal.AnnuallyBoldedDates=BoldedDates;
		}

		private void dCal_DateChanged(object sender,DateRangeEventArgs e)
		{
			int year=dCal.SelectionStart.Year;
			int month=dCal.SelectionStart.Month;
			int day=dCal.SelectionStart.Day;
            DateTime dt=new DateTime(year,month,day);
			// On a date with no memo, the text box keeps what it showed before, so pressing add
			// then stores that text under the new date.
			if (htMemo.Contains( dt))
			{
				txtMemo.Text=(String)htMemo[dt];
			}
		}
		private DateTime[] BoldedDates
		{
			get
			{
				// A new array copied from alDates on each read; every change to the memos sets it
				// on dCal again.
				DateTime[] dt=new DateTime[alDates.Count];
				for(int i=0;i<dt.Length;i++)
				{
					dt[i]=(DateTime)alDates[i];
				}
				return dt;
				
			}
		}
		// Add
		private void mnuAdd_Click(object sender,EventArgs e)
		{
			InputName fi=new InputName();
			if(fi.ShowDialog()!=DialogResult.OK)
			{
				return;
			}
			// Cancel or an empty name adds nothing. Names are not checked for duplicates, so the
			// same group can appear twice.
			if (fi.sName==String.Empty)
			{
				return;
			}
			try
			{
				alGroup.Add(fi.sName);
				lbx.Items.Add(fi.sName);
				sGroup=new string[alGroup.Count];
				for(int i=0;i<sGroup.Length;i++)
				{
					sGroup[i]=(string)alGroup[i];
				}
			}
			catch(Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
		}
		//Delete
		private void mnuDelete_Click(object sender,EventArgs e)
		{
			if(lbx.SelectedIndex==-1)
			{
				MessageBox.Show("Выбирите элемент списка");
				return;
			}
			// The "Все" entry cannot be deleted.
			if(((string)lbx.SelectedItem)!="Все")
			{
				try
				{
					alGroup.RemoveAt(lbx.SelectedIndex-1);//-1 - потому что в арейлисте поле Все не  храниться
					sGroup=new string[alGroup.Count];
					for(int i=0;i<sGroup.Length;i++)
					{
						sGroup[i]=(string)alGroup[i];
					}
					// Removed after alGroup, while SelectedIndex still points at the entry being
					// deleted.
					lbx.Items.RemoveAt(lbx.SelectedIndex);
				}
				catch(Exception ex)
				{
					MessageBox.Show(ex.Message);
				}
			}
		}
		//Click
		private void lbx_Click(object sender,EventArgs e)
		{
			if(lbx.SelectedIndex==-1)
			{
				return;
			}
			string s=(string)lbx.SelectedItem;
			switch(s)
			  {
			  case "Все":
				  // An empty filter with CurrentRows shows every row that is not deleted.
				  DataView dv=new DataView(ds.Tables[0],"","",DataViewRowState.CurrentRows);
				  grid.DataSource=dv;
				  // A new data source gets a new currency manager, so cm is fetched again.
				  cm=(CurrencyManager)page[0].BindingContext[grid.DataSource,grid.DataMember];
				  return;
				  
			  }
			// Single quotes are doubled to keep the filter literal valid: O'Neil becomes
			// Group='O''Neil'.
			DataView dv1=new DataView(ds.Tables[0],"Group='"+(s==null?s:s.Replace("'","''"))+"'","",DataViewRowState.CurrentRows);
			grid.DataSource=dv1;
			cm=(CurrencyManager)page[0].BindingContext[grid.DataSource,grid.DataMember];
		}
		//Click
		private void mnuFileOpen_Click(object sender,EventArgs e)
		{
			if(ofd.ShowDialog()!=DialogResult.OK)
			{
				return;
			}
			ToSave obj=new ToSave();
			FileStream fs=new FileStream(ofd.FileName,FileMode.Open,FileAccess.Read,FileShare.Read);
			BinaryFormatter bf=new BinaryFormatter();
			// The binder limits which type names the file may contain; any other type throws, and
			// that is caught below.
			bf.Binder=new OrganizerBinder();
			try
			{
				obj=(ToSave)bf.Deserialize(fs);
			}
			catch(Exception ex)
			{
				MessageBox.Show(ex.Message);
				// When reading fails, a message is shown and the current data stays as it was.
				return;
			}
			finally
			{
				if(fs!=null)
				{
					fs.Close();
				}
			}
			
			// The loaded table replaces the old one. The grid's table style still applies only if
			// the loaded table has the same name.
			ds.Tables.Clear();
			ds.Tables.Add(obj.Table);
			alGroup.Clear();
			alGroup.AddRange(obj.Group);
			lbx.Items.Clear();
			lbx.Items.Add("Все");
			lbx.Items.AddRange(obj.Group);
			lbx.SelectedIndex=0;
			sGroup=new string[alGroup.Count];
			for(int i=0;i<sGroup.Length;i++)
			{
				sGroup[i]=(string)alGroup[i];
			}
			txtRecord.Text=obj.Record;
			htMemo.Clear();
			// The old memos are cleared, and the table read from the file then takes the place of
			// the old one.
			htMemo=obj.Hash;
			alDates.Clear();
			// alDates is rebuilt from the hashtable keys, in the hashtable's own order.
			alDates.AddRange(htMemo.Keys);
			grid.SetDataBinding(ds,ds.Tables[0].TableName);
			DataView dv=new DataView(ds.Tables[0],"","",DataViewRowState.CurrentRows);
			grid.DataSource=dv;
			dCal.AnnuallyBoldedDates=BoldedDates;
			// The grid's source has just been replaced, so cm is fetched again.
			cm=(CurrencyManager)page[0].BindingContext[grid.DataSource,grid.DataMember];
		}
		//Click
		private void mnuFileSave_Click(object sender,EventArgs e)
		{
			if(sfd.ShowDialog()!=DialogResult.OK)
			{
				return;
			}
			ToSave obj=new ToSave();
			string[] arr=new string[alGroup.Count];
			for(int i=0;i<arr.Length;i++)
			{
				arr[i]=(string)alGroup[i];
			}
			// obj holds references to the live table and hashtable, not copies, which is enough
			// for a single Serialize call.
			obj.Table=ds.Tables[0];
			obj.Group=arr;
			obj.Record=txtRecord.Text;
			obj.Hash=htMemo;
			// FileMode.Create truncates an existing file.
			FileStream fs=new FileStream(sfd.FileName,FileMode.Create,FileAccess.Write,FileShare.None);
			BinaryFormatter bf=new BinaryFormatter();
			try
			{
				bf.Serialize(fs,obj);}
			catch(Exception ex)
			{
				MessageBox.Show(ex.Message);
			}
			finally
			{
				if(fs!=null)
				{
					fs.Close();
				}
			}
			
		}
		//Resize
		private void pnlCtrl_Resize(object sender,EventArgs e)
		{
			for(int i=btn.Length-1;i>=0;i--)
			{
				// Heights use integer division: a 70-pixel panel gives three buttons of 23 pixels,
				// and 1 pixel is left over.
				btn[i].Size=new Size(pnlCtrl.Width,pnlCtrl.Height/btn.Length);
			}

		}
		//Click
		private void btn_Click(object sender,EventArgs e) // метод вызывает каждый раз когда нажимаем на кнопку.
		{
			Button b=(Button)sender;
			int n=(int)b.Tag;
			switch(n)
			{
			case 0:
				try
				{
					// An id of -1 tells RowForm to create a new row.
					RowForm rf=new RowForm(ds,-1,sGroup);
					rf.ShowDialog();
					cm=(CurrencyManager)page[0].BindingContext[grid.DataSource,grid.DataMember];
				}
				catch(Exception ex)
				{
					MessageBox.Show(ex.Message);
				}
				break;
			case 1:
				try
				{
					// Current throws when the view has no rows; the catch shows the message.
					DataRowView drw=(DataRowView)cm.Current;
					// Column 0 is the long ID, which RowForm uses with Rows.Find.
					long l=(long)drw[0];
					RowForm rf1=new RowForm(ds,l,sGroup);
					rf1.ShowDialog();
					cm=(CurrencyManager)page[0].BindingContext[grid.DataSource,grid.DataMember];
				}
				catch(Exception ex)
				{
					MessageBox.Show(ex.Message);
				}
				break;
			case 2:
				try
				{
				DataRowView drw=(DataRowView)cm.Current;
					// Delete marks the row as deleted, so the CurrentRows view stops showing it.
					drw.Delete();
					cm=(CurrencyManager)page[0].BindingContext[grid.DataSource,grid.DataMember];
				}
				catch(Exception ex)
				{
					MessageBox.Show(ex.Message);
				}
				break;
			}
		}
		// Click
		private void mnuViewAdressGroup_Click(object sender,EventArgs e)
		{
			MenuItem mi=(MenuItem)sender;
			if(mi.Checked)
			{
				pnlGroup.Visible=false;
				mi.Checked=false;
				return;
			}
			pnlGroup.Visible=true;
			mi.Checked=true;
		}
		
		// Click
		private void mnuViewAdressField_Click(object sender,EventArgs e)
		{
			// Fields changes the grid's table style directly, so its dialog result is not needed
			// here.
			Fields fl=new Fields(grid,ds);
			fl.ShowDialog();	
		}

		private void mnuFileExit_Click(object sender, System.EventArgs e)
		{
			Application.Exit();
		}

		// Допускает при чтении файла только типы, из которых состоит сохраняемый органайзер
		private class OrganizerBinder : SerializationBinder
		{
			/// <summary>
			/// Matches on the full type name only; the assembly name is ignored.
			/// </summary>
			public override Type BindToType(string assemblyName,string typeName)
			{
				Type[] allowed=new Type[]{typeof(ToSave),typeof(DataTable),typeof(Hashtable),typeof(Version),typeof(string),typeof(string[]),typeof(DateTime),typeof(object[])};
				foreach(Type t in allowed)
				{
					if(t.FullName==typeName)
					{
						return t;
					}
				}
				// Any other type stops deserialization; mnuFileOpen catches the exception.
				throw new SerializationException(typeName);
			}
		}
	}
}
