/*
 * Window for changing the model's current referent. Cerca opens a registry search; a chosen record
 * sets IdReferente, the model saves it and the window closes. Aggiorna saves the referent through
 * the model and closes.
 */
using System.Windows;
using Controlli;
using GestioneAnagrafica;
using GestioneInterventi.VVModel;

namespace GestioneInterventi
{
    /// <summary>
    /// Logica di interazione per WPFReferenti.xaml
    /// </summary>
    /// 
    public partial class WPFReferenti : Window
    {
        GestioneInterventiVVM model = null;

        public WPFReferenti()
        {
        }

        public WPFReferenti(GestioneInterventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnCerca_Click(object sender, RoutedEventArgs e)
        {
            WPFRicercaAnagrafica ri = new WPFRicercaAnagrafica();
            // This dialog returns the chosen record, or null when none is picked.
            var anag = ri.ShowDialog();
            // With no choice, the window stays open and the referent is left unchanged.
            if (anag == null)
                return;
            // The id must be set before AggiornaIdReferente runs.
            model.ReferenteCorrente.IdReferente = anag.Id;
            
            model.AggiornaIdReferente();

            this.Close();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaReferente();
            this.Close();
        }
    }
}
