/*
 * Code-behind of the special VAT regimes panel, bound to the shared view model. On load it names
 * the active panel and has the model build it into stackPanel1. It then sets the Precaricato and
 * BeniUSati flags together and focuses the territoriality combo. Any combo selection change
 * afterwards recomputes BeniUSati from the current item's code.
 */
using Codiciiva.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace Codiciiva
{
    public partial class UCCodiciivaRegimiIVA : UserControl
    {
        private CodiciivaVVM model = null;

        public UCCodiciivaRegimiIVA(CodiciivaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        public UCCodiciivaRegimiIVA()
        {
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "Regimi IVA speciali";
            model.CreaPannelloCodiciiva(this.stackPanel1);
            // Outside debug mode, a preloaded item turns both flags off. Any other case turns both
            // on.
            if (!InfoGlobali.ModalitaDebug && model.ItemCorrente.Precaricato != null && model.ItemCorrente.Precaricato == true)
            {
                model.Precaricato = false;
                model.BeniUSati = false;
            }
            else
            {
                model.Precaricato = true;
                model.BeniUSati = true;
            }
            cmbTerritorialita.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The handler can run while model is still null, as with the parameterless constructor
            // or before the constructor assigns it.
            if (model == null) return;
            // Only the code "F" keeps BeniUSati on. Null or any other code, such as "A", turns it
            // off and resets the percentage to 0.
            if ((model.ItemCorrente.BeniUsati == null) || model.ItemCorrente.BeniUsati != "F")
            {
                model.BeniUSati = false;
                model.ItemCorrente.PercentualeBeniUsati = 0;
            }
            else
                model.BeniUSati = true;
        }
    }
}
