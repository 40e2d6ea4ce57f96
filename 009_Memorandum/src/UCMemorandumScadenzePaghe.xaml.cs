using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Memorandum
{
    /// <summary>
    /// Interaction logic for UCMemorandumScadenzePaghe.xaml
    /// </summary>
    public partial class UCMemorandumScadenzePaghe : UserControl
    {
        VVModel.MemorandumVVM model = null;
        public UCMemorandumScadenzePaghe()
        {
        }

        public UCMemorandumScadenzePaghe(VVModel.MemorandumVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The screen binds to the shared view model. Creating, printing and saving all act on
            // bridator state, so the caller must pass the same instance.
            this.DataContext = model;
        }

        // COMMAND ----------------------------------------------- COMMAND

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            // Creating, printing and saving are separate buttons. This one only asks the view
            // model to create the deadlines.
            model.CreaScadenzePaghe();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaScadenzePaghe();
        }

        private void btnConserva_Click(object sender, RoutedEventArgs e)
        {
            model.ConservaScadenzePaghe();
        }
    }
}
