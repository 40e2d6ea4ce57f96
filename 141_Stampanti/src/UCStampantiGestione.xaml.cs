/*
 * Edit form for one printer that shares the caller's StampantiVVM as DataContext, puts focus on
 * the description field once loaded, and hands the exit action back to the model.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Stampanti.VVModel;


namespace Stampanti
{
    /// <summary>
    /// Interaction logic for UCStampantiGestione.xaml
    /// </summary>
    public partial class UCStampantiGestione : UserControl
    {
        private StampantiVVM model = null;
        /// <summary>
        /// Builds no visual tree and leaves model null; only the overload taking a StampantiVVM
        /// calls InitializeComponent.
        /// </summary>
        public UCStampantiGestione()
        {
        }
        public UCStampantiGestione(StampantiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
