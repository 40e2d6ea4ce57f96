/*
 * Edits the new article held in model.ItemArticoloNuovo through bindings. Changing the load-type
 * or unload-type combo recomputes the model's swTipoCarico or swTipoScarico flag. Type "P" also
 * zeroes the matching coefficient. Aggiorna saves through model.AggiornaArticolo and closes the
 * dialog only when that call returns true.
 */
using MovimentiMagazzino.Model;
using MovimentiMagazzino.VVModel;
using Microsoft.VisualBasic;
using System.Windows;
using System.Drawing.Imaging;
using System.Net.Http;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for wpfmovimentimagazzinonuovoarticoli.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoNuovoArticoli : Window
    {
        private MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoNuovoArticoli()
        {
        }

        public WPFMovimentiMagazzinoNuovoArticoli(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void cmbtipocarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            
            ctrTipoCarico();
        }

        /// <summary>
        /// For TipoCarico "P", CoefficienteCarico is forced to 0 and swTipoCarico becomes false.
        /// Any other value, null included, sets swTipoCarico true and keeps the coefficient. For
        /// example, "P" gives 0 and false, while "Q" gives true with the coefficient unchanged.
        /// </summary>
        private void ctrTipoCarico()
        {
            // With no article loaded, the flag keeps its previous value.
            if (model.ItemArticoloNuovo != null)
            {
                if (model.ItemArticoloNuovo.TipoCarico == "P")
                {
                    model.ItemArticoloNuovo.CoefficienteCarico = 0;
                    model.swTipoCarico = false;
                }

                else model.swTipoCarico = true;
            }
        }

        private void cmbTipoScarico_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            
            ctrTipoScarico();
        }
        /// <summary>
        /// Same rule for unloading: "P" zeroes CoefficienteScarico and clears swTipoScarico, and
        /// every other value sets swTipoScarico true.
        /// </summary>
        private void ctrTipoScarico()
        {
            if (model.ItemArticoloNuovo != null)
            {
                if (model.ItemArticoloNuovo.TipoScarico == "P")
                {
                    model.ItemArticoloNuovo.CoefficienteScarico = 0;
                    model.swTipoScarico = false;
                }
                else model.swTipoScarico  = true;
            }
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Setting DialogResult to true closes a window opened with ShowDialog; when
            // AggiornaArticolo returns false, the dialog stays open for correction.
            if (model.AggiornaArticolo()) this.DialogResult = true;
        }
    }
}
