/*
 * Urgency notice dialog that follows the same answer rule as the plain notice. TipoConferma is P
 * from construction, becomes N only through Annulla, and stays P after OK or a close by any other
 * means.
 */
using RichiestaInterventi.VVModel;
using System.Windows;

namespace RichiestaInterventi
{
    /// <summary>
    /// Logica di interazione per WPFInformativaUrgente.xaml
    /// </summary>
    public partial class  WPFInformativaUrgente : Window
    {
        public string TipoConferma;
        RichiestaInterventiVVM model;

        public WPFInformativaUrgente(RichiestaInterventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            TipoConferma = "P";
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            TipoConferma = "N";
            this.Close();
        }

    }
}
