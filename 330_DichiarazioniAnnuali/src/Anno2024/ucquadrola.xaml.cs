/*
 * Hosts the LA section layout loaded from XAML, with no code-behind logic.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024
{
    public partial class UCQuadroLA : UserControl
    {
        public UCQuadroLA()
        {
            InitializeComponent();     
        }
    }
}
