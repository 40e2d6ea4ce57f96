/*
 * Code-behind for a panel that edits the model's AziendaInailPosizioniCorrente. The same
 * AziendeVVM is kept as a field and set as DataContext, so the bindings and the handlers work on
 * one record.
 */
using System.Windows;
using System.Windows.Controls;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeInailPosizioni.xaml
    /// </summary>
    public partial class UCAziendeInailPosizioni : UserControl
    {
        Aziende.VVModel.AziendeVVM model = null;

        public UCAziendeInailPosizioni()
        {
            InitializeComponent();
        }

        public UCAziendeInailPosizioni(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            this.txtDescrizione.Focus();
        }

        private void VerificaCCInail(object sender, RoutedEventArgs e)
        {
            // With no Numero, ControCodice is left as it is. Otherwise it is replaced by the
            // library result for the number's text.
            if (model.AziendaInailPosizioniCorrente.Numero.HasValue)
                model.AziendaInailPosizioniCorrente.ControCodice = Libreria.Varie.ControlloControCodiceInail(model.AziendaInailPosizioniCorrente.Numero.ToString());
        }
       
        private void Accorpa_Click(object sender, RoutedEventArgs e)
        {
            // A position whose Id is 0 is never passed to AccorpaPosizione.
            if (model.AziendaInailPosizioniCorrente.Id == 0) return;

            model.AccorpaPosizione();
        }
    }
}
