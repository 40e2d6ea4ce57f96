/*
 * Handles the editing view for the interfacings of a statement description. Selecting a
 * description stores it in the shared view model and clears the current interfacing. Add,
 * double-click edit, update and delete pass the work to the model and then switch the edit fields
 * on or off. The fields are enabled only while an entry is being added or modified, and are
 * disabled again after an update, a delete or a new description selection.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using ProspettiContabili.Data;
using ProspettiContabili.DataAccess;
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using static Controlli.WinInfoBox;

namespace ProspettiContabili
    {
    public partial class UCProspettiContabiliInterfacciamenti : UserControl
        {
        #region Variabili locali

        /// <summary>
        /// This is null unless the constructor taking a model was used, and every handler below
        /// dereferences it.
        /// </summary>
        private VVModel.ProspettiContabiliVVM? model = null;
        #endregion

        #region Sezione - costruttori
        public UCProspettiContabiliInterfacciamenti()
            {
            InitializeComponent();
            }
        public UCProspettiContabiliInterfacciamenti(VVModel.ProspettiContabiliVVM model)
            {
            InitializeComponent();

            this.model = model;
            DataContext = this.model;
            }
        #endregion

        #region Sezione - gestione interfaccia utente

        private void lvDescrizioni_SelectionChanged(object sender, SelectionChangedEventArgs e)
            {
            // A null selection leaves the current description and the field state unchanged.
            if (lvDescrizioni.SelectedItem == null)
                return;

            model.DescrizioneProspettoCorrente = lvDescrizioni.SelectedItem as Model.DescrizioniProspetto;
            // Resets the current interfacing so that none from the previously selected description
            // stays current.
            model.InterfacciamentoCorrente = null;
            DisabilitaCampi();
            }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
            {
            model.Aggiungi();
            AbilitaCampi();
            txtSottoconto.Focus();
            }
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
            {
            model.Aggiorna();
            DisabilitaCampi();
            }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
            {
            model.Cancella();
            DisabilitaCampi();
            }

        private void lvInterfacciamenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
            {
            if (lvInterfacciamenti.SelectedItem == null)
                return;

            // The fields are enabled before Modifica loads the entry, and AbilitaCampi reads
            // DescrizioneProspettoCorrente, so a description must already be selected.
            AbilitaCampi();
            model.Modifica(lvInterfacciamenti.SelectedItem as Model.Prospetticontabiliinterfacciamenti);
            }

        private void DisabilitaCampi()
            {
            txtSottoconto.IsEnabled = false;
            cmbSegno.IsEnabled = false;
            cmbTipoValore.IsEnabled = false;
            txtDescrizione.IsEnabled = false;
            cbCC.IsEnabled = false;
            }
        private void AbilitaCampi()
            {
            txtSottoconto.IsEnabled = true;
            cmbSegno.IsEnabled = true;
            // The value type is editable only for descriptions whose code starts with "SA"; the !
            // operators assume there is a current description with a non-null code.
            if (model.DescrizioneProspettoCorrente!.Codice!.StartsWith("SA"))
                cmbTipoValore.IsEnabled = true;
            else
                cmbTipoValore.IsEnabled = false;

            txtDescrizione.IsEnabled = true;
            cbCC.IsEnabled = true;
            }



        #endregion
        }
    }
