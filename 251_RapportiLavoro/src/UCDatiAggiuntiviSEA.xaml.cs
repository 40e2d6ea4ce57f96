/*
 * User control for additional employee data: a SEA record, vehicles and known languages. It binds
 * to the shared view model and loads the data on construction. Save either deletes the SEA record
 * or writes it through TabellaParametri. Vehicles and languages are edited in modal windows, and
 * the control reloads the data after each one closes.
 */
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for UCDatiAggiuntiviSEA.xaml
    /// </summary>
    public partial class UCDatiAggiuntiviSEA : UserControl
    {
        public RapportiLavoroVVM model { get; set; }
        public UCDatiAggiuntiviSEA(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The load runs after DataContext is set, so the bindings pick up the loaded values.
            model.GetDatiAggiuntivi();
        }

        private void btnStampe_Click(object sender, RoutedEventArgs e)
        {
            model.StampaDatiAggiuntivi();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // When all five SEA text fields are null or empty, the record counts as blank and is
            // deleted instead of saved.
            if (string.IsNullOrEmpty(model.DatiSEA.CodiceArmadietto) && string.IsNullOrEmpty(model.DatiSEA.Divisa) &&
               string.IsNullOrEmpty(model.DatiSEA.PortaNome) && string.IsNullOrEmpty(model.DatiSEA.EspritCard) &&
               string.IsNullOrEmpty(model.DatiSEA.SchedaConsumi))
            {
                // An Id of 0 means the record was never stored, so a blank record with Id 0 causes
                // no action at all.
                if (model.DatiSEA.Id != 0)
                    TabellaParametri.CancellaTabella(model.DatiSEA.Id);
                return;
            }
            // A record with any non-empty field is written under the key "SEARL".
            TabellaParametri.AggiornaTabella(model.DatiSEA, "SEARL");
            return;
        }

        private void btnAggiungiVeicolo_Click(object sender, RoutedEventArgs e)
        {
            // A new vehicle starts with type "A" before the editor opens.
            model.VeicoloCorrente = new Veicoli();
            model.VeicoloCorrente.Tipo = "A";
            VediVeicolo();
        }

        void VediVeicolo()
        {
            // The dialog is modal; the data is reloaded after it closes to show bridator changes.
            var w = new WPFDatiAggiuntiviVeicoli(model);
            w.ShowDialog();
            model.GetDatiAggiuntivi();
            return;
        }

        private void lstveicoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves no selection, so no editor opens.
            if (lstveicoli.SelectedItem == null) return;
            // The "as" cast gives null if the item is not a Veicoli.
            model.VeicoloCorrente = lstveicoli.SelectedItem as Veicoli;
            VediVeicolo();
        }

        private void btnAggiungiLingua_Click(object sender, RoutedEventArgs e)
        {
            model.LinguaCorrente = new LingueConosciute();
            // A new language starts at level "S".
            model.LinguaCorrente.Livello = "S";
            VediLingua();
        }

        void VediLingua()
        {
            // It follows the same modal pattern as VediVeicolo: show the editor, then reload so
            // the list reflects edits.
            var w = new WPFDatiAggiuntiviLingue(model);
            w.ShowDialog();
            model.GetDatiAggiuntivi();
            return;
        }

        private void lstlingue_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstlingue.SelectedItem == null) return;
            model.LinguaCorrente = lstlingue.SelectedItem as LingueConosciute;
            VediLingua();
        }
    }
}
