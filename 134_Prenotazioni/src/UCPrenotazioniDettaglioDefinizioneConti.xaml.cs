/*
 * Manages the account definitions of a reservation detail by passing list and button events to
 * PrenotazioniVVM, which is also the DataContext. While swConfronto is set, each editing button
 * shows MessaggioConfronto instead of making its change. The add-registry handler opens a
 * new-registry window loaded with the model's channels. If the user confirms, the new record is
 * added to the model's lists and becomes the billing registry of the current definition.
 */
using GestioneAnagrafica;
using Libreria;
using Libreria.GestioneTabelle;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniDettaglioDefinizioneConti.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglioDefinizioneConti : UserControl
    {
        PrenotazioniVVM model;

        public UCPrenotazioniDettaglioDefinizioneConti(PrenotazioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double click with no selection is ignored.
            if (listView1.SelectedItem != null)
            {
                model.ModificaDefinizione(listView1.SelectedItem as Prenotazioniconti);
            }
        }
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
            {
                model.AggiungiDefinizione();
                // Moves focus to the account field so that typing starts on the new definition.
                txtConto.Focus();
            }
        }
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
                model.AggiornaDefinizione();
        }
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
                model.CancellaDefinizione();
        }
        private void btnStandard_Click(object sender, RoutedEventArgs e)
        {
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
                model.DefinizioneStandard();
        }

        private void AnagraficaDefconti_AggiungiClickedEvent(object sender, EventArgs e)
        {
            WPFNuovaAnagrafica win = new WPFNuovaAnagrafica();

            win.TipoClifor = 2;
            win.swClifor = true;
            // Each Canali entry is copied as an Id and Descrizione pair into a Tabelle row,
            // because ImpostaCanali takes a collection of Tabelle.
            ObservableCollection<Tabelle> lc = new ObservableCollection<Tabelle>();
            foreach (Canali c in model.ListaCanali)
                lc.Add(new Tabelle() { Id = c.Id, Descrizione = c.Descrizione });
            win.ImpostaCanali(lc);
            win.ShowDialog();
            // A null or false result means the window closed without confirming, so nothing is
            // added.
            if (win.DialogResult == null || win.DialogResult == false)
                return;

            model.ListaAnagrafica.Add(win.AnagraficaCorrente);

            // Properties are copied into a new Clifor, and its name is then taken from the new
            // Anagrafica record.
            var cli = new Clifor();
            GestioneDB.CopiaProprieta(win.CliforCorrente, cli);
            cli.RagionprineVane = win.AnagraficaCorrente.RagionprineVane;
            model.ListaClifor.Add(cli);
            // The Id is read after the dialog closes and links the current definition to the newly
            // created registry.
            model.DefinizioneCorrente.IdAnagraficaFatturazione = win.AnagraficaCorrente.Id;

        }
    }
}
