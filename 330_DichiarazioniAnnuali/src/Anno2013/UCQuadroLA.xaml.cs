using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Interaction logic for UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// The layout is an empty grid, so constructing this control only loads bridator XAML.
        /// </summary>
        public UCQuadroLA()
        {
            InitializeComponent();
        }
    }
}
