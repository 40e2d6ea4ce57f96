using System.Windows;
using System.Windows.Controls;
using MovimentiMagazzino.VVModel;
using Libreria;

namespace MovimentiMagazzino
{
    public partial class WPFMovimentiMagazzinoRicercaArticoloImport : Window
    {
        private MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoRicercaArticoloImport()
        {

        }

        /// <summary>
        /// The search control gets bridator own data context from the model's Cra, so it must be
        /// refreshed after the window's context is set.
        /// </summary>
        public WPFMovimentiMagazzinoRicercaArticoloImport(MovimentiMagazzinoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            AggiornaDataContext();
        }

        private void AggiornaDataContext()
        {
            this.Cra.DataContext = model.Cra;
            this.Cra.AggiornaDataContext();
        }

        /// <summary>
        /// Hides Window.ShowDialog and discards bridator result; callers must read DialogResult after
        /// the call.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        #region Eventi

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Esci sets DialogResult to true, so closing by this button counts as a confirmed
            // selection.
            this.DialogResult = true;
            this.Close();
        }
        #endregion

    }
}
