/*
 * Shows one hotel reference, bound to the shared CtrHotelVVM, and passes each print, check,
 * valuation and duplicate command straight to a model method. On load, a reference whose Id is 0
 * only gets focus on its name field. Any other reference gets the model's panel built and shown,
 * with its name and dates locked. A double click on the label unlocks those three fields again.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using CtrHotel.Model;
using System.Windows.Input;
using Controlli;
using CtrHotel.VVModel;

namespace CtrHotel
{
    /// <summary>
    /// Logica di interazione per UCCtrHotelRiferimenti.xaml
    /// </summary>
    public partial class UCCtrHotelRiferimenti : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Set only by the constructor that takes a model. Every handler below calls it directly.
        /// </summary>
        private CtrHotelVVM model = null;
        public UCCtrHotelRiferimenti()
        {
            InitializeComponent();
        }

        public UCCtrHotelRiferimenti(CtrHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // An Id of 0 means the reference has no stored key yet, so the name is the first thing
            // to fill in.
            if (model.CtrHotelRiferimentiCorrente.Id == 0)
            {
                txtRiferimento.Focus();
            }
            else
            {
                // The panel is built before its Visibility is set, since Pannello is read right
                // after this call.
                model.CreaPannelloCtrHotelRiferimenti();
                model.Pannello.Visibility = Visibility.Visible;
                // The name and the date range are locked so that the key data of a stored
                // reference is not changed by accident. Label_MouseDoubleClick reverses this.
                txtRiferimento.IsEnabled = false;
                txtDataInizio.IsEnabled = false;
                txtDataFine.IsEnabled = false;
                txtNote.Focus();
            }
            // This runs in both branches. It copies the control's own Height into the model's
            // AltezzaPannello.
            model.AltezzaPannello = this.Height;
        }

        private void StampaSintetica_Click(object sender, RoutedEventArgs e)
        {
            model.StampaSinteticaUtilizzo();
        }

        private void StampaAnalitica_Click(object sender, RoutedEventArgs e)
        {
            model.StampaAnaliticaUtilizzo();
        }

        private void StampaScheda_Click(object sender, RoutedEventArgs e)
        {
            model.StampaScheda();
        }

        private void Label_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // These are the same three fields that Loaded disables for a stored reference.
            txtDataInizio.IsEnabled = true;
            txtDataFine.IsEnabled = true;
            txtRiferimento.IsEnabled = true;
        }

        /// <summary>
        /// Duplicating the reference is bound to a right mouse press on the button, not to bridator
        /// click.
        /// </summary>
        private void Button_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.DuplicaRiferimento();
        }

        private void ControlloPrezzi_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.ControlloPrezzi();
        }

        private void Valorizzazione_Click(object sender, RoutedEventArgs e)
        {
            model.ValorizzazioneContratto();
        }
    }
}
