// Stand-in for Janus.Windows.EditControls.UICheckBox (commercial Janus WinForms check box, part of
// the "Janus UI Bars" product, not to be had). The program uses only what a check box has: Checked,
// Enabled, Focus, KeyDown and CheckedChanged. It tells these controls apart by their product name,
// which comes from this assembly.
using System.Reflection;

[assembly: AssemblyProduct("Janus UI Bars")]

namespace Janus.Windows.EditControls
{
    public class UICheckBox : System.Windows.Forms.CheckBox
    {
    }
}
