/*
 * Lets the user choose which records in the shared view model's mergeable list to merge, binding
 * straight to that model. OK just closes and keeps the Selezionato flags the bindings set. Annulla
 * clears every flag first, so the caller sees no selection.
 */
using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per WPFTipologieRisorseAccorpa.xaml
    /// </summary>
    public partial class WPFTipologieRisorseAccorpa : Window
    {
        VVModel.TipologieRisorseVVM model;

        public WPFTipologieRisorseAccorpa(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            foreach (var v in model.ListaTipologierisorseAccorpabili)
                v.Selezionato = false;
            this.Close();
        }

    }
}
