/*
 * Document viewer bound to the shared view model, with register, close and attachment buttons that
 * call into the model. The register button is visible only when the model reports an external
 * call. The registration flag is cleared on construction and raised by that button.
 */
using FatturazioneElettronica.Model;
using FatturazioneElettronica.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for UCVisualizzaDocumento.xaml
    /// </summary>
    public partial class UCVisualizzaDocumento : UserControl
    {
        private FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM model;
        /// <summary>
        /// Document id passed to ScaricaAttach; it stays 0 unless the caller assigns it.
        /// </summary>
        public int idfe = 0;

        public UCVisualizzaDocumento() { }
        public UCVisualizzaDocumento(FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            if (model.swRichiamoEsterno) btnRegistra.Visibility = Visibility.Visible;
            else btnRegistra.Visibility = Visibility.Hidden;
            // Cleared on each new viewer, so an earlier registration choice does not carry over.
            model.swRegistraPN = false;
        }
        private void OK_Click(object sender, RoutedEventArgs e)
        {

        }
        /// <summary>
        /// Only raises swRegistraPN; nothing in this class closes the view or acts on the flag.
        /// </summary>
        private void Registra_Click(object sender, RoutedEventArgs e)
        {
            model.swRegistraPN = true;
        }
        private void Chiudi_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiDocumento();
        }
        private void Allegati_Click(object sender, RoutedEventArgs e)
        {
            model.ScaricaAttach(idfe);
        }
    }
}
