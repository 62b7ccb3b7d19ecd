// Stand-in for the licence library's PLUSManaged.Ruler control (placed on 013's CustomiseMeasurementsDlg): a plain
// control.
using System.Windows.Forms;

namespace PLUSManaged
{
    public class Ruler : Control
    {
    }
}
