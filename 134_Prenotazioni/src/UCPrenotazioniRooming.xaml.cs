/*
 * Edits a booking's rooming list one component at a time through the view-model's
 * ComponenteCorrente. Moving on is driven by focus: reaching the last field enables txtLostFocus,
 * and when that box takes focus the component is validated and either the next component by
 * Progressivo is opened or the page is exited. Buttons pass deletion, printing, import, automatic
 * assignment and room assignment to the view-model. The last birth place and residence entered are
 * stored on the view-model.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using GestioneAnagrafica;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using Libreria;
using Prenotazioni.DataAccess;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Varie = Libreria.Varie;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniRooming.xaml
    /// </summary>
    public partial class UCPrenotazioniRooming : UserControl
    {
        /// <summary>
        /// Shared view-model, also passed to the dialogs opened from here.
        /// </summary>
        PrenotazioniVVM model;
        public UCPrenotazioniRooming(PrenotazioniVVM model)
        {
            InitializeComponent();
            // For this one licence value, the surname and name boxes force upper case.
            if (InfoGlobali.LicenzaUso=="463")
            {
                txtCognome.ToUpper = true;
                txtNome.ToUpper = true;
            }
            this.model = model;
            this.DataContext = model;
            // If any component is already marked present, automatic assignment and import are
            // hidden.
            if (model.ListaRooming.FirstOrDefault(x => x.swPresente==true)!=null)
            {
                btnAssAut.Visibility = Visibility.Hidden;
                btnImport.Visibility = Visibility.Hidden;
            }
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaComponente(listView1.SelectedItem as Prenotazioni.Model.Prenotazionicomponenti,this);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Assumes ListaRooming holds at least one component and starts editing the first one.
            model.ComponenteCorrente = model.ListaRooming[0];

            txtCognome.Focus();
            bmpCancellaAssegnazione.Source = Varie.CaricaImmagine("Cancella.ico");

            // The remembered birth place and residence are cleared on every load.
            model.ultimanascita = String.Empty;
            model.ultimaresidenza = String.Empty;
        }

        private void btnRicercaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            WPFRicercaAnagrafica wPFRicercaAnagrafica = new WPFRicercaAnagrafica();
            Anagrafica result = wPFRicercaAnagrafica.ShowDialog();
            if (result == null)
                return;

            // A null result means the search was cancelled. Id 0 gives a blank record; any other
            // Id reloads the full record from the provider.
            if (result.Id == 0)
                model.ComponenteCorrente.Anagrafica = new Anagrafica();
            else
                model.ComponenteCorrente.Anagrafica =GestioneAnagraficaProvider.GetAnagrafica(result.Id);

        }

        private void txtCognome_LostFocus(object sender, RoutedEventArgs e)
        {
           
            // RagionprineVane becomes surname, a space, then name.
            model.ComponenteCorrente.Anagrafica.RagionprineVane = model.ComponenteCorrente.Anagrafica.Cognome + " " + model.ComponenteCorrente.Anagrafica.Nome;
        }

        private void ultimocampo_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {

            // Reaching the last field makes the focus-sink box enabled, so tabbing onward lands on
            // it.
            txtLostFocus.IsEnabled = true;

        }

        private void txtLostFocus_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The box is disabled again at once, so it reacts only once per pass.
            txtLostFocus.IsEnabled = false;

            // If validation fails, editing stays on the current component.
            if (!model.ControlloAssegnazioneComponente(model.ComponenteCorrente))
                return;

            // Progressivo is used as a 1-based position, so it also indexes the next entry. With 4
            // components, Progressivo 2 opens ListaRooming[2], the third one, and Progressivo 4
            // exits the page.
            if (model.ComponenteCorrente.Progressivo != model.ListaRooming.Count())
            {
                Prenotazioni.Model.Prenotazionicomponenti c = (Prenotazioni.Model.Prenotazionicomponenti)model.ListaRooming[model.ComponenteCorrente.Progressivo];
                model.ModificaComponente(c,this);
            }
            else
            {
                model.EsciPageComponenti();
            }
        }

        private void txtCognome_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Makes sure Anagrafica exists before the name fields are edited.
            if (model.ComponenteCorrente == null)
                return;
            if (model.ComponenteCorrente.Anagrafica == null)
                model.ComponenteCorrente.Anagrafica = new Anagrafica();
            Controlli.TextBox t = sender as Controlli.TextBox;
            int kk = model.ComponenteCorrente.Anagrafica.GetHashCode();
            Anagrafica anag = model.ComponenteCorrente.Anagrafica;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Leaving runs the same component check as moving forward.
            if (!model.ControlloAssegnazioneComponente(model.ComponenteCorrente))
                return;

            model.EsciPageComponenti();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaComponenteRooming();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRooming();
        }

        private void cmbCameraAssegnata_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A null value means no room was picked. The value is reset after each use, so the
            // combo acts as a one-time picker.
            if (model.CameraAssegnata == null)
                return;

            model.ControlloDettaglioRisorsaAssegnataComponente(model.ComponenteCorrente, model.CameraAssegnata);
            model.CameraAssegnata = null;
            
        }

        private void CancellaAssegnazione(object sender, RoutedEventArgs e)
        {
            model.RicaricaRisorsaAssegnata();
        }

        private void comboRicerca1_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ultimanascita = model.ComponenteCorrente.Anagrafica.LuogoNascita;
        }

        private void comboRicerca2_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ultimaresidenza = model.ComponenteCorrente.Anagrafica.ComuneLegale;

        }

        private void btnAltridati_Click(object sender, RoutedEventArgs e)
        {
            // The details window edits the same ComponenteCorrente through the shared view-model.
            WPFDatiComponente f = new WPFDatiComponente(model);
            f.ShowDialog();    
        }

        private void btnImport_Click(object sender, RoutedEventArgs e)
        {
           model.ImportazioneRooming();
        }

        private void btnAssaut_Click(object sender, RoutedEventArgs e)
        {
            model.AssegnazioneAutomaticaRooming();
        }

        /// <summary>
        /// A right click opens the rooming-list spreadsheet resource through Varie.ProcessStart.
        /// </summary>
        private void btnImport_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            Varie.ProcessStart("www.vendor.example/copie/roominglist.xls");
        }

        private void comboRicercaTax_KeyUp(object sender, KeyEventArgs e)
        {
            // F12 in the tax combo opens the rooming window on the same view-model.
            if (e.Key==Key.F12)
            {
                WPFPrenotazioniRooming f = new WPFPrenotazioniRooming(model);
                f.ShowDialog();
            }
        }
    }
}
