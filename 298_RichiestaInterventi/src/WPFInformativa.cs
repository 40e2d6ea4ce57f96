/*
 * Notice dialog bound to the shared view model that reports the user's answer through
 * TipoConferma. The field starts as P and Annulla changes it to N, while OK or any other way of
 * closing keeps P.
 */
using RichiestaInterventi.VVModel;
using System.Windows;

namespace RichiestaInterventi
{
    /// <summary>
    /// Logica di interazione per WPFInformativa.xaml
    /// </summary>
    public partial class  WPFInformativa : Window
    {
        public string TipoConferma;
        RichiestaInterventiVVM model;

        public WPFInformativa(RichiestaInterventiVVM model)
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
