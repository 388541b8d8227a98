// Stand-in for CustomControls.MultiComboBox (a multi-select city list used by custom.xaml).
// A ListBox that lets the user pick several items: custom.xaml.cs reads SelectedItems from the
// sender of SelectionChanged as a ListBox.
using System.Windows.Controls;

namespace CustomControls
{
    public class MultiComboBox : ListBox
    {
        public MultiComboBox()
        {
            SelectionMode = SelectionMode.Multiple;
        }
    }
}
