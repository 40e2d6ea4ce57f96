/*
 * WPF user control for the utility page, sharing the same ComunicazionePolivalenteVVM as the other
 * pages. The model-taking constructor binds the control and stores it on the model. Each button
 * hands its work to the model: exit, update Clifor, or update PN.
 */
using System.Windows;
using System.Windows.Controls;
using ComunicazionePolivalente.VVModel;

namespace ComunicazionePolivalente
{
    /// <summary>
    /// Logica di interazione per UCComunicazionePolivalenteUtilita.xaml
    /// </summary>
    public partial class UCComunicazionePolivalenteUtilita : System.Windows.Controls.UserControl
    {
        ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteUtilita()
        {
        }

        public UCComunicazionePolivalenteUtilita(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Stored as UCCPUT so the model holds a reference to this page.
            model.UCCPUT = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageUtilita();
        }

        private void btnAggClifor_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaClifor();
        }

        private void btnAggPn_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaPN();
        }
    }
}
