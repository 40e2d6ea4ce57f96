/*
 * Dialog bound to ArticoliVVM for computing a volume. Only OK copies VolumeCalcolato into the
 * current article's Volume, so closing the window otherwise leaves Volume unchanged.
 */
using Articoli.VVModel;
using Controlli;
namespace Articoli
{
    public partial class WPFArticoliCalcoloVolume : System.Windows.Window
    {
        ArticoliVVM model = null;

        public WPFArticoliCalcoloVolume()
        {
        }

        public WPFArticoliCalcoloVolume(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.ItemCorrente.Volume = model.VolumeCalcolato;
            this.Close();
        }
    }
}
