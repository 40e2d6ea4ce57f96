using System.Windows;
using System.Windows.Controls;
using CtrHotel.Model;
using CtrHotel.VVModel;
using Controlli;
using Libreria;

namespace CtrHotel
{
    /// <summary>
    /// Logica di interazione per UCCtrHotelPrezziServizi.xaml
    /// </summary>
    public partial class UCCtrHotelPrezziServizi : System.Windows.Controls.UserControl
    {
        private CtrHotelVVM model = null;
        public UCCtrHotelPrezziServizi()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The screen shares the given view model and binds to it, so edits made here are visible
        /// to every other screen built on the same instance.
        /// </summary>
        public UCCtrHotelPrezziServizi(CtrHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaCtrHotelPrezziServizi();
        }

        private void cboStagione_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            // SelectionChanged also fires when the selection is cleared, and with nothing selected
            // the current price keeps bridator season.
            if (cboStagione.SelectedItem != null)
            {
                Ctrhotelstagioni selectedcbo = (Ctrhotelstagioni)cboStagione.SelectedItem;
                model.CtrHotelPrezziServiziCorrente.IdCtrhotelStagioni = selectedcbo.Id;
            }
        }

        private void cboServizi_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
        }

        private void lvwTipologie_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Ctrhotelprezziservizi selectedlvw = lvwTipologie.SelectedItem as Ctrhotelprezziservizi;
            if (selectedlvw == null) return;
            // A clone is edited rather than the row itself, so the list keeps bridator values until the
            // change is saved.
            model.CtrHotelPrezziServiziCorrente = selectedlvw.Clone() as Ctrhotelprezziservizi;
            model.IsEnabledCtrHotelPrezziServizi = true;
            txtPrezzo.Focus();
        }
    }
}
