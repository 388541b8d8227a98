/*
 * Unit tests that drive the Form1 window through reflection. Window builds the form without
 * running Form1's constructor. Click invokes private event handlers by name. OnDialog installs an
 * Application.Idle handler beforehand, which fills in and accepts the modal dialog that a handler
 * opens. Application.Idle and Application.OpenForms are process-wide, so parallel runs are turned
 * off; otherwise one test could answer another test's dialog.
 */
using System;
using System.Collections;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.Serialization;
using System.Windows.Forms;
using Organizer;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class Form1Tests
{
	/// <summary>
	/// Includes NonPublic so that Get and Call reach Form1's private fields and handlers by name. A
	/// misspelt name makes GetField or GetMethod return null, and the test then fails with a
	/// NullReferenceException.
	/// </summary>
	const BindingFlags Any = BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.Instance;

	// The window as Form1's constructor builds it once the registry check has passed:
	// Form1's constructor (the check) is not run and no registration is set.
	static Form1 Window()
	{
		// GetUninitializedObject skips every constructor and field initializer of Form1. The Form
		// base constructor is then run by hand, so the Form machinery is set up before BuildWindow
		// creates the controls.
		Form1 f = (Form1)FormatterServices.GetUninitializedObject(typeof(Form1));
		typeof(Form).GetConstructor(Type.EmptyTypes).Invoke(f, null);
		Call(f, "BuildWindow");
		// Showing the form creates its window handle, so the handlers run against a live window as
		// they do in the program.
		f.Show();
		return f;
	}

	static T Get<T>(Form1 f, string field) { return (T)typeof(Form1).GetField(field, Any).GetValue(f); }

	/// <summary>
	/// Exceptions thrown by the invoked handler reach the test wrapped in a
	/// TargetInvocationException.
	/// </summary>
	static void Call(Form1 f, string method, params object[] args) { typeof(Form1).GetMethod(method, Any).Invoke(f, args); }

	static void Click(Form1 f, string handler, object sender) { Call(f, handler, sender, EventArgs.Empty); }

	/// <summary>
	/// The tests use index 0 as insert, 1 as change and 2 as delete.
	/// </summary>
	static Button Button(Form1 f, int i) { return Get<Button[]>(f, "btn")[i]; }

	static DataTable Person(Form1 f) { return Get<DataSet>(f, "ds").Tables[0]; }

	// Answers the next modal dialog of type T: fill sets its fields, then its OK (accept) button is pressed.
	static void OnDialog<T>(Action<T> fill) where T : Form
	{
		EventHandler h = null;
		// Idle fires while a message loop waits, and that includes the loop of the ShowDialog call
		// made inside the clicked handler. Until a modal T is open the handler returns and keeps
		// waiting. After that it unhooks itself, so it answers only one dialog.
		h = (s, e) =>
		{
			T dlg = null;
			foreach (Form open in Application.OpenForms)
				if (open is T && open.Modal) dlg = (T)open;
			if (dlg == null) return;
			Application.Idle -= h;
			fill(dlg);
			((Button)dlg.AcceptButton).PerformClick();
		};
		Application.Idle += h;
	}

	static void OnRowForm(params string[] nameValues)
	{
		OnDialog<RowForm>(rf =>
		{
			// The arguments are read as pairs of control name and text. For example, ("FirstName",
			// "Ivan") sets rf.Controls["FirstName"].Text to "Ivan". An odd count throws on the
			// missing last value.
			for (int i = 0; i < nameValues.Length; i += 2)
				rf.Controls[nameValues[i]].Text = nameValues[i + 1];
		});
	}

	/// <summary>
	/// Adds a row straight to the table, without going through the RowForm dialog.
	/// </summary>
	static DataRow AddRow(Form1 f, string first, string group)
	{
		DataRow r = Person(f).NewRow();
		r["FirstName"] = first;
		r["Group"] = group;
		Person(f).Rows.Add(r);
		return r;
	}

	[Fact]
	public void AddRow_InsertButtonAddsPerson()
	{
		Form1 f = Window();
		OnRowForm("FirstName", "Ivan", "LastName", "Petrov", "Tel", "1234567");
		Click(f, "btn_Click", Button(f, 0));

		DataRow r = Assert.Single(Person(f).Rows.Cast<DataRow>());
		Assert.Equal("Ivan", r["FirstName"]);
		Assert.Equal("Petrov", r["LastName"]);
		// The phone number is typed as text but is stored as the long 1234567, which shows how the
		// Tel column is typed.
		Assert.Equal(1234567L, r["Tel"]);
		Assert.Equal(1, Get<CurrencyManager>(f, "cm").Count);
	}

	[Fact]
	public void EditRow_ChangeButtonEditsCurrentPerson()
	{
		Form1 f = Window();
		AddRow(f, "Ivan", "");
		DataRow anna = AddRow(f, "Anna", "");
		// Makes Anna the current row, and the change button must edit only that row.
		Get<CurrencyManager>(f, "cm").Position = 1;
		OnRowForm("FirstName", "Anya", "Email", "anya@example.org");
		Click(f, "btn_Click", Button(f, 1));

		Assert.Equal("Anya", anna["FirstName"]);
		Assert.Equal("anya@example.org", anna["Email"]);
		Assert.Equal("Ivan", Person(f).Rows[0]["FirstName"]);
	}

	[Fact]
	public void DeleteRow_DeleteButtonDeletesCurrentPerson()
	{
		Form1 f = Window();
		DataRow ivan = AddRow(f, "Ivan", "");
		DataRow anna = AddRow(f, "Anna", "");
		Get<CurrencyManager>(f, "cm").Position = 0;
		Click(f, "btn_Click", Button(f, 2));

		// Detached means the row is no longer part of the table.
		Assert.Equal(DataRowState.Detached, ivan.RowState);
		Assert.Same(anna, Assert.Single(Person(f).Rows.Cast<DataRow>()));
		Assert.Equal(1, Get<CurrencyManager>(f, "cm").Count);
	}

	[Fact]
	public void AddGroup_ThenFilterByIt()
	{
		Form1 f = Window();
		OnDialog<InputName>(d => d.Controls.OfType<TextBox>().Single().Text = "Work");
		Click(f, "mnuAdd_Click", null);
		ListBox lbx = Get<ListBox>(f, "lbx");
		// The list keeps its fixed first entry, and the new group is added after it.
		Assert.Equal(new object[] { "Все", "Work" }, lbx.Items.Cast<object>().ToArray());

		OnRowForm("FirstName", "Ivan", "Group", "Work");
		Click(f, "btn_Click", Button(f, 0));
		AddRow(f, "Anna", "");
		lbx.SelectedIndex = 1;
		// Selecting "Work" filters the grid's DataView to that group. Anna has an empty group and
		// drops out.
		Click(f, "lbx_Click", lbx);

		DataView shown = (DataView)Get<DataGrid>(f, "grid").DataSource;
		Assert.Equal("Ivan", Assert.Single(shown.Cast<DataRowView>())["FirstName"]);
	}

	[Fact]
	public void AddMemo_OnSelectedDate()
	{
		Form1 f = Window();
		MonthCalendar dCal = Get<MonthCalendar>(f, "dCal");
		DateTime day = new DateTime(2024, 3, 8);
		dCal.SetDate(day);
		Get<TextBox>(f, "txtMemo").Text = "Flowers";
		Click(f, "btnAddMemo_Click", null);

		Assert.Equal("Flowers", Get<Hashtable>(f, "htMemo")[day]);
		// The memo's date is bolded as an annual date.
		Assert.Equal(new[] { day }, dCal.AnnuallyBoldedDates);
	}

	[Fact]
	public void Fields_HidesAndShowsGridColumns()
	{
		Form1 f = Window();
		OnDialog<Fields>(d =>
		{
			CheckedListBox clb = d.Controls.OfType<CheckedListBox>().Single();
			clb.SetItemChecked(clb.Items.IndexOf("Tel"), false);
			clb.SetItemChecked(clb.Items.IndexOf("Company"), true);
		});
		Click(f, "mnuViewAdressField_Click", null);

		GridColumnStylesCollection cols = Get<DataGrid>(f, "grid").TableStyles["Person"].GridColumnStyles;
		// An unchecked field is hidden by giving it width 0. A checked field gets width 100, and a
		// field left alone stays at 100.
		Assert.Equal(0, cols["Tel"].Width);
		Assert.Equal(100, cols["Company"].Width);
		Assert.Equal(100, cols["FirstName"].Width);
	}

	[Fact]
	public void SaveToFile_ThenOpenIt()
	{
		string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".onz");
		Form1 f = Window();
		AddRow(f, "Ivan", "Work");
		Get<ArrayList>(f, "alGroup").Add("Work");
		Get<TextBox>(f, "txtRecord").Text = "note";
		DateTime day = new DateTime(2024, 3, 8);
		Get<MonthCalendar>(f, "dCal").SetDate(day);
		Get<TextBox>(f, "txtMemo").Text = "Flowers";
		Click(f, "btnAddMemo_Click", null);
		Get<SaveFileDialog>(f, "sfd").FileName = file;
		// Accepts the first modal Form the save shows, if it shows one.
		OnDialog<Form>(d => { });
		Click(f, "mnuFileSave_Click", null);
		Assert.True(File.Exists(file));

		Form1 g = Window();
		Get<OpenFileDialog>(g, "ofd").FileName = file;
		OnDialog<Form>(d => { });
		Click(g, "mnuFileOpen_Click", null);
		File.Delete(file);

		Assert.Equal("Ivan", Assert.Single(Person(g).Rows.Cast<DataRow>())["FirstName"]);
		Assert.Equal(new object[] { "Все", "Work" }, Get<ListBox>(g, "lbx").Items.Cast<object>().ToArray());
		Assert.Equal("note", Get<TextBox>(g, "txtRecord").Text);
		Assert.Equal("Flowers", Get<Hashtable>(g, "htMemo")[day]);
		Assert.Equal(new[] { day }, Get<MonthCalendar>(g, "dCal").AnnuallyBoldedDates);
		// After opening, the grid again has its seven column styles.
		Assert.Equal(7, Get<DataGrid>(g, "grid").TableStyles["Person"].GridColumnStyles.Count);
	}
}
