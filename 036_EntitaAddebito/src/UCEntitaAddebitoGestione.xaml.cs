/*
 * Edit form for one billing entity, bound to the shared view-model. Its buttons forward to Esci,
 * CancellaEntitaAddebito and AggiornaEntitaAddebito. Both search-combo handlers open the
 * anagrafica dialog. After a confirmed add, the add handler updates the view-model's lists and the
 * current entity's referente and counterparty ids.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using EntitaAddebito.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;

namespace EntitaAddebito
{
    /// <summary>
    /// Logica di interazione per UCEntitaAddebitoGestione.xaml
    /// </summary>
    public partial class UCEntitaAddebitoGestione : UserControl
    {
        private EntitaAddebitoVVM model = null;

        public UCEntitaAddebitoGestione()
        {
            InitializeComponent();
        }

        public UCEntitaAddebitoGestione(EntitaAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaEntitaAddebito();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaEntitaAddebito();
        }

        private void ComboRicerca_AggiungiClickedEvent(object sender, EventArgs e)
        {
            GestioneAnagrafica.WPFNuovaAnagrafica f = new GestioneAnagrafica.WPFNuovaAnagrafica();
            // TipoClifor 2 is passed when adding, while the edit handler passes 0.
            f.TipoClifor = 2;
            f.ShowDialog();
            // DialogResult is nullable, so a dialog closed without an explicit true is treated as
            // cancelled.
            if (f.DialogResult != true)
                return;

            model.ListaAnagrafica.Add(f.AnagraficaCorrente);
            // The combo gets the list again after the new entry is appended.
            cbrIntestazione.ItemsSource = model.ListaAnagrafica;
            model.EntitaAddebitoCorrente.IdAnagraficaReferente = f.AnagraficaCorrente.Id;

            // se l'anagrafica è stata registrata come cliente
            if (f.swRegistraClifor)
            {
                Model.Clifor c = new Model.Clifor();
                // The dialog's CliforCorrente is the source and c the target. RagionprineVane is
                // then set from the anagrafica, so that value overrides whatever the copy put
                // there.
                GestioneDB.CopiaProprieta<ClientiFornitori, Model.Clifor>(f.CliforCorrente, c);
                c.RagionprineVane = f.AnagraficaCorrente.RagionprineVane;
                model.ListaClifor.Add(c);
                // This uses the Id that c received from the copy.
                model.EntitaAddebitoCorrente.IdClifor = c.Id;
            }

        }

        private void ComboRicerca_ModificaClickedEvent(object sender, EventArgs e)
        {
            // The cast to int below depends on this null check.
            if (model.EntitaAddebitoCorrente.IdAnagraficaReferente == null)
                return;

            GestioneAnagrafica.WPFNuovaAnagrafica f = new GestioneAnagrafica.WPFNuovaAnagrafica(GestioneAnagraficaProvider.GetAnagrafica((int)model.EntitaAddebitoCorrente.IdAnagraficaReferente));
            f.TipoClifor = 0;
            // Counterparty registration is turned off when editing an existing anagrafica.
            f.swAbilitaRegistraClifor = false;
            f.ShowDialog();
            if (f.DialogResult == false)
                return;

        }
    }
}
