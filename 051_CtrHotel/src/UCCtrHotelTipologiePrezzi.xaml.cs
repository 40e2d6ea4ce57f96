/*
 * Edits the prices for each room type in a season, bound to the shared CtrHotelVVM. A double click
 * on a row puts a clone of it into the editor, enables price editing and focuses the first price
 * field. The list stays unchanged until the change is saved. Duplicating passes straight to the
 * model.
 */
using System.Windows;
using System.Windows.Controls;
using CtrHotel.Model;
using CtrHotel.VVModel;
using Controlli;
using Libreria;


namespace CtrHotel
{
    /// <summary>
    /// Logica di interazione per UCCtrHotelTipologiePrezzi.xaml
    /// </summary>
    public partial class UCCtrHotelTipologiePrezzi : System.Windows.Controls.UserControl
    {
        private CtrHotelVVM model = null;
        public UCCtrHotelTipologiePrezzi()
        {
            InitializeComponent();
        }

        public UCCtrHotelTipologiePrezzi(CtrHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void lvwTipologie_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Ctrhoteltipologieprezzi selectedlvw = lvwTipologie.SelectedItem as Ctrhoteltipologieprezzi;
            if (selectedlvw == null) return;
            model.CtrHotelTipologiePrezziCorrente = selectedlvw.Clone() as Ctrhoteltipologieprezzi;
            model.IsEnabledCtrHotelTipologiePrezziPrezzi = true;
            txtPrezzo1.Focus();
        }

        private void Duplica_Click(object sender, RoutedEventArgs e)
        {
            model.DuplicaPrezziStagione();
        }
        private void TextBlock_MouseRightButtonUp(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A right click only switches type editing on. Nothing in this control switches it off
            // again.
            if (!model.IsEnabledCtrHotelTipologiePrezziTipologie)  model.IsEnabledCtrHotelTipologiePrezziTipologie = true;
        }
    }
}
