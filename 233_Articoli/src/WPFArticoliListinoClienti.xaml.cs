using Articoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per WPFArticoliListinoClienti.xaml
    /// </summary>
    public partial class WPFArticoliListinoClienti : Window
    {
        // OGGETTO DEL TIPO MODELVIEW
        private ArticoliVVM model = null;

        //
        // CONTRUTTORE DELLA FORM
        //
        public WPFArticoliListinoClienti()
        {
        }


        //
        // COSTRUTTORI
        //
        public WPFArticoliListinoClienti(ArticoliVVM model)
        {
            // INIZIALIZZAZIONE DELLA FORM
            this.InitializeComponent();
            // INIZIALIZZAZIONE DEL MODELVIEW
            this.model = model;
            // ASSOCIAZIONE DEL MODELVIEW ALLA FORM
            this.DataContext = model;

        }


        /// <summary>
        /// Only closes the window; this dialog sets no DialogResult and changes nothing itself.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }


    }
}
