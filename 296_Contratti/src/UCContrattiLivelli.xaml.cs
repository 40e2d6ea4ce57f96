/*
 * Code-behind for a contract's levels list, bound to the shared ContrattiVVM. Each load reports
 * Height and reloads the levels. Before a double-clicked level opens for editing,
 * ListaLivelliContrattoUnilav is rebuilt from the entries of ListaLivelliUnilav that belong to the
 * current contract's CodiceUnilav. The minimi, scatti and decorrenze buttons forward to the model.
 */
using Contratti.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using static Libreria.InfoGlobali;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiLivelli.xaml
    /// </summary>
    public partial class UCContrattiLivelli : UserControl
    {
        ContrattiVVM model = null;
        public UCContrattiLivelli()
        {
        }

        public UCContrattiLivelli(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.CaricaLivelli();
   }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiLivelli();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A new collection is assigned on each double click, so entries never pile up from an
            // earlier level. It stays empty when the contract has no CodiceUnilav.
            model.ListaLivelliContrattoUnilav = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            if (!String.IsNullOrEmpty(model.ContrattoCorrente.CodiceUnilav))
            {
                // The pipe keeps prefixes apart: with CodiceUnilav "AB", "AB|01" matches but
                // "ABC|01" does not. Sorting uses the full code.
                string codcont = model.ContrattoCorrente.CodiceUnilav + "|";
                foreach (Libreria.GestioneTabelle.Tabelle z in model.ListaLivelliUnilav.Where(x => x.Codice.StartsWith(codcont)).OrderBy(x => x.Codice))
                {
                    // Replace removes every occurrence of the prefix, so "AB|01" is stored with
                    // Codice "01".
                    model.ListaLivelliContrattoUnilav.Add(new Libreria.GestioneTabelle.Tabelle() { Codice =  z.Codice.Replace(codcont,""), Descrizione = z.Descrizione } );
                }
            }
            model.ModificaLivelli((Contratti.Model.Livelli)listView1.SelectedItem);
        }

        private void btnMinimi_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageMinimi();
        }

        private void btnScatti_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageScatti();
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            model.ChiediDecorrenze();
        }
    }
}
