/*
 * Keeps one MyApplication for the whole process, built for Windows authentication and set to save
 * MySettings when it exits, and hands out MySettings.Default through MySettingsProperty so callers
 * never build a settings object themselves.
 */
using Microsoft.VisualBasic.ApplicationServices;

namespace BD_mdb.My {
    
    // The application whose Shutdown makes MySettings save itself.
    internal static class MyProject {
        
        /// <summary>
        /// Built once, when MyProject is first used, and shared by every caller of Application.
        /// </summary>
        private static readonly MyApplication application = new MyApplication();
        
        internal static MyApplication Application {
            get {
                return application;
            }
        }
    }
    
    internal class MyApplication : WindowsFormsApplicationBase {
        
        public MyApplication() : base(AuthenticationMode.Windows) {
            // Without this the settings changed while running would be lost at exit.
            SaveMySettingsOnExit = true;
        }
    }
    
    internal static class MySettingsProperty {
        
        internal static global::BD_mdb.My.MySettings Settings {
            get {
                // Default is the single shared instance, so every reader sees the same values.
                return global::BD_mdb.My.MySettings.Default;
            }
        }
    }
}
