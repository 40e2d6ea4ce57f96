/*
 * Code-behind for the non-conforming goods screen. It binds itself to the shared HACCPVVM and its
 * Cra sub-control to model.Cra. It then forwards lot search, load, print and list actions to the
 * model. It keeps no reference to itself on the model.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace HACCP
{
    public partial class UCHACCPMerceNonConforme : UserControl
    {
        HACCP.VVModel.HACCPVVM model = null;
        public UCHACCPMerceNonConforme()
        {
        }
        public UCHACCPMerceNonConforme(HACCP.VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            Cra.DataContext = this.model.Cra;
            // Called right after the DataContext change so the sub-control works from model.Cra.
            Cra.AggiornaDataContext();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("HACCP");
        }

        private void RicercaLotto(object sender, RoutedEventArgs e)
        {
            // When NCLotto is null or empty, LottoAbbattimento is cleared before the search. The
            // search then runs with the "NC" key, which selects the non-conformity variant.
            if (string.IsNullOrEmpty(model.NCLotto)) model.LottoAbbattimento = string.Empty;
            model.RicercaLotto("NC");
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaNonConforme();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaNonConforme();
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoNonConforme();
        }
    }
}
