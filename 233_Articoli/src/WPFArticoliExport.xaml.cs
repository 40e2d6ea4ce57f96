/*
 * Centered dialog that records the chosen direction in model.ExportImport, "E" for export or "I"
 * for import, and closes. Cancel leaves ExportImport as it was and clears the Selezionato flag on
 * every entry of ListaArticoliAccorpabili. Two handlers set or clear all those flags at once.
 */
using System.Windows;
using System.Windows.Controls;
using Articoli.Model;
using Articoli.VVModel;
using LibreriaStampe;
using Controlli;


namespace Articoli
{
    /// <summary>
    /// Logica di interazione per WPFArticoliExport.xaml
    /// </summary>
    public partial class WPFArticoliExport : Window
    {

        ArticoliVVM model = null;
        public WPFArticoliExport(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void Export_Click(object sender, RoutedEventArgs e)
        {
            // The window closes right after, so this value is the only trace of the choice.
            model.ExportImport = "E";
            this.Close();
        }

        private void Import_Click(object sender, RoutedEventArgs e)
        {
            model.ExportImport = "I";
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Unlike the select handlers, this loop does not check for a null list.
            foreach (ArticoliAccorpabili a in model.ListaArticoliAccorpabili)
                a.Selezionato = false;
            this.Close();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // A null list makes both select-all and deselect-all do nothing.
            if (model.ListaArticoliAccorpabili != null)
            {
                foreach (ArticoliAccorpabili a in model.ListaArticoliAccorpabili)
                    a.Selezionato = true;
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ListaArticoliAccorpabili != null)
            {
                foreach (ArticoliAccorpabili a in model.ListaArticoliAccorpabili)
                    a.Selezionato = false;
            }
        }
    }
}
