/*
 * A form for editing ServiziQuoteCorrente from the shared view model. On load it sets the focus
 * and the decorrenza date's editability depending on whether the record is new. It also hides each
 * of the four quota slots whose description in DatiGeneraliHotel is empty.
 */
using Servizi.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Servizi
{        
    public partial class UCServiziQuote : UserControl
    {
        private ServiziVVM model = null;

        public UCServiziQuote()
        {
            InitializeComponent();
        }
        public UCServiziQuote(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Id 0 marks a new record, so the date is entered first. An existing record keeps its
            // date locked and starts at the first quota.
            if (model.ServiziQuoteCorrente.Id == 0)
                txtDataDecorrenza.Focus();
            else
            {
                txtDataDecorrenza.IsEnabled = false;
                txtQuotaReparto01.Focus();
            }

            // Each slot's reparto quota, beverage label and beverage quota are shown only if its
            // description has text. For example, an empty DescrizioneQuota3 hides the third trio.
            // Hidden keeps the layout space, unlike Collapsed.
            if (string.IsNullOrEmpty(model.DatiGeneraliHotel.DescrizioneQuota1))
            {
                txtQuotaReparto01.Visibility = Visibility.Hidden;
                lblQuotaBeverageReparto01.Visibility = Visibility.Hidden;
                txtQuotaBeverageReparto01.Visibility = Visibility.Hidden;
            }
            if (string.IsNullOrEmpty(model.DatiGeneraliHotel.DescrizioneQuota2))
            {
                txtQuotaReparto02.Visibility = Visibility.Hidden;
                lblQuotaBeverageReparto02.Visibility = Visibility.Hidden;
                txtQuotaBeverageReparto02.Visibility = Visibility.Hidden;
            }
            if (string.IsNullOrEmpty(model.DatiGeneraliHotel.DescrizioneQuota3))
            {
                txtQuotaReparto03.Visibility = Visibility.Hidden;
                lblQuotaBeverageReparto03.Visibility = Visibility.Hidden;
                txtQuotaBeverageReparto03.Visibility = Visibility.Hidden;
            }
            if (string.IsNullOrEmpty(model.DatiGeneraliHotel.DescrizioneQuota4))
            {
                txtQuotaReparto04.Visibility = Visibility.Hidden;
                lblQuotaBeverageReparto04.Visibility = Visibility.Hidden;
                txtQuotaBeverageReparto04.Visibility = Visibility.Hidden;
            }
        }
    }
}
