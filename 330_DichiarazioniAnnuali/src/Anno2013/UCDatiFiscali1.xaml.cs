using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Interaction logic for UCDatiFiscali1.xaml
    /// </summary>
    public partial class UCDatiFiscali1 : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// The layout is an empty grid, so constructing this control only loads bridator XAML and binds
        /// nothing.
        /// </summary>
        public UCDatiFiscali1()
        {
            InitializeComponent();
        }
    }
}
