using Contratti.VVModel;
using System.Windows;
using System.Windows.Controls;
using static Libreria.InfoGlobali;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiFerieGestione.xaml
    /// </summary>
    public partial class UCContrattiFerieGestione : UserControl
    {
        ContrattiVVM model = null;
        public UCContrattiFerieGestione()
        {
        }

        public UCContrattiFerieGestione(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            // An entry with a non-zero Id already exists, so bridator type is locked. Only a new entry
            // (Id 0) can choose a type.
            if (model.FerieAggiuntiveCorrente.Id != 0) cmbTipo.IsEnabled = false;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageFerieAggiuntiveGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiFerieAggiuntive();
            // After adding, typing starts in the description.
            txtDescrizione.Focus();
        }
    }
}
