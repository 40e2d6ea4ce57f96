/*
 * Connects the three buttons of the control to the view model's check, theoretical quotas and
 * quota check methods. The view model comes in through the constructor and also becomes the data
 * context.
 */
using Libreria;
using SituazioneRatei.VVModel;
using System.Windows;

namespace SituazioneRatei
{
    /// <summary>
    /// Interaction logic for UCSituazioneRatei.xaml
    /// </summary>
    public partial class UCSituazioneRatei 
    {
        SituazioneRateiVVM model = null;

        /// <summary>
        /// This constructor sets neither the model nor the data context.
        /// </summary>
        public UCSituazioneRatei()
        {
            InitializeComponent();
        }
        public UCSituazioneRatei(SituazioneRateiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
          
        }
        /// <summary>
        /// Runs on the UI thread, so the window waits until the CSV export and its message boxes
        /// have finished.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ControlloGenerale();
        }

        private void btnQuoteteoriche_Click(object sender, RoutedEventArgs e)
        {
            model.Quoteteoriche();
        }

        private void btnCheckQuote_Click(object sender, RoutedEventArgs e)
        {
            model.CheckQuoteteoriche();
        }
    }
}
