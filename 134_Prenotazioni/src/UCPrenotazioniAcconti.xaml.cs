/*
 * Deposits tab of a booking, bound to the same view model as the booking screen. On load it resets
 * the five per-type totals and, when the current booking has a deposit list, sums Importo for the
 * document types RF, FT, CP, ID and DC; deposits of any other type count toward none of them.
 * Adding and editing deposits go to the model, and comparison mode disables the add and voucher
 * buttons.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Prenotazioni.DataAccess;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    public partial class UCPrenotazioniAcconti : UserControl
    {
        /// <summary>
        /// Shares the booking screen's view model; the totals below read the deposits of bridator
        /// current booking.
        /// </summary>
        private PrenotazioniVVM model;

        public UCPrenotazioniAcconti(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The totals are zeroed first, so a booking without a deposit list shows 0 instead of
            // the previous booking's values.
            model.TotaleAccontiRF = 0;
            model.TotaleAccontiFT = 0;
            model.TotaleAccontiCP = 0;
            model.TotaleAccontiID = 0;
            model.TotaleAccontiDC = 0;

            if (model.ItemCorrente.ListaAcconti != null)
            {
                // For deposits RF 100, RF 50 and FT 30, this gives RF 150, FT 30 and 0 for the
                // other three types.
                model.TotaleAccontiRF = model.ItemCorrente.ListaAcconti.Where(x => x.TipoDocumento == "RF").Sum(x => x.Importo);
                model.TotaleAccontiFT = model.ItemCorrente.ListaAcconti.Where(x => x.TipoDocumento == "FT").Sum(x => x.Importo);
                model.TotaleAccontiCP = model.ItemCorrente.ListaAcconti.Where(x => x.TipoDocumento == "CP").Sum(x => x.Importo);
                model.TotaleAccontiID = model.ItemCorrente.ListaAcconti.Where(x => x.TipoDocumento == "ID").Sum(x => x.Importo);
                model.TotaleAccontiDC = model.ItemCorrente.ListaAcconti.Where(x => x.TipoDocumento == "DC").Sum(x => x.Importo);
            }

            if (model.swConfronto)
            {
                btnNuovo.IsEnabled = false;
                btnVoucher.IsEnabled = false;
            }

            // The accounts panel is filled and shown at load, with the same margin change the
            // accounts button applies.
            if (InfoGlobali.LicenzaUso == "1062")
            {
                model.VisualizzazioneConti();
                listView1.Margin = new Thickness(0, 0, 222, 110);
                listViewconti.Visibility = Visibility.Visible;
            }
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiAcconto();
        }

        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                Model.Prenotazioniacconti acconto = listView1.SelectedItem as Model.Prenotazioniacconti;
                // Deposits of type NC are never opened for editing.
                if (acconto.TipoDocumento == "NC") return;
                model.ModificaAcconto(acconto);
            }
        }
        private void btnVoucher_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoVoucherCancellazione();
        }

        private void btnTestiAcconti_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoTestiAcconti();
        }

        private void btnVisualizzazioneConti_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzazioneConti();
            listView1.Margin = new System.Windows.Thickness(0, 0, 222, 110);
            listViewconti.Visibility = Visibility.Visible;
        }
    }
}
