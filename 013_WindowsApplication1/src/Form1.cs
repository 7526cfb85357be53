/*
 * Saves and loads one student record (number, name, average grade) in a binary file at a fixed
 * path. The designer's Button1 and Button2 setters attach Чтение and Запись as click handlers, so
 * the record's field order in Запись must match Чтение.
 */
using Microsoft.VisualBasic;
using System;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;

namespace WindowsApplication1
{
	public partial class Form1
	{

		[DebuggerNonUserCode()]
		public Form1()
		{
			// Load is wired before InitializeComponent; Form1_Load then overwrites the designer's
			// placeholder captions.
			Load += Form1_Load;
			InitializeComponent();
		}
		
		private void Form1_Load(object sender, EventArgs e)
		{
			Label1.Text = "Номер п/п";
			Label2.Text = "Фамилия И.О.";
			Label3.Text = "Средний балл";
			Text = "Успевемость студента";
			TextBox1.Clear();
			TextBox2.Clear();
			TextBox3.Clear();
			Button1.Text = "Читать";
			Button2.Text = "Сохранить";
		}
		
		private void Чтение(object sender, EventArgs e)
		{
			if (File.Exists(@"C:\student.usp"))
			{
				BinaryReader usp = new BinaryReader(File.OpenRead(@"C:\student.usp"));
				try
				{
					// Reads an Int32, a length-prefixed string and a Single, in the order Запись
					// writes them; a shorter file throws EndOfStreamException.
					int N = usp.ReadInt32();
					string fio = usp.ReadString();
					float sball = usp.ReadSingle();
					TextBox1.Text = Convert.ToString(N);
					TextBox2.Text = fio;
					// Uses the current culture, as Convert.ToSingle in Запись does, so 4.5 may
					// show as "4,5" and still read back.
					TextBox3.Text = Convert.ToString(sball);
				}
				finally
				{
					usp.Close();
				}
			}
		}
		
		private void Запись(object sender, EventArgs e)
		{
			// The fields are converted before FileMode.Create truncates the file, so non-numeric
			// input throws and leaves the saved record as it was.
			int N = Convert.ToInt32(TextBox1.Text);
			string fio = TextBox2.Text;
			float sball = Convert.ToSingle(TextBox3.Text);
			// FileMode.Create replaces any existing file, so it always holds one record.
			BinaryWriter usp = new BinaryWriter(File.Open(@"C:\student.usp", FileMode.Create));
			try
			{
				usp.Write(N);
				usp.Write(fio);
				usp.Write(sball);
			}
			finally
			{
				usp.Close();
			}
		}
	}
}
