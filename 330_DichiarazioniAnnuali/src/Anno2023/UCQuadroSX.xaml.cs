/*
 * Code-behind for a WPF user control that passes user actions to the view model in model: one
 * handler asks it to recompute the SX totals, and another makes the selected list row its current
 * row and sets ModificaST.
 */
using System.Windows;
using System.Windows.Controls;
using System.Text.Json;
using DichiarazioniAnnuali.Model;
using ControlliTelematici;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCQuadroSX.xaml
    /// </summary>
    public partial class UCQuadroSX : UserControl
    {
        /// <summary>
        /// Must be assigned before either handler runs, because both use it directly.
        /// </summary>
        public DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model { get; set; }
        public Controlli.TextBox ToFocus { get { return tofocus; } }
        public UCQuadroSX(DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model) {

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
            Controlli.ListView l = sender as Controlli.ListView;



                // The as cast yields null when nothing is selected or the item is not a
                // Dettagliosx, and that null clears the current row.
                model.RigoSXCorrente = l.SelectedItem as Dettagliosx;

              

            model.ModificaST = true;
        }


    }
}
