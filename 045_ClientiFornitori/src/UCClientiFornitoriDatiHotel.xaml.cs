/*
 * Code-behind for a panel bound to the shared ClientiFornitoriVVM, which also gets a reference
 * back to the panel through UCDH. The constructor narrows the cancellation-policy list. The Jet2
 * checkbox handlers keep the Jet2 controls in step with the current item's flag.
 */
using ClientiFornitori.Model;
using ClientiFornitori.VVModel;
using Controlli;
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;

namespace ClientiFornitori
{
    /// <summary>
    /// Logica di interazione per UCClientiFornitoriDatiHotel.xaml
    /// </summary>
    public partial class UCClientiFornitoriDatiHotel : UserControl
    {
        private ClientiFornitoriVVM? model = null;
        public UCClientiFornitoriDatiHotel()
        {
        }

        public UCClientiFornitoriDatiHotel(ClientiFornitoriVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            model.UCDH = this;
            // Keeps policies whose swObsoleto is null or false, plus the obsolete policy already
            // assigned to the current item so its selection still shows; for example an obsolete
            // policy with Id 7 stays only when IdCancellationPolicy is 7.
            model.ListaTipiPolitiche = new ObservableCollection<Cancellationpolicy>(model.ListaTipiPoliticheCompleta.Where(x => x.swObsoleto == null || x.swObsoleto == false || (model.ItemCorrente.IdCancellationPolicy != null && x.Id == model.ItemCorrente.IdCancellationPolicy)));
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            cmbTipocliente.Focus();
            // AbilitaJet2 reads ItemCorrente, so it is skipped when there is no current item.
            if (model.ItemCorrente != null)
                AbilitaJet2();
        }

        /// <summary>
        /// The Jet2 type combo and bridator label are shown only when the Jet2 flag is true; null or
        /// false collapses them.
        /// </summary>
        private void AbilitaJet2()
        {
            if (model.ItemCorrente.htlswInvoiceJet2 == true)
            {
                cmbJet2.Visibility = Visibility.Visible;
                lblJet2.Visibility = Visibility.Visible;
            }
            else
            {
                cmbJet2.Visibility = Visibility.Collapsed;
                lblJet2.Visibility = Visibility.Collapsed;
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cbJet2_Checked(object sender, RoutedEventArgs e)
        {
            AbilitaJet2();
        }

        private void cbJet2_Unchecked(object sender, RoutedEventArgs e)
        {
            // Unchecking clears the stored Jet2 type before the controls are collapsed, so no
            // hidden value is kept.
            model.ItemCorrente.htlTipoInvoiceJet2 = null; 
            AbilitaJet2();
        }
    }
}
