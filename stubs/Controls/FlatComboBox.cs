// Stand-in for FlatComboBox.FlatComboBox, a flat-styled combo box: a plain ComboBox that keeps
// its style setting.
using System.Windows.Forms;

namespace FlatComboBox
{
    public class FlatComboBox : ComboBox
    {
        public enum styles { O2K3 }

        public styles FlatComboStyle { get; set; }
    }
}
