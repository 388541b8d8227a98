/*
 * A small modal dialog that asks for a new group name. OK and Cancel close it through their
 * DialogResult, and the caller then reads the typed text through sName.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
namespace Organizer
{
	// Спрашивает имя новой группы адресной книги
	public class InputName : Form
	{
		private TextBox txtName;

		public InputName()
		{
			Text="Новая группа";
			FormBorderStyle=FormBorderStyle.FixedDialog;
			StartPosition=FormStartPosition.CenterParent;
			MaximizeBox=false;
			MinimizeBox=false;
			ShowInTaskbar=false;
			ClientSize=new Size(300,80);
			Label lbl=new Label();
			lbl.Text="Группа:";
			lbl.Location=new Point(10,13);
			lbl.Size=new Size(70,20);
			lbl.Parent=this;
			txtName=new TextBox();
			txtName.Location=new Point(80,10);
			txtName.Size=new Size(210,20);
			txtName.Parent=this;
			Button btnOK=new Button();
			btnOK.Text="OK";
			btnOK.DialogResult=DialogResult.OK;
			btnOK.Location=new Point(130,45);
			btnOK.Parent=this;
			Button btnCancel=new Button();
			btnCancel.Text="Отмена";
			btnCancel.DialogResult=DialogResult.Cancel;
			btnCancel.Location=new Point(215,45);
			btnCancel.Parent=this;
			AcceptButton=btnOK;
			CancelButton=btnCancel;
		}

		public string sName
		{
			get
			{
				// Returns the text as typed, with no trimming, so a name of spaces passes the
				// empty check in mnuAdd_Click.
				return txtName.Text;
			}
		}
	}
}
