/*
 * Dialog that attaches a room resource to the current activity of the shared view model, or
 * detaches it. The window binds to the view model it is given, and its buttons write straight into
 * AttivitaCorrente, so the caller sees every change as soon as it is made.
 */
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.Model;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniCameraAttivita.xaml
    /// </summary>
    public partial class WPFPrenotazioniCameraAttivita : Window
    {
        PrenotazioniVVM model;
        public WPFPrenotazioniCameraAttivita(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;   
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Only a selected Prenotazionirisorse changes the activity; with no selection or
            // another item type, OK just closes and leaves the activity as it was.
            if (cmbCamera.SelectedItem != null)
            {
                Prenotazionirisorse camera = cmbCamera.SelectedItem as Prenotazionirisorse;
                if(camera != null)
                {
                    model.AttivitaCorrente.Camera = camera.CodiceRisorsa;
                    model.AttivitaCorrente.IdPrenotazioniRisorse = camera.Id;
                    model.AttivitaCorrente.CodiceHashPrenotazioniRisorse = camera.CodiceHash;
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
            // Clears the room code, id and hash together so they never disagree; the window stays
            // open.
            model.AttivitaCorrente.IdPrenotazioniRisorse = null;
            model.AttivitaCorrente.CodiceHashPrenotazioniRisorse = null;
            model.AttivitaCorrente.Camera = null;
        }
    }
}
