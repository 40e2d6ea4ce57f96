using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2018
{
    /// <summary>
    /// Interaction logic for UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl
    {
        /// <summary>
        /// Only builds the XAML tree. No data or handlers of bridator own here.
        /// </summary>
        public UCQuadroLA()
        {
            InitializeComponent();
        }
    }
}
