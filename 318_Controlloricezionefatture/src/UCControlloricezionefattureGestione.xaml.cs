/*
 * Check view for one note at a time, bound to the same view model as the filter view. Conferma
 * saves the current note, then moves to the next selected one or closes. Esci disposes the
 * navigation commands and returns to the control below it on the stack.
 */
using Controlloricezionefatture.DataAccess;
using Controlloricezionefatture.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Controlloricezionefatture
{
    public partial class UCControlloricezionefattureGestione: UserControl
    {
        ControlloricezionefattureVVM model = null;
        public UCControlloricezionefattureGestione()
        {
        }

        public UCControlloricezionefattureGestione(ControlloricezionefattureVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            model.ConfermaControllo();
        }
    }
}
