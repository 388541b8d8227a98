/*
 * A dialog that edits one row of the first table, either a new one or the row with the given ID.
 * It places one label and editor for each column that is not auto-increment, 25 pixels apart. Each
 * editor is stored at its column's index, so edit[i] maps to column i and the ID slot stays null.
 * OK writes every editor's text back into that row, or into a new row that is added.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
namespace Organizer
{
	// Добавляет (id -1) или изменяет строку адресной книги
	public class RowForm : Form
	{
		private DataTable table;
		private DataRow row;
		private Control[] edit;

		public RowForm(DataSet ds,long id,string[] groups)
		{
			table=ds.Tables[0];
			if(id!=-1)
			{
				// Looked up by primary key. If no row is found, row stays null and the form
				// creates a new record.
				row=table.Rows.Find(id);
			}
			Text=row==null?"Новая запись":"Изменить запись";
			FormBorderStyle=FormBorderStyle.FixedDialog;
			StartPosition=FormStartPosition.CenterParent;
			MaximizeBox=false;
			MinimizeBox=false;
			ShowInTaskbar=false;
			edit=new Control[table.Columns.Count];
			int y=10;
			for(int i=0;i<edit.Length;i++)
			{
				DataColumn c=table.Columns[i];
				if(c.AutoIncrement)
				{
					continue;
				}
				Label lbl=new Label();
				lbl.Text=c.ColumnName;
				lbl.Location=new Point(10,y+3);
				lbl.Size=new Size(90,20);
				lbl.Parent=this;
				if(c.ColumnName=="Group")
				{
					// A fixed list whose blank first item allows no group.
					ComboBox cb=new ComboBox();
					cb.DropDownStyle=ComboBoxStyle.DropDownList;
					cb.Items.Add("");
					cb.Items.AddRange(groups);
					edit[i]=cb;
				}
				else
				{
					edit[i]=new TextBox();
				}
				edit[i].Name=c.ColumnName;
				edit[i].Location=new Point(100,y);
				edit[i].Size=new Size(200,20);
				edit[i].Parent=this;
				if(row!=null)
				{
					// Shows the current value; DBNull shows as empty text.
					edit[i].Text=row[i].ToString();
				}
				// With fourteen editable columns, y ends at 10+14*25=360, so the client area is
				// 400 pixels high.
				y+=25;
			}
			Button btnOK=new Button();
			btnOK.Text="OK";
			btnOK.Location=new Point(140,y+5);
			btnOK.Parent=this;
			btnOK.Click+=new EventHandler(btnOK_Click);
			Button btnCancel=new Button();
			btnCancel.Text="Отмена";
			btnCancel.DialogResult=DialogResult.Cancel;
			btnCancel.Location=new Point(225,y+5);
			btnCancel.Parent=this;
			AcceptButton=btnOK;
			CancelButton=btnCancel;
			ClientSize=new Size(310,y+40);
		}

		private void btnOK_Click(object sender,EventArgs e)
		{
			DataRow r=row==null?table.NewRow():row;
			if(row!=null)
			{
				// BeginEdit lets CancelEdit undo values that were already assigned if a later one
				// fails.
				row.BeginEdit();
			}
			try
			{
				for(int i=0;i<edit.Length;i++)
				{
					if(edit[i]!=null)
					{
						// Empty text becomes DBNull. Text that a long column cannot take, such as
						// "12a" in Tel, throws, and the catch below handles it.
						r[i]=edit[i].Text==String.Empty?(object)DBNull.Value:edit[i].Text;
					}
				}
			}
			catch(Exception ex)
			{
				if(row!=null)
				{
					row.CancelEdit();
				}
				MessageBox.Show(ex.Message);
				return;
			}
			if(row==null)
			{
				// A new row is added only after every value has been assigned without error.
				table.Rows.Add(r);
			}
			else
			{
				row.EndEdit();
			}
			DialogResult=DialogResult.OK;
		}
	}
}
