using System;
using System.Windows;
using System.Windows.Controls;
using TerminaliBarCode.VVModel;
using LibreriaModelStampe.Model;


namespace TerminaliBarCode
{
    /// <summary>
    /// Logica di interazione per UCTerminaliBarCodeGestione.xaml
    /// </summary>
    public partial class UCTerminaliBarCodeGestione : UserControl
    {
        TerminaliBarCodeVVM model = null;

        public UCTerminaliBarCodeGestione()
        {

        }

        public UCTerminaliBarCodeGestione(TerminaliBarCodeVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // An empty code means a new terminal; an existing one keeps bridator code locked so only
            // the path can change.
            if (String.IsNullOrEmpty(model.ItemCorrente.Codice))
            {
                txtNomeTerminale.Focus();
            }
            else
            {
                txtNomeTerminale.IsEnabled = false;
                txtPercorsoFile.Focus();
            }
        }

        /// <summary>
        /// Leaving goes through the model so the list is reloaded and the edit commands are
        /// released.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
