/*
 * Secondary control bound to the same view model as the main one; its exit and print buttons hand
 * off to EsciPageGestione and StampaSelezione, and unlike UCStampadocumenti it does not register
 * itself on the model.
 */
using System.Windows.Controls;
using System.Windows;
using System.Runtime.CompilerServices;
using Stampadocumenti.VVModel;
using Stampadocumenti.DataAccess;
using Libreria;


namespace Stampadocumenti
{
    /// <summary>
    /// Logica di interazione per UCStampadocumentiGestione.xaml
    /// </summary>
    public partial class UCStampadocumentiGestione : UserControl
    {
        private VVModel.StampadocumentiVVM model = null;
        /// <summary>
        /// Leaves the XAML unloaded and model null; only the constructor taking a model wires the
        /// control up.
        /// </summary>
        public UCStampadocumentiGestione()
        {

        }
        public UCStampadocumentiGestione(VVModel.StampadocumentiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaSelezione();
        }
    }
}
