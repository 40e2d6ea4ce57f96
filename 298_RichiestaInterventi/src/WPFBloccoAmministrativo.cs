/*
 * Dialog window bound to the shared view model for display. OK and Annulla both only close it;
 * neither sets DialogResult nor the public TipoConferma field.
 */
using RichiestaInterventi.VVModel;
using System.Windows;

namespace RichiestaInterventi
{
    /// <summary>
    /// Logica di interazione per WPFBloccoAmministrativo.xaml
    /// </summary>
    public partial class  WPFBloccoAmministrativo : Window
    {
        public string TipoConferma;
        RichiestaInterventiVVM model;

        public WPFBloccoAmministrativo(RichiestaInterventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
