/*
 * Code-behind for the producer edit view. On load it sets up the barcode prefix field, and its
 * buttons return to the list or run a merge into the current producer.
 */
using System.Windows;
using System.Windows.Controls;

namespace Produttori
{
    /// <summary>
    /// Logica di interazione per UCProduttoriGestione.xaml
    /// </summary>
    public partial class UCProduttoriGestione : UserControl
    {
        VVModel.ProduttoriVVM model = null;

        public UCProduttoriGestione(VVModel.ProduttoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        public UCProduttoriGestione()
        {
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Gestione colori non abilitata
            if (Libreria.Varie.controlloattivazionemodulo((byte)Libreria.Abilitazione.GestioneColori) != true)
            {
                // Hidden rather than Collapsed, so the row keeps bridator height in the layout.
                txtPrefisso.Visibility = Visibility.Hidden;
                lblPrefisso.Visibility = Visibility.Hidden;
            }

            // The number of integer digits the prefix box accepts comes from the warehouse setting
            // BarCodeEAN13Produttore, which is read again on each load.
            txtPrefisso.CifreIntere = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().BarCodeEAN13Produttore.Value;
            // Puts focus on the code field so that typing can start straight away.
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            // Accorpa opens the modal selection window and merges the chosen producers before it
            // returns. Leaving afterwards reloads the list, so the merged records vanish from it.
            model.Accorpa();
            model.EsciPageGestione();
        }
    }
}
