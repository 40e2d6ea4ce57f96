/*
 * Edit view for a stock record. On load it reports its height to the view-model and sets the
 * decimal places of the minimum-stock and reorder-lot boxes from the warehouse quantity setting.
 * It then splits the grid between rows 3 and 4, depending on whether the row for sizes and colours
 * is shown. Exit returns through EsciPageGestione.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Ink;
using System.Windows.Media.Animation;


using Libreria;
using Giacenze.VVModel;

namespace Giacenze
{
    /// <summary>
    /// Interaction logic for UCGiacenzeGestione.xaml
    /// </summary>
    public partial class UCGiacenzeGestione : UserControl
    {
        GiacenzeVVM model = null;
        public UCGiacenzeGestione()
        {
        }

        public UCGiacenzeGestione(GiacenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            TxtScortaMinima.CifreDecimali = (int)model.DGMagazzino.CifreDecimaliQuantita;
            TxtLottoRiordino.CifreDecimali = (int)model.DGMagazzino.CifreDecimaliQuantita;

            // Rows 3 and 4 always add up to 498: they are 0 and 498 when the row is hidden and 111
            // and 387 otherwise. Focus goes to the first input that is visible.
            if (model.swTaglieColori == System.Windows.Visibility.Hidden)
            {
                grid1.RowDefinitions[3].Height = new GridLength(0);
                grid1.RowDefinitions[4].Height = new GridLength(498);
                cboDeposito.Focus();
            }
            else
            {
                grid1.RowDefinitions[3].Height = new GridLength(111);
                grid1.RowDefinitions[4].Height = new GridLength(387);
                cmbTaglia.Focus();
            }
        }
       
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
