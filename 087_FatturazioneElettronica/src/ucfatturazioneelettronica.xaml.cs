/*
 * Binds the shared FatturazioneElettronicaVVM as DataContext; on load it rebuilds the model's
 * button panel, marks "Gestione" as active and calls RichiamoGestione, while its exit button
 * closes the page registered as "FatturazioneElettronica".
 */
using FatturazioneElettronica.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for UCFatturazioneElettronica.xaml
    /// </summary>
    public partial class UCFatturazioneElettronica : UserControl
    {
        FatturazioneElettronicaVVM model = null;

        public UCFatturazioneElettronica()
        {
        }

        public UCFatturazioneElettronica(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The panel is rebuilt before BottoneAttivo is set, so the mark lands on the finished
            // buttons.
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Gestione";

            model.RichiamoGestione();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
                InfoGlobali.ChiudiPagina("FatturazioneElettronica");
        }
    }
}
