/*
 * Drives the real Form1 by clicking its buttons, inside the program's own message loop on a
 * separate STA thread. RunWindow hands the form to a test job once the loop first goes idle,
 * closes the form, and rethrows on the test thread anything the job threw. The test reads before
 * saving, saves to C:\student.usp, clears and reads the record back, then checks that a mark which
 * isn't a number throws FormatException and leaves the saved record unchanged.
 */
using System;
using System.Globalization;
using System.IO;
using System.Threading;
using System.Windows.Forms;
using WindowsApplication1;
using Xunit;

public class StudentWindowTests
{
    // Starts the program's application class in an empty folder and runs the job on its main
    // form once the window is up, then closes it.
    static void RunWindow(Action<Form1> job)
    {
        // Each run gets a fresh folder, and relative paths resolve there because the process's
        // current directory is switched to it.
        var folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        Directory.CreateDirectory(folder);
        Environment.CurrentDirectory = folder;
        Exception failure = null;
        // Run blocks until the main form closes, so it needs its own thread.
        var thread = new Thread(() =>
        {
            // Number parsing on this thread then uses '.' as the decimal separator, whatever the
            // machine's settings.
            Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture;
            EventHandler idle = null;
            idle = (s, e) =>
            {
                // Idle fires again and again; unhooking first makes the job run exactly once.
                Application.Idle -= idle;
                // The first open form is the main form that Run created.
                var form = (Form1)Application.OpenForms[0];
                // An exception on this thread would not reach xunit, so it is kept for the test
                // thread, and the form is still closed so Run returns.
                try { job(form); } catch (Exception ex) { failure = ex; }
                form.Close();
            };
            Application.Idle += idle;
            WindowsApplication1.My.MyProject.Application.Run(new string[0]);
        });
        thread.SetApartmentState(ApartmentState.STA);
        thread.Start();
        // A job that hangs fails the test after a minute instead of blocking it forever.
        Assert.True(thread.Join(TimeSpan.FromMinutes(1)), "the window did not close");
        if (failure != null) throw new Exception("in the window", failure);
    }

    static void Fill(Form1 form, string number, string name, string mark)
    {
        form.TextBox1.Text = number;
        form.TextBox2.Text = name;
        form.TextBox3.Text = mark;
    }

    [Fact]
    public void SaveClearAndReadGiveTheRecordBack()
    {
        RunWindow(form =>
        {
            Assert.Equal("Успевемость студента", form.Text);
            Assert.Equal("Номер п/п", form.Label1.Text);
            Fill(form, "7", "Иванов И.И.", "4.5");
            form.Button1.PerformClick(); // Читать with no file yet
            Assert.Equal(new[] { "7", "Иванов И.И.", "4.5" }, new[] { form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text });

            form.Button2.PerformClick(); // Сохранить
            // The record goes to a fixed path on C:, not to the temporary folder.
            Assert.True(File.Exists(@"C:\student.usp"));
            Fill(form, "", "", "");
            form.Button1.PerformClick(); // Читать
            Assert.Equal(new[] { "7", "Иванов И.И.", "4.5" }, new[] { form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text });

            // A mark that isn't a number fails before the file is touched.
            Fill(form, "8", "Петров П.П.", "отлично");
            // PerformClick runs the click handler synchronously, so its exception reaches this
            // call.
            Assert.Throws<FormatException>(() => form.Button2.PerformClick());
            form.Button1.PerformClick();
            // Reading still gives record 7, so the failed save wrote nothing over it.
            Assert.Equal(new[] { "7", "Иванов И.И.", "4.5" }, new[] { form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text });
        });
    }
}
