/*
 * A dialog that chooses which address-book columns the grid shows. A hidden column is one whose
 * style has width 0. The constructor reads the grid's table style for the first table and checks
 * every column that has a style with a nonzero width. OK writes the choices back into that same
 * style object, so the grid changes as soon as the dialog closes.
 */
using System;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
namespace Organizer
{
	// Выбор столбцов, которые показывает грид адресной книги (скрытый столбец имеет ширину 0)
	public class Fields : Form
	{
		private DataGridTableStyle ts;
		private CheckedListBox clb;

		public Fields(DataGrid grid,DataSet ds)
		{
			ts=grid.TableStyles[ds.Tables[0].TableName];
			Text="Поля";
			FormBorderStyle=FormBorderStyle.FixedDialog;
			StartPosition=FormStartPosition.CenterParent;
			MaximizeBox=false;
			MinimizeBox=false;
			ShowInTaskbar=false;
			ClientSize=new Size(200,330);
			clb=new CheckedListBox();
			clb.CheckOnClick=true;
			clb.Location=new Point(10,10);
			clb.Size=new Size(180,280);
			clb.Parent=this;
			foreach(DataColumn c in ds.Tables[0].Columns)
			{
				DataGridColumnStyle cs=ts.GridColumnStyles[c.ColumnName];
				// A column with no style yet starts unchecked, the same as a hidden one.
				clb.Items.Add(c.ColumnName,cs!=null && cs.Width!=0);
			}
			Button btnOK=new Button();
			btnOK.Text="OK";
			btnOK.Location=new Point(30,298);
			btnOK.Parent=this;
			btnOK.Click+=new EventHandler(btnOK_Click);
			Button btnCancel=new Button();
			btnCancel.Text="Отмена";
			btnCancel.DialogResult=DialogResult.Cancel;
			btnCancel.Location=new Point(115,298);
			btnCancel.Parent=this;
			AcceptButton=btnOK;
			CancelButton=btnCancel;
		}

		private void btnOK_Click(object sender,EventArgs e)
		{
			for(int i=0;i<clb.Items.Count;i++)
			{
				string name=(string)clb.Items[i];
				DataGridColumnStyle cs=ts.GridColumnStyles[name];
				if(!clb.GetItemChecked(i))
				{
					if(cs!=null)
					{
						cs.Width=0;
					}
					continue;
				}
				// A checked column that has no style gets a new text column, with its own name as
				// the header and width 100.
				if(cs==null)
				{
					cs=new DataGridTextBoxColumn();
					cs.MappingName=name;
					cs.HeaderText=name;
					cs.Width=100;
					ts.GridColumnStyles.Add(cs);
				}
				else if(cs.Width==0)
				{
					// Showing a hidden column again gives it width 100, not the width it had
					// before.
					cs.Width=100;
				}
			}
			DialogResult=DialogResult.OK;
		}
	}
}
