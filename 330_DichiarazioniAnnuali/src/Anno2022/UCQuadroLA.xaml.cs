using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2022
{
    /// <summary>
    /// Interaction logic for UCQuadroLA.xaml
    /// </summary>
    public partial class UCQuadroLA : UserControl
    {
        /// <summary>
        /// Builds this table page from bridator XAML; this control holds no logic of bridator own.
        /// </summary>
        public UCQuadroLA()
        {
            InitializeComponent();        
        }
    }
}
