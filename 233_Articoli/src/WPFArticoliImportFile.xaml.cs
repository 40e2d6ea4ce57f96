using Articoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per WPFArticoliImportFile.xaml
    /// </summary>
    public partial class WPFArticoliImportFile : Window
    {
        // OGGETTO DEL TIPO MODELVIEW
        private ArticoliVVM model = null;

        //
        // CONTRUTTORE DELLA FORM
        //
        public WPFArticoliImportFile()
        {
        }


        //
        // COSTRUTTORI
        //
        public WPFArticoliImportFile(ArticoliVVM model)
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
            // Focus starts on the first-row field, the first input of the dialog.
            txtPrimaRiga.Focus();
        }



        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Closes without setting DialogResult; the chosen values stay in the bound model.
            this.Close();
        }



        private void btnFile_Click(object sender, RoutedEventArgs e)
        {
            // File selection is delegated to the model, which owns the chosen path.
            model.SceltaFile();
        }


    }
}
