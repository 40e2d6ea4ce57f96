/*
 * Dialog for editing the charges of the current booking item through the shared view-model, where
 * one charge at a time is held in AddebitoCorrente. Editing is switched on by swAbilitaAddebito
 * when a charge is opened by double click or created with Nuovo, and switched off on load,
 * Aggiorna and Cancella. Aggiorna adds the edited charge to ListaAddebiti if it is not yet there,
 * Cancella removes it, and both then start over with a blank charge. OK and Annulla only set
 * DialogResult, so list changes already made stay in the model either way.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TableauRisorse.VVModel;
using TableauRisorse.Model;
using Libreria;
using Controlli;
using static Controlli.CLUtil;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per WPFTableauRisorseAggiungiAddebiti.xaml
    /// </summary>
    public partial class WPFTableauRisorseAggiungiAddebiti : Window
    {
        TableauRisorseVVM model;

        public WPFTableauRisorseAggiungiAddebiti(TableauRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.Title = this.Title + " " + model.ItemCorrente.CodicePDA;
        }

        #region Eventi
        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void lvAddebiti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lvAddebiti.SelectedItem == null) return;

            model.swAbilitaAddebito = true;
            // The selected object itself becomes the edited charge, not a copy, so edits change
            // the listed charge directly.
            model.AddebitoCorrente = lvAddebiti.SelectedItem as Model. Prenotazioniaddebiti;
            cmbServizi.Focus();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.swAbilitaAddebito = true;
            model.AddebitoCorrente = new Prenotazioniaddebiti();
            model.AddebitoCorrente. IdPrenotazioniDettaglio = model.ItemCorrente.IdPrenotazioniDettaglio;
            // A new charge takes its detail id, department and start date from the current item
            // and room, with quantity 1.
            model.AddebitoCorrente.IdReparto = model.SalaCorrente.IdReparto.Value;
            model.AddebitoCorrente.DataInizio = model.ItemCorrente.DataInizio.Value;
            model.AddebitoCorrente.TipoAddebito = "F";
            model.AddebitoCorrente.Addebito = "C";
            model.AddebitoCorrente.Quantita = 1;
            cmbServizi.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.swAbilitaAddebito = false;

            // The IndexOf check keeps a charge opened from the list from being added a second
            // time.
            if (model.ListaAddebiti.IndexOf(model.AddebitoCorrente) < 0) model.ListaAddebiti.Add(model.AddebitoCorrente);
            model.AddebitoCorrente = new Prenotazioniaddebiti();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.swAbilitaAddebito = false;
            if (model.ListaAddebiti.IndexOf(model.AddebitoCorrente) >= 0) model.ListaAddebiti.Remove(model.AddebitoCorrente);
            model.AddebitoCorrente = new Prenotazioniaddebiti();
        }

        #endregion

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            model.swAbilitaAddebito = false;
        }

        private void CmbServizi_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (cmbServizi.SelectedItem == null) return;
            Articoli articolo = cmbServizi.SelectedItem as Articoli;
            // The article price overwrites the charge value only when it is set and non-zero;
            // otherwise the value already entered stays.
            if (!articolo.Prezzo.IsNullOrZero()) model.AddebitoCorrente.Valore = articolo.Prezzo;
        }
    }
}
