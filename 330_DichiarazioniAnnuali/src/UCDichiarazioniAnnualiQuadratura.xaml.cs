/*
 * Balancing screen bound to the shared view-model. Its two buttons call Quadra and
 * EsciPageAcquisizioni, so the balancing work and the move back to the previous screen both happen
 * in the view-model rather than here.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Controlli;
using DichiarazioniAnnuali.DataAccess;
using DichiarazioniAnnuali.VVModel;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Logica di interazione per UCDichiarazioniAnnualiQuadratura.xaml
    /// </summary>
    public partial class UCDichiarazioniAnnualiQuadratura : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCDichiarazioniAnnualiQuadratura()
        {
            InitializeComponent();
        }
        public UCDichiarazioniAnnualiQuadratura(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void Quadra(object sender, RoutedEventArgs e)
        {
            model.Quadra();
        }
        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageAcquisizioni();
        }
    }
}
