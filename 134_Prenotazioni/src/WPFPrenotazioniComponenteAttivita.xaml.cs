/*
 * Dialog that links one of the booking's components to the current activity of the shared view
 * model, or removes the link. Its buttons write directly into AttivitaCorrente.
 */
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.Model;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniComponenteAttivita.xaml
    /// </summary>
    public partial class WPFPrenotazioniComponenteAttivita : Window
    {
        PrenotazioniVVM model;

        public WPFPrenotazioniComponenteAttivita(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;  
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            if (cmbComponente.SelectedItem != null)
            {
                Prenotazionicomponenti componente = cmbComponente.SelectedItem as Prenotazionicomponenti;
                if (componente != null)
                {
                    // The selection is applied only when the component has an Anagrafica and a
                    // non-zero Id; otherwise the dialog closes and the activity keeps its old
                    // values. The displayed name is taken from RagionprineVane.
                    if (componente.Anagrafica != null &&  componente.Id !=0)
                    {
                        model.AttivitaCorrente.Componente = componente.Anagrafica.RagionprineVane;
                        model.AttivitaCorrente.IdPrenotazioniComponenti = componente.Id;
                    }
                }
            }
            this.Close();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // Clears the component id and name together; the window stays open so another
            // component can be chosen.
            model.AttivitaCorrente.IdPrenotazioniComponenti = null;
            model.AttivitaCorrente.Componente = null;
        }
    }
}
