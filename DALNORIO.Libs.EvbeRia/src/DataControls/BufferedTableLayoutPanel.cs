/*
 * Exposes the protected DoubleBuffered flag of a TableLayoutPanel as a property settable in the
 * designer.
 */
using System.Windows.Forms;
using System.ComponentModel;
namespace DALNORIO.Libs.EvbeRia.DataControls
{
    public class BufferedTableLayoutPanel : TableLayoutPanel
    {
        [Description("Podwójne buforowanie")]
        [DefaultValue(false)]
        public bool DoubleBuffer { get { return DoubleBuffered; } set { this.DoubleBuffered = value; } }
    }
}
