using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for UCDatiUnimare.xaml
    /// </summary>
    public partial class UCDatiUnimare : UserControl
    {
        /// <summary>
        /// Only loads the layout.
        /// </summary>
        public UCDatiUnimare()
        {
            InitializeComponent();
        }
    }
}
