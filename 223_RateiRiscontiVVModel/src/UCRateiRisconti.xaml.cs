using System.Windows.Controls;
using System.Windows.Input;

namespace RateiRisconti.VVModel
{
    /// <summary>
    /// Interaction logic for UCRateiRisconti.xaml
    /// </summary>
    public partial class UCRateiRisconti : UserControl
    {
        RateiRiscontiVVM model = null;

        public UCRateiRisconti(RateiRiscontiVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;

            model.UCRR = this;
        }

        private void cmbAzienda_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.AziendaCorrente != null)
                model.ImpostaAzienda();
        }

        private void SceltaAttivita_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.SceltaAttivita();
        }

        /// <summary>
        /// A double click on a journal line edits its accrual period.
        /// </summary>
        private void dgConti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (model.PNRateiRisconti != null)
                model.ModificaTestata();
        }

        /// <summary>
        /// A double click on a computed line edits its amount.
        /// </summary>
        private void dgCalcoli_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (model.RateiRisconti != null)
                model.ModificaImporto();
        }
    }
}
