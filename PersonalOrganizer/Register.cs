/*
 * A fixed dialog with one label and OK and Cancel buttons. It only returns a DialogResult to the
 * registration check in Form1's constructor.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
namespace Organizer
{
	// Окно регистрации, которое показывает проверка в конструкторе Form1.
	// Оно ничего не пишет в реестр: проверка читает его сама.
	public class Register : Form
	{
		public Register()
		{
			Text="Register";
			FormBorderStyle=FormBorderStyle.FixedDialog;
			StartPosition=FormStartPosition.CenterScreen;
			MaximizeBox=false;
			MinimizeBox=false;
			ClientSize=new Size(300,90);
			Label lbl=new Label();
			lbl.Text="This copy of Organizer is not registered.";
			lbl.Location=new Point(10,15);
			lbl.Size=new Size(280,30);
			lbl.Parent=this;
			Button btnOK=new Button();
			btnOK.Text="OK";
			// Only the second showing in Form1's constructor looks at this result; there, anything
			// other than OK stops construction.
			btnOK.DialogResult=DialogResult.OK;
			btnOK.Location=new Point(130,55);
			btnOK.Parent=this;
			Button btnCancel=new Button();
			btnCancel.Text="Cancel";
			btnCancel.DialogResult=DialogResult.Cancel;
			btnCancel.Location=new Point(215,55);
			btnCancel.Parent=this;
			AcceptButton=btnOK;
			CancelButton=btnCancel;
		}
	}
}
