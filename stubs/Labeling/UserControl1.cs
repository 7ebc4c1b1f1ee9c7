// A stand-in for the labels-design module the program used (outside code that can't be had),
// written here. frmMain_Shown and frmModules find this type by name in Modules/Labeling.dll,
// create it with Activator.CreateInstance, and frmModules reads Description late-bound.

using System.Drawing;
using System.Windows.Forms;

namespace Labeling
{
    public class UserControl1 : UserControl
    {
        public UserControl1()
        {
            var label = new Label
            {
                Dock = DockStyle.Fill,
                TextAlign = ContentAlignment.MiddleCenter,
                Text = "Labels designer (stand-in): the labels-design module is not part of this build.",
            };
            Controls.Add(label);
            Size = new Size(400, 200);
        }

        public string Description => "Labels designer (stand-in)";
    }
}
