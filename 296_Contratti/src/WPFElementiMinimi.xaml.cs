using Contratti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per WPFElementiMinimi.xaml
    /// </summary>
    public partial class WPFElementiMinimi : Window
    {
        private ContrattiVVM model;
        public WPFElementiMinimi(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// conferma il livello elemento, se non ne è selezionato uno non esce; con l'annullamento viene impostato a 0
        /// </summary>
        private void OK_Click(object sender, RoutedEventArgs e)
        {
            if (model.ElementoId == 0) return;
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Zero is the "nothing chosen" value: OK will not close on it, and Annulla writes it
            // back so callers see cancel.
            model.ElementoId = 0;
            this.Close();
        }
    }
}
