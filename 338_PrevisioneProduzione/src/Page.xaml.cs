using System.Windows;
using System.Windows.Controls;
using PrevisioneProduzione.DataAccess;
using PrevisioneProduzione.VVModel;

namespace PrevisioneProduzione
{
    /// <summary>
    /// The entry page Main opens: the view model's filters and its four prints (the forecast, the
    /// analysis by channel and customer, the customer's turnover and the early booking discounts).
    /// </summary>
    public partial class Page1 : Page
    {
        private readonly PrevisioneProduzioneVVM model;

        public Page1()
        {
            InitializeComponent();
            model = new PrevisioneProduzioneVVM(new PrevisioneProduzioneProvider());
            DataContext = model;
        }

        private void Stampa_Click(object sender, RoutedEventArgs e) => model.Stampa();

        private void Analisi_Click(object sender, RoutedEventArgs e) => model.Analisi();

        private void AnalisiFatturato_Click(object sender, RoutedEventArgs e) => model.AnalisiFatturato();

        private void EarlyBooking_Click(object sender, RoutedEventArgs e) => model.EarlyBooking();
    }
}
