using System.Windows;

namespace RateiRisconti.VVModel
{
    /// <summary>
    /// Edits the accrual period of the selected journal line (PNRateiRisconti).
    /// </summary>
    public partial class WPFRateiRisconti : Window
    {
        public WPFRateiRisconti(RateiRiscontiVVM model)
        {
            InitializeComponent();
            this.DataContext = model;
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }
    }
}
