namespace _eClaim.Framework.WinApp.Test.My
{
	
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0")]
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    internal sealed class MySettings : global::System.Configuration.ApplicationSettingsBase {
        private static bool addedHandler;
        private static MySettings defaultInstance = ((MySettings)(global::System.Configuration.SettingsBase.Synchronized(new MySettings())));
        private static object addedHandlerLockObject = new object();

        public MySettings() {
		}
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
		private static void AutoSaveSettings(object sender, global::System.EventArgs e)
		{
			if (MyProject.Application.SaveMySettingsOnExit)
			{
				MySettingsProperty.Settings.Save();
			}
		}
        
        public static MySettings Default {
            get {
                if (!addedHandler) {
                    lock (addedHandlerLockObject)
					{
						if (!addedHandler)
						{
							global::_eClaim.Framework.WinApp.Test.My.MyProject.Application.Shutdown += AutoSaveSettings;
							addedHandler = true;
						}
                    }
                }
                return defaultInstance;
            }
        }
    }
}

namespace _eClaim.Framework.WinApp.Test.My
{
	[global::Microsoft.VisualBasic.CompilerServices.StandardModule]
	[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
	[global::Microsoft.VisualBasic.HideModuleName()]
	internal sealed class MySettingsProperty
	{
		[global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
		internal static global::_eClaim.Framework.WinApp.Test.My.MySettings Settings
		{
			get
			{
				return global::_eClaim.Framework.WinApp.Test.My.MySettings.Default;
			}
		}
	}
}
