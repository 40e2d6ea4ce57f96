/*
 * WPF user control for the telematic page, built on the shared ComunicazionePolivalenteVVM. The
 * constructor that takes the model loads the XAML, binds it as DataContext and stores itself on
 * the model. Button handlers pass exit and create straight to the model, and a combo-box change
 * sets the substitution state.
 */
using System.Windows;
using System.Windows.Controls;
using ComunicazionePolivalente.VVModel;

namespace ComunicazionePolivalente
{
    /// <summary>
    /// Logica di interazione per UCComunicazionePolivalenteTelematico.xaml
    /// </summary>
    public partial class UCComunicazionePolivalenteTelematico : System.Windows.Controls.UserControl
    {
        ComunicazionePolivalenteVVM model = null;
        public UCComunicazionePolivalenteTelematico()
        {
        }

        public UCComunicazionePolivalenteTelematico(ComunicazionePolivalenteVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Stores this control on the model as UCCPTE, so the model can reach the page it is
            // shown in.
            model.UCCPTE = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageTelematico();
        }

        private void btnCrea_Click(object sender, RoutedEventArgs e)
        {
            model.CreaTelematico();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        { 
            // If TipoTelematico is "O", substitution is turned off and both protocol fields are
            // cleared. Any other value, null included, turns substitution on and leaves the
            // protocols as they are.
            if (model.TipoTelematico == "O")
            {
                model.swSostituzione = false;
                model.ProtocolloComunicazione = string.Empty;
                model.ProtocolloDocumento = string.Empty;
            }
            else
                model.swSostituzione = true;
        }
    }
}
