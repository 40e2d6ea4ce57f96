/*
 * The ricalcolatotali handler asks the model to recompute the SX totals. Changing the list
 * selection makes the selected Dettagliosx the current SX row and sets ModificaST. Unlike in the
 * ST views, a selection alone sets the flag, with no double-click needed.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.VVModel;
using Int = System.Int32;
using Controlli;

namespace DichiarazioniAnnuali.Anno2014
{
    /// <summary>
    /// Logica di interazione per UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {
        public DichiarazioniAnnualiVVM model { get; set; }

        public Controlli.TextBox ToFocus { get { return tofocus; } }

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
        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            Controlli.ListView item = (sender as Controlli.ListView);
            // Clearing the selection stores null here, yet ModificaST is still set to true.
            model.RigoSXCorrente = (item).SelectedItem as Dettagliosx;
            model.ModificaST = true;
        }
    }
}
