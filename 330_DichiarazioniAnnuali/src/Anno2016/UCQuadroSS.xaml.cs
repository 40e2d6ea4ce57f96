/*
 * User control that carries a settable DichiarazioniAnnualiVVM model property; the constructor
 * only loads the markup and sets no DataContext.
 */
using System.Windows;
using System.Windows.Controls;

using DichiarazioniAnnuali.VVModel;
namespace DichiarazioniAnnuali.Anno2016
{
    /// <summary>
    /// Logica di interazione per UCQuadroSS.xaml
    /// </summary>
    public partial class UCQuadroSS : UserControl
    {
        public DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model { get; set; }
        public UCQuadroSS()
        {
            InitializeComponent();
        }
    }
}
