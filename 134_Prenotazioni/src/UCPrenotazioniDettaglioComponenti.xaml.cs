/*
 * Edits the guests of the current reservation detail by passing UI events to the shared
 * PrenotazioniVVM, which is also the DataContext for all bindings. Moving away from a guest by
 * double click, by tabbing past the last field or with the exit button first calls
 * ControlloAssegnazioneComponente, and the guest stays open if that check fails. The hidden
 * txtLostFocus field turns tabbing off the end of the form into a step to the next guest by
 * Progressivo, or into leaving the page. Other handlers store the last birth and residence places,
 * manage room changes and open the guest's document.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Prenotazioni.VVModel;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Prenotazioni.Model;
using Libreria.GestioneTabelle;
using Varie = Libreria.Varie;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniDettaglioComponenti.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioComponenti : UserControl
    {
        /// <summary>
        /// The same instance is set as DataContext, and every handler works on its
        /// ComponenteCorrente.
        /// </summary>
        PrenotazioniVVM model;

        public UCPrenotazioniDettaglioComponenti(PrenotazioniVVM model)
        {
            InitializeComponent();
            // Uppercase input is forced only when the licence code equals this value; otherwise
            // both boxes keep normal casing.
            if (InfoGlobali.LicenzaUso == "463")
            {
                txtCognome.ToUpper = true;
                txtNome.ToUpper = true;
            }
            this.model = model;
            this.DataContext = model;

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Leaving the current guest is refused while bridator assignment check fails, so an invalid
            // guest is never left for another.
            if (!model.ControlloAssegnazioneComponente(model.ComponenteCorrente))
                return;
            model.ModificaComponente(listView1.SelectedItem as Prenotazionicomponenti, this);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtCognome.Focus();
            bmpCancellaAssegnazione.Source = Varie.CaricaImmagine("Cancella.ico");
        }

        private void btnRicercaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            WPFRicercaAnagrafica win = new WPFRicercaAnagrafica();
            var anagrafica = win.ShowDialog();
            // A null result leaves the guest unchanged. An Id of 0 assigns a blank Anagrafica; any
            // other Id reloads the full record from the database.
            if (anagrafica == null)
                return;
            if (anagrafica.Id == 0)
                model.ComponenteCorrente.Anagrafica = new Anagrafica();
            else
                model.ComponenteCorrente.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(anagrafica.Id);
        }

        private void txtCognome_LostFocus(object sender, RoutedEventArgs e)
        {
            // Joins surname and first name with one space. Because this runs only when the surname
            // box loses focus, a later change to Nome is not reflected until the surname is left
            // again.
            model.ComponenteCorrente.Anagrafica.RagionprineVane = model.ComponenteCorrente.Anagrafica.Cognome + " " + model.ComponenteCorrente.Anagrafica.Nome;
        }

        private void ultimocampo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Enables the trap field only after the last real field has focus, because a disabled
            // control cannot take focus. Reaching txtLostFocus therefore means the user tabbed
            // past the end of the form.
            txtLostFocus.IsEnabled = true;
        }

        private void txtLostFocus_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Disabled again at once, so the trap fires only once per pass through the form.
            txtLostFocus.IsEnabled = false;
            if (!model.ControlloAssegnazioneComponente(model.ComponenteCorrente))
                return;
            // When Progressivo differs from the guest count, the guest at index Progressivo is
            // opened; when they are equal, the page is left. Example: with 3 guests, Progressivo 2
            // opens ListaComponenti[2], and Progressivo 3 exits.
            if (model.ComponenteCorrente.Progressivo != model.DettaglioCorrente.ListaComponenti.Count())
            {
                var comp = model.DettaglioCorrente.ListaComponenti[model.ComponenteCorrente.Progressivo];
                model.ModificaComponente(comp, this);
            }
            else
            {
                model.EsciPageComponenti();
            }
        }

        private void txtCognome_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Focus can arrive before any guest is selected. Creating an empty Anagrafica gives
            // the bindings and txtCognome_LostFocus an object to write to.
            if (model.ComponenteCorrente == null)
                return;
            if (model.ComponenteCorrente.Anagrafica == null)
                model.ComponenteCorrente.Anagrafica = new Anagrafica();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            if (!model.ControlloAssegnazioneComponente(model.ComponenteCorrente))
                return;
            model.EsciPageComponenti();
        }

        private void lstCambi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double click with no selection does nothing; otherwise the selected room change is
            // removed.
            if (lstCambi.SelectedItem != null)
            {
                model.CancellaCambioCamera(lstCambi.SelectedItem as Prenotazionicomponentirisorse);
            }
        }
        private void btnCambio_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiCambioCamera();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaComponente();
        }
        private void CancellaAssegnazione(object sender, RoutedEventArgs e)
        {
            model.RicaricaRisorsaAssegnata();
        }

        private void cmbCameraAssegnata_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Runs on every selection change, including changes made through binding.
            model.ControlloDettaglioRisorsaAssegnataComponenti();
        }

        private void comboRicerca1_LostFocus(object sender, RoutedEventArgs e)
        {
            // Each time the field loses focus, the current birth place is saved on the model, so
            // the model keeps the last value entered.
            model.ultimanascita= model.ComponenteCorrente.Anagrafica.LuogoNascita;

        }

        private void comboRicerca2_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ultimaresidenza = model.ComponenteCorrente.Anagrafica.ComuneLegale;
        }

        private void btnDoc_Click(object sender, RoutedEventArgs e)
        {
            model.MostraDocumento();
        }
    }
}
