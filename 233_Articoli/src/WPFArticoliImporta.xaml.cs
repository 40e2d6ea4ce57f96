using Articoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per wPFArticoliImporta.xaml
    /// </summary>
    public partial class WPFArticoliImporta : Window
    {// OGGETTO DEL TIPO MODELVIEW
        /// <summary>
        /// Set only by the constructor that takes the model; the parameterless constructor leaves
        /// it null and skips InitializeComponent.
        /// </summary>
        private ArticoliVVM model = null;

        //
        // CONTRUTTORE DELLA FORM
        //
        public WPFArticoliImporta()
        {
        }


        //
        // COSTRUTTORI
        //
        public WPFArticoliImporta(ArticoliVVM model)
        {
            // INIZIALIZZAZIONE DELLA FORM
            this.InitializeComponent();
            // INIZIALIZZAZIONE DEL MODELVIEW
            this.model = model;
            // ASSOCIAZIONE DEL MODELVIEW ALLA FORM
            this.DataContext = model;

        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus goes to the company combo so the user can type a search straight away.
            cmbAzienda.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Closes without setting DialogResult, so a caller using ShowDialog gets no true
            // result from this button.
            this.Close();
        }

  
    }
}
