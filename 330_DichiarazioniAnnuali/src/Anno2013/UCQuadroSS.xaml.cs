/*
 * Exposes a public model property for callers to assign; the constructor only loads the layout and
 * never sets it.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Interaction logic for UCQuadroSS.xaml
    /// </summary>
    public partial class UCQuadroSS : System.Windows.Controls.UserControl
    {
        public DichiarazioniAnnualiVVM model {get;set;}
        public UCQuadroSS()
        {
            InitializeComponent();
        }
    }
}
