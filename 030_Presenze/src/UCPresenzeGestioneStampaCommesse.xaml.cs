using System.Windows;
using System.Windows.Controls;
using Presenze.VVModel;

namespace Presenze
{
    /// <summary>
    /// Stampa delle ore delle commesse (per commessa, per dipendente o la quadratura) dalla data
    /// alla data, per una commessa o un dipendente se scelti
    /// </summary>
    public partial class UCPresenzeGestioneStampaCommesse : UserControl
    {
        private readonly PresenzeVVM model;

        public UCPresenzeGestioneStampaCommesse(PresenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaCommesse();
        }
    }
}
