using System;
using System.Collections;
using System.Data;
namespace Organizer
{
	// Что Form1 пишет в файл органайзера и читает из него
	[Serializable]
	public class ToSave
	{
		public DataTable Table;
		public string[] Group;
		public string Record;
		public Hashtable Hash;
	}
}
