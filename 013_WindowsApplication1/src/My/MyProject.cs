/*
 * Starts the Windows Forms program: Main runs the one shared MyApplication, which creates Form1 as
 * its main form, turns on visual styles and saves MySettings at exit.
 */
using System;
using Microsoft.VisualBasic.ApplicationServices;

namespace WindowsApplication1.My {
    
    // The program's start: the application class that opens Form1 and raises Shutdown,
    // at which MySettings saves itself.
    internal static class MyProject {
        
        private static readonly MyApplication application = new MyApplication();
        
        internal static MyApplication Application {
            get {
                return application;
            }
        }
    }
    
    internal class MyApplication : WindowsFormsApplicationBase {
        
        public MyApplication() : base(AuthenticationMode.Windows) {
            EnableVisualStyles = true;
            SaveMySettingsOnExit = true;
        }
        
        /// <summary>
        /// Run calls this to get the main form; closing Form1 ends Run.
        /// </summary>
        protected override void OnCreateMainForm() {
            MainForm = new Form1();
        }
        
        /// <summary>
        /// Windows Forms needs a single-threaded apartment on its UI thread.
        /// </summary>
        [STAThread]
        internal static void Main(string[] args) {
            // Blocks until the main form closes.
            MyProject.Application.Run(args);
        }
    }
}
