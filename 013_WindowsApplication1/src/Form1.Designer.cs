using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace WindowsApplication1
{
	[DesignerGenerated()]
	public partial class Form1 : Form
	{

		// Форма переопределяет dispose для очистки списка компонентов.
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components != null)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

				private IContainer components;

		private TextBox _TextBox1;

		internal virtual TextBox TextBox1
		{
			[DebuggerNonUserCode()]
			get
			{
				return _TextBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set
			{
				_TextBox1 = value;
			}
		}

		private TextBox _TextBox2;

		internal virtual TextBox TextBox2
		{
			[DebuggerNonUserCode()]
			get
			{
				return _TextBox2;
			}
			[DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox2 = value;
			}
		}

		private TextBox _TextBox3;

		internal virtual TextBox TextBox3
		{
			[DebuggerNonUserCode()]
			get {
				return _TextBox3;
			}
			[DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_TextBox3 = value;
			}
		}

		private Label _Label1;

		internal virtual Label Label1
		{
			[DebuggerNonUserCode()]
			get {
				return _Label1;
			}
			[DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label1 = value;
			}
		}

		private Label _Label2;

		internal virtual Label Label2
		{
			[DebuggerNonUserCode()]
			get {
				return _Label2;
			}
			[DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label2 = value;
			}
		}

		private Label _Label3;

		internal virtual Label Label3
		{
			[DebuggerNonUserCode()]
			get {
				return _Label3;
			}
			[DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label3 = value;
			}
		}

		private Button _Button1;

		internal virtual Button Button1
		{
			[DebuggerNonUserCode()]
			get {
				return _Button1;
			}
			[DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = Чтение;
				if (_Button1 != null)
				{
					_Button1.Click -= eventHandler;
				}
				_Button1 = value;
				if (_Button1 != null)
				{
					_Button1.Click += eventHandler;
				}
			}
		}

		private Button _Button2;

		internal virtual Button Button2
		{
			[DebuggerNonUserCode()]
			get {
				return _Button2;
			}
			[DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = Запись;
				if (_Button2 != null)
				{
					_Button2.Click -= eventHandler;
				}
				_Button2 = value;
				if (_Button2 != null)
				{
					_Button2.Click += eventHandler;
				}
			}
		}

		// Является обязательной для конструктора форм Windows Forms
		// Может быть изменена в конструкторе форм.  
		// Для изменения не используйте редактор кода.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			TextBox1 = new TextBox();
			TextBox2 = new TextBox();
			TextBox3 = new TextBox();
			Label1 = new Label();
			Label2 = new Label();
			Label3 = new Label();
			Button1 = new Button();
			Button2 = new Button();
			SuspendLayout();
			//
			//TextBox1
			//
			TextBox1.Location = new Point(144, 12);
			TextBox1.Name = "TextBox1";
			TextBox1.Size = new Size(100, 20);
			TextBox1.TabIndex = 0;
			//
			//TextBox2
			//
			TextBox2.Location = new Point(144, 55);
			TextBox2.Name = "TextBox2";
			TextBox2.Size = new Size(100, 20);
			TextBox2.TabIndex = 1;
			//
			//TextBox3
			//
			TextBox3.Location = new Point(144, 98);
			TextBox3.Name = "TextBox3";
			TextBox3.Size = new Size(100, 20);
			TextBox3.TabIndex = 2;
			//
			//Label1
			//
			Label1.AutoSize = true;
			Label1.Location = new Point(19, 19);
			Label1.Name = "Label1";
			Label1.Size = new Size(39, 13);
			Label1.TabIndex = 3;
			Label1.Text = "Label1";
			//
			//Label2
			//
			Label2.AutoSize = true;
			Label2.Location = new Point(19, 62);
			Label2.Name = "Label2";
			Label2.Size = new Size(39, 13);
			Label2.TabIndex = 4;
			Label2.Text = "Label2";
			//
			//Label3
			//
			Label3.AutoSize = true;
			Label3.Location = new Point(19, 105);
			Label3.Name = "Label3";
			Label3.Size = new Size(39, 13);
			Label3.TabIndex = 5;
			Label3.Text = "Label3";
			//
			//Button1
			//
			Button1.Location = new Point(22, 144);
			Button1.Name = "Button1";
			Button1.Size = new Size(75, 23);
			Button1.TabIndex = 6;
			Button1.Text = "Button1";
			Button1.UseVisualStyleBackColor = true;
			//
			//Button2
			//
			Button2.Location = new Point(169, 144);
			Button2.Name = "Button2";
			Button2.Size = new Size(75, 23);
			Button2.TabIndex = 7;
			Button2.Text = "Button2";
			Button2.UseVisualStyleBackColor = true;
			//
			//Form1
			//
			AutoScaleDimensions = new SizeF(6.0f, 13.0f);
			AutoScaleMode = AutoScaleMode.Font;
			ClientSize = new Size(276, 189);
			this.Controls.Add(Button2);
			this.Controls.Add(Button1);
			this.Controls.Add(Label3);
			this.Controls.Add(Label2);
			this.Controls.Add(Label1);
			this.Controls.Add(TextBox3);
			this.Controls.Add(TextBox2);
			this.Controls.Add(TextBox1);
			Name = "Form1";
			Text = "Form1";
			ResumeLayout(false);
			PerformLayout();
		}
	}
}
