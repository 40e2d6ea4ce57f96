using System.Windows;
using Presenze.VVModel;

namespace Presenze
{
    /// <summary>
    /// Scelta del dipendente corrente tra quelli del mese, per aggiungerlo alla commessa
    /// </summary>
    public partial class WPFAggiungiDipendente : Window
    {
        public WPFAggiungiDipendente(PresenzeVVM model)
        {
            InitializeComponent();
            DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            if (lstDipendenti.SelectedItem == null)
                return;
            DialogResult = true;
        }
    }
}
