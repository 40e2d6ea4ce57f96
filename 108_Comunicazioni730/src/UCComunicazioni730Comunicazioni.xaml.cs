/*
 * Communications screen on the shared view-model: its buttons hand exit, refresh, print and file
 * writing to the model, and a select-all checkbox sets Selezione on each entry of ListaAziende.
 */
using System.Windows;
using System.Windows.Controls;

namespace Comunicazioni730
{
    public partial class UCComunicazioni730Comunicazioni : UserControl
    {
        Comunicazioni730.VVModel.Comunicazioni730VVM model = null;

        public UCComunicazioni730Comunicazioni()
        { }

        /// <summary>
        /// Every handler below uses model, so they rely on this constructor having run rather than
        /// the empty one.
        /// </summary>
        public UCComunicazioni730Comunicazioni(Comunicazioni730.VVModel.Comunicazioni730VVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Performs the same exit call as Esci_Click on the acquisition screen.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageComunicazioni();
        }

        private void chkSeleziona_Click(object sender, RoutedEventArgs e)
        {
            // Applies the checkbox state to every company; a companies list added later keeps bridator
            // own values.
            foreach (Model.Aziende azienda in model.ListaAziende)
                azienda.Selezione = chkSeleziona.IsChecked.Value;
        }

        private void Aggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void File_Click(object sender, RoutedEventArgs e)
        {
            model.ScriviFile();
        }
    }
}
