/*
 * Modal COVIP code picker: it fills the shared model's ListaCodici, filters it by the description
 * text in StringaVaiA, and returns the chosen Tabelle row from its own ShowDialog.
 */
using Controlli;
using FondiPensione.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace FondiPensione
{
    /// <summary>
    /// Interaction logic for WPFRicercaCovip.xaml
    /// </summary>
    public partial class WPFRicercaCovip : Window
    {
        FondiPensioneVVM model;
        /// <summary>
        /// Stays null unless Selezionafondo runs with a selected row, so closing through Esci
        /// returns null.
        /// </summary>
        Tabelle fondoselezionato = null;

        public WPFRicercaCovip(FondiPensioneVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.model.ListaCodici = GestoreTabelle.GetTabelle(29, OrdineTabelle.Codice);
        }

        public Tabelle ShowDialog()
        {
            // Blocks until the window closes, then hands back the selection.
            base.ShowDialog();
            return fondoselezionato;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            // Case-insensitive substring filter: "fondo" matches a description "FONDO PENSIONE"
            // because both sides are upper-cased; an empty filter reloads the full list.
            if (string.IsNullOrEmpty(model.StringaVaiA)) model.ListaCodici = GestoreTabelle.GetTabelle(29, OrdineTabelle.Codice); 
            else model.ListaCodici = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle(29, OrdineTabelle.Codice).Where(x => x.Descrizione.ToUpper().Contains(model.StringaVaiA.ToUpper())).ToList());
            // Brings the first row of the new list into view.
            if (listView1.Items.Count > 0) listView1.ScrollIntoView(listView1.Items[0]);
        }

        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            Selezionafondo();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Selezionafondo();
        }

        private void Selezionafondo()
        {
            if (listView1.SelectedItem == null) return;
            Tabelle fondo = listView1.SelectedItem as Tabelle;
            fondoselezionato = fondo;
            Close();
        }
    }
}
