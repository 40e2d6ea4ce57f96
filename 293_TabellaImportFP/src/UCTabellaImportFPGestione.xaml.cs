/*
 * Edits one import-table row, bound to the same view model as the list. Its buttons save, delete
 * or close through that model, and the model's flags follow the chosen import type.
 */
using System.Windows;
using System.Windows.Controls;
using TabellaImportFP.VVModel;

namespace TabellaImportFP
{
    /// <summary>
    /// Interaction logic for UCTabellaImportFPGestione.xaml
    /// </summary>
    public partial class UCTabellaImportFPGestione : UserControl
    {
        TabellaImportFPVVM model = null;

        public UCTabellaImportFPGestione()
        {
        }

        public UCTabellaImportFPGestione(TabellaImportFPVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // A null or empty Codice means no supplier has been saved on the row yet (Aggiorna
            // assigns it), so focus starts on the supplier combo; otherwise it starts on the
            // description.
            if (string.IsNullOrEmpty(model.ItemCorrente.Codice))
                cmbFornitore.Focus();
            else
                txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Sets swTXT and swFE as opposites for TXT or FE; any other TipoImport leaves both
            // unchanged.
            if (model.ItemCorrente.TipoImport == "TXT")
            {
                model.swTXT = true;
                model.swFE = false;
            }
            else if (model.ItemCorrente.TipoImport == "FE")
            {
                model.swTXT = false;
                model.swFE = true;
            }
        }
    }
}
