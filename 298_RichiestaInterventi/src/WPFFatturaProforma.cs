/*
 * Confirmation dialog bound to the shared view model. OK sets DialogResult to true before closing,
 * while Annulla or any other close leaves it unset, so ShowDialog returns false. TipoConferma is
 * never assigned here.
 */
using RichiestaInterventi.VVModel;
using System.Windows;

namespace RichiestaInterventi
{
    /// <summary>
    /// Logica di interazione per WPFFatturaProforma.xaml
    /// </summary>
    public partial class  WPFFatturaProforma : Window
    {
        public string TipoConferma;
        RichiestaInterventiVVM model;

        public WPFFatturaProforma(RichiestaInterventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
