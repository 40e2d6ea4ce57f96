/*
 * A section bound to the shared AziendeVVM. On load it reports its height and focuses cboInail,
 * VerificaCCInail recomputes the Inail check code, and the INL26 button asks the model to print.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Aziende.VVModel;
using Controlli;
using Libreria;

namespace Aziende
{
    public partial class UCAziendeDatiGeneraliDP : UserControl
    {
        AziendeVVM model = null;

        #region Costruttori e load

        public UCAziendeDatiGeneraliDP()
        {
            InitializeComponent();
        }

        public UCAziendeDatiGeneraliDP(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void VerificaCCInail(object sender, RoutedEventArgs e)
        {
            // If InailNumero has no value, InailControCodice is left unchanged; otherwise the
            // number's string form goes to Varie.ControlloControCodiceInail and the result is
            // stored.
            if (model.AziendaCorrente.InailNumero.HasValue)
                model.AziendaCorrente.InailControCodice = Varie.ControlloControCodiceInail(model.AziendaCorrente.InailNumero.ToString());
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            cboInail.Focus();
        }

        private void INL26_Click(object sender, RoutedEventArgs e)
        {
            model.StampaINL26();
        }

        #endregion
    }
}
