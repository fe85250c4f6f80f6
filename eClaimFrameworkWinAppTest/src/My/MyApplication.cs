/*
 * Starts the test program through the Visual Basic application framework. Main passes its
 * arguments to MyProject.Application.Run, whose run calls OnCreateMainForm to get the main form,
 * and the settings made in the constructor govern that run.
 */
namespace _eClaim.Framework.WinApp.Test.My
{
	// The application object the My/ files expect: its entry point starts Form1 as the main form.
	[global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "11.0.0.0")]
	[global::System.ComponentModel.EditorBrowsable(global::System.ComponentModel.EditorBrowsableState.Never)]
	internal partial class MyApplication : global::Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase
	{
		[global::System.STAThread]
		internal static void Main(string[] Args)
		{
			MyProject.Application.Run(Args);
		}

		public MyApplication() : base(global::Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
		{
			this.IsSingleInstance = false;
			this.EnableVisualStyles = true;
			this.SaveMySettingsOnExit = true;
			// The program ends once the main form closes, even if other forms are still open.
			this.ShutdownStyle = global::Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses;
		}

		protected override void OnCreateMainForm()
		{
			this.MainForm = MyProject.Forms.Form1;
		}
	}
}
