/*
 * Code-behind for UCConto, which uses the ContoVVM passed to its constructor as its DataContext.
 * Most handlers turn focus changes into filter resets on the model. Focusing the room, entity or
 * reservation input clears the other filters. Leaving the room or structure box loads guests or
 * recipients. Calculation, PDF and parking-list work is handed to the model, while rooms in
 * ListaCamereCasa are selected here by package number or departure date. Esci refreshes the main
 * window's pages and then closes the page named "Conto".
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;


using Conto.Model;
using Conto.DataAccess;
using Conto.VVModel;

using System.Windows.Markup;

namespace Conto
{
    /// <summary>
    /// Logica di interazione per UCConto.xaml
    /// </summary>
    public partial class UCConto : UserControl
    {
        private ContoVVM model = null;
        public UCConto()
        {
            InitializeComponent();
        }

        public UCConto(ContoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Main.MainWindow.RefreshPages();
            InfoGlobali.ChiudiPagina("Conto");
        }

        private void cmbStrutturaRicettiva_LostFocus(object sender, RoutedEventArgs e)
        {
            // With no structure chosen, nothing changes, so StrutturaCombo and StrutturaCorrente
            // keep their previous values.
            if (cmbStrutturaRicettiva.SelectedItem == null)
                return;

            model.StrutturaCombo = cmbStrutturaRicettiva.SelectedItem as Strutturericettive;
            // Recipients are reloaded only on the first choice or when the Id differs. Leaving the
            // box with the same structure does not reload them.
            if (model.StrutturaCorrente == null || model.StrutturaCombo.Id != model.StrutturaCorrente.Id)
            {
                model.StrutturaCorrente = model.StrutturaCombo;
                model.CaricaDestinatari();
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
            // The PDF button stays visible only in debug mode or when LicenzaUso equals the value
            // compared here. Otherwise it is collapsed and takes no layout space.
            if (!InfoGlobali.ModalitaDebug && InfoGlobali.LicenzaUso != "616")
                btnPDFCasa.Visibility = System.Windows.Visibility.Collapsed;

            // Every load resets the two calculation switches and clears the departure date used by
            // btnSeleziona before focus goes to the room box.
            model.swCalcoloTassaSoggiorno = true;
            model.swSoloTassaSoggiorno = false;
            model.DataPartenzaCamereCasa = null;
            cmbCamera.Focus();
        }

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {
            model.Calcolo();
        }

        private void cmbCamera_GotFocus(object sender, RoutedEventArgs e)
        {
            // Entering the room box clears the guests, entity and reservation filters and turns
            // off swContoPerCamera, so a room search starts with no other filter.
            model.ListaOspiti = null;
            model.EntitaFiltro = null;
            model.PrenotazioneFiltro = null;
            model.swContoPerCamera = false;
        }

        private void cmbCamera_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // When the box is empty or the model has no recipients, focus leaves freely.
            if (cmbCamera.Text == null) return;

            string camera = cmbCamera.Text.ToString();
            if (string.IsNullOrEmpty(camera)) return;

            if (model == null || model.ListaDestinatari == null) return;

            // Setting e.Handled keeps focus in the box. This happens only when no recipient has
            // this Camera and VerificaParcheggio also returns false. Example: text "12" with no
            // recipient in room 12 keeps focus unless VerificaParcheggio("12") is true.
            if (model.ListaDestinatari.Where(x => x.Camera == camera).Count() == 0 && !model.VerificaParcheggio(camera))
                e.Handled = true;
        }

        private void cmbCamera_LostFocus(object sender, RoutedEventArgs e)
        {
            if (cmbCamera.Text == null) return;

            // The text, even when empty, becomes CameraFiltro, and CaricaOspiti then loads the
            // guests for it.
            model.CameraFiltro = cmbCamera.Text.ToString();
            model.CaricaOspiti();
        }

        private void cmbEntita_LostFocus(object sender, RoutedEventArgs e)
        {
            // Only a chosen entity clears the room filter, to an empty string rather than null,
            // and the guest list. Leaving the box with no entity keeps both.
            if (cmbEntita.SelectedItem != null)
            {
                model.CameraFiltro = string.Empty;
                model.ListaOspiti = null;
            }
        }

        private void crPrenotazioni_GotFocus(object sender, RoutedEventArgs e)
        {
            // Unlike the room and entity handlers, this one leaves swContoPerCamera and
            // PrenotazioneFiltro as they were.
            model.CameraFiltro = null;
            cmbCamera.Text = null;
            model.ListaOspiti = null;
            model.EntitaFiltro = null;
        }

        private void cmbEntita_GotFocus(object sender, RoutedEventArgs e)
        {
            // Mirrors cmbCamera_GotFocus, but here the entity filter is kept and the reservation
            // filter is cleared.
            model.CameraFiltro = null;
            cmbCamera.Text = null;
            model.ListaOspiti = null;
            model.PrenotazioneFiltro = null;
            model.swContoPerCamera = false;
        }

        private void crPackage_LostFocus(object sender, RoutedEventArgs e)
        {
            // Package numbers match without regard to case. A room is selected only if one of bridator
            // recipients has that package. An empty filter clears every selection.
            if (!string.IsNullOrEmpty(model.PackageNumberFiltro))
            {
                foreach (CamereCasa camere in model.ListaCamereCasa)
                {
                    // Example: the filter "ab1" selects a room whose recipients include "AB1". A
                    // recipient with a null PackageNumber never matches.
                    if (camere.ListaDestinatari.FirstOrDefault(x => x.PackageNumber != null && x.PackageNumber.ToUpper() == model.PackageNumberFiltro.ToUpper()) == null)
                        camere.Selezionato = false;
                    else
                        camere.Selezionato = true;
                }
            }
            else
            {
                // Only rooms that are currently selected are changed.
                foreach (CamereCasa camere in model.ListaCamereCasa.Where(x => x.Selezionato))
                    camere.Selezionato = false;
            }
        }

        private void btnElencoParcheggio_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoParcheggio();
        }

        /// <summary>
        /// All rooms are cleared first. With a departure date, a room is reselected only when one
        /// of bridator recipients leaves on exactly that date.
        /// </summary>
        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            if (model.ListaCamereCasa != null)
            {
                foreach (CamereCasa camere in model.ListaCamereCasa)
                    camere.Selezionato = false;
            }

            if (model.DataPartenzaCamereCasa.HasValue)
                foreach (CamereCasa camere in model.ListaCamereCasa)
                {
                    camere.Selezionato = false;
                    if (camere.ListaDestinatari.FirstOrDefault(z => z.DataPartenza == model.DataPartenzaCamereCasa.Value) != null)
                        camere.Selezionato = true;
                }
        }

        /// <summary>
        /// The PDF is built by the model's CalcoloPDF. The button is collapsed on load unless the
        /// debug or licence condition holds.
        /// </summary>
        private void btnPDFCasa_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloPDF();
        }
    }
}
