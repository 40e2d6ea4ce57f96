/*
 * WPF user control for Dettagliosx rows: changing the list selection makes that row current in the
 * view model and sets ModificaST, and a separate handler asks the view model to recompute the
 * totals.
 */
using Controlli;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using VVModels;

namespace DichiarazioniAnnuali.Anno2015
{
    public partial class UCQuadroSX : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus
        {
            get
            {
                return tofocus;
            }
        }

        public UCQuadroSX(DichiarazioniAnnualiVVM model)
        {

        }
        public UCQuadroSX()
        {
            InitializeComponent();

        }
        private void ricalcolatotali(object sender, RoutedEventArgs e)
        {
            model.RicalcolaTotaliSX();

        }

        /// <summary>
        /// Fires on any selection change, including deselection, which leaves RigoSXCorrente null
        /// while ModificaST still becomes true.
        /// </summary>
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ListView list = sender as Controlli.ListView;
            model.RigoSXCorrente = list.SelectedItem as Dettagliosx;
            model.ModificaST = true;
        }
    }
}
