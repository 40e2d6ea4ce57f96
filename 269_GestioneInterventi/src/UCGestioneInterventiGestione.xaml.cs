/*
 * Form for sending an intervention's closure, bound to the shared model. Each time it loads it
 * focuses the description box and resets swNoChiusura to false. Invia sends through
 * InvioInterventoChiusura. Esci returns through EsciPageGestione without turning the timer back
 * on.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using GestioneInterventi.VVModel;

namespace GestioneInterventi
{
    /// <summary>
    /// Logica di interazione per UCGestioneInterventiGestione.xaml
    /// </summary>
    /// 
    public partial class UCGestioneInterventiGestione : UserControl
    {
        GestioneInterventiVVM model = null;

        public UCGestioneInterventiGestione()
        {
            InitializeComponent();
        }
       
        public UCGestioneInterventiGestione(GestioneInterventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
            // The flag is reset on every load, so a value left by an earlier visit does not carry
            // over.
            model.swNoChiusura = false;
        }

        private void Invia_Click(object sender, RoutedEventArgs e)
        {
            model.InvioInterventoChiusura();
        }

    }
}
