using System.Windows;

namespace RateiRisconti.VVModel
{
    /// <summary>
    /// Edits the amount of the selected computed line (RateiRisconti).
    /// </summary>
    public partial class WPFRateiRiscontiImporto : Window
    {
        public WPFRateiRiscontiImporto(RateiRiscontiVVM model)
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
