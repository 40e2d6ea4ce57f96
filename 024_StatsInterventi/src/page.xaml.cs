/*
 * Builds the provider, the view model and the statistics control in that order, since each needs
 * the one before, and places the control in zenreLorGrid1.
 */
using System.Windows.Controls;
using StatsInterventi.DataAccess;
using StatsInterventi.VVModel;

namespace StatsInterventi
{
    public partial class Page1 : Page
    {
        private StatisticheVVM model = null;

        public Page1()
        {
            InitializeComponent();
            StatisticheProvider provider = new StatisticheProvider();
            model = new StatisticheVVM(provider);
            UCStatisticheVisualizza uc = new UCStatisticheVisualizza(model);
            zenreLorGrid1.Children.Add(uc);
        }
    }
}
