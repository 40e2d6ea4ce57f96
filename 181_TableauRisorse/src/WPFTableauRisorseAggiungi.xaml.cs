/*
 * Dialog for entering the current booking item of the shared view-model, bound as DataContext so
 * edits go straight into model.ItemCorrente. The constructor locks or hides controls based on the
 * current item and room, and Window_Loaded sets meal visibility from the current point's type. OK
 * checks that the item is complete and then asks the model for availability before returning
 * DialogResult true, while Annulla returns false. The registry button lets the user link a
 * registry record to the item.
 */
using System.Windows;
using System.Windows.Controls;
using TableauRisorse.VVModel;
using Libreria;
using Controlli;
using TableauRisorse.DataAccess;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per WPFTableauRisorseAggiungi.xaml
    /// </summary>
    public partial class WPFTableauRisorseAggiungi : Window
    {
        TableauRisorseVVM model;

        public WPFTableauRisorseAggiungi(TableauRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            // A null IdServizi leaves the value field disabled for the whole life of the dialog.
            if (model.ItemCorrente.IdServizi == null) this.txtValore.IsEnabled = false;

            if (model.SalaCorrente.DimensioneVerticaleGriglia.IsNullOrZero())
            {
                this.cbLunch.Visibility = Visibility.Hidden;
                this.cbDinner.Visibility = Visibility.Hidden;
            }
        }

        #region Eventi

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = false;
            this.Close();
        }

        /// <summary>
        /// verifica la congruenza dei dati
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            bool swok = true;
            if (string.IsNullOrWhiteSpace(model.ItemCorrente.Descrizione)) swok = false;
            if (model.ItemCorrente.DataInizio.IsNullOrZero()) swok = false;
            if (model.ItemCorrente.DataFine.IsNullOrZero()) swok = false;
            // Start and end hours must be given together or not at all; a start with no end, or an
            // end with no start, marks the data incomplete.
            if ((model.ItemCorrente.OraInizio.IsNullOrZero()) && (!model.ItemCorrente.OraFine.IsNullOrZero())) swok = false;
            if ((!model.ItemCorrente.OraInizio.IsNullOrZero()) && (model.ItemCorrente.OraFine.IsNullOrZero())) swok = false;
            // For TipoImpegno "O" hours are mandatory, so leaving both empty also fails.
            if (model.PdaCorrente.TipiPuntiAddebiti.TipoImpegno == "O")
                if ((model.ItemCorrente.OraInizio.IsNullOrZero()) && (model.ItemCorrente.OraFine.IsNullOrZero())) swok = false;

            if (swok == false) { MessageBox.Show("Dati incompleti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }

            // Availability is checked only after the completeness checks pass, so
            // ControlloDisponibilita is never called for an incomplete item.
            if (!model.ControlloDisponibilita()) { MessageBox.Show("Non disponibile!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error); return; }

            this.DialogResult = true;
            this.Close();
        }

        private void btnAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            GestioneAnagrafica.WPFRicercaAnagrafica wPFRicercaAnagrafica = new GestioneAnagrafica.WPFRicercaAnagrafica();
            GestioneAnagrafica.Model.Anagrafica a = wPFRicercaAnagrafica.ShowDialog();
            if (a == null) return;

            // An Id of 0 from the search clears the link; otherwise the record is reloaded by Id,
            // and its name fills the description only when the user left it empty.
            if (a.Id == 0) model.ItemCorrente.IdAnagrafica = null;
            else
            {
                Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(a.Id);
                model.ItemCorrente.IdAnagrafica = anag.Id;
                if (string.IsNullOrEmpty(model.ItemCorrente.Descrizione)) model.ItemCorrente.Descrizione = anag.RagionprineVane;
            }
        }
        #endregion

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Only type "T" shows the meal options; every other type hides them.
            if (model.PdaCorrente.TipiPuntiAddebiti.Tipo == "T") model.VisibilitaPasto = Visibility.Visible;
            else model.VisibilitaPasto = Visibility.Hidden;
        }
    }
}
