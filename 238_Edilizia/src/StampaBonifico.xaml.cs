/*
 * Code-behind for a user control that only loads its XAML markup.
 */
using System.Windows.Controls;

namespace Edilizia
{
    public partial class StampaBonifico : UserControl
    {
        public StampaBonifico()
        {
            InitializeComponent();
        }
    }
}
