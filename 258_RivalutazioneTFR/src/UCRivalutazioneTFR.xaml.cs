/*
 * Handles the user's edits for the coefficient editor. The constructor puts the save command into
 * the view model and binds to it, and the event handlers drive the edit cycle. Nuovo or a
 * selection in the list places an item in CoefficienteCorrente and sets InModifica; a successful
 * save or a delete goes through the view model and clears both. Calcolo derives the coefficient
 * from the current index and the index of the previous December.
 */
using Controlli.Command;
using Libreria;
using RivalutazioneTFR.DataAccess;
using RivalutazioneTFR.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using RivalutazioneTFR.Model;

namespace RivalutazioneTFR
{
    /// <summary>
    /// Logica di interazione per lo user control
    /// </summary>
    public partial class UCRivalutazioneTFR : UserControl
    {
        private RivalutazioneTFRVVM model = null;
        /// <summary>
        /// Inizializzazione dello user control
        /// </summary>
        public UCRivalutazioneTFR(RivalutazioneTFRVVM model)
        {
            InitializeComponent();
            // The command is created here because bridator action shows message boxes and clears the
            // current item; CanExecute follows the item's validation.
            model.AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => model.AbilitaAggiornaCommand());
            this.model = model;
            this.DataContext = model;

        }

        /// <summary>
        /// Inizializza un nuovo coefficiente
        /// </summary>
        private void Nuovo(object sender, RoutedEventArgs e)
        {
            model.CoefficienteCorrente = new RivalutazioneTFR.Model.RivalutazioneTFR();
            //Imposta i valori di default per la nuova rivalutazione
            model.CoefficienteCorrente.Anno = DateTime.Now.Year;
            if (DateTime.Now.Day > 15)
            {
                model.CoefficienteCorrente.Mese = DateTime.Now.Month - 1;
            }
            else
            {
                // In January the previous month is December of the year before, so both Mese and
                // Anno are changed.
                if (DateTime.Now.Month == 1)
                {
                    model.CoefficienteCorrente.Mese = 12;
                    model.CoefficienteCorrente.Anno = DateTime.Now.Year - 1;
                }
                else
                    model.CoefficienteCorrente.Mese = DateTime.Now.Month - 1;
            }
            model.InModifica = true;
            txtAnno.Focus();
        }

        private void Aggiorna()
        {
            // Only the multiplier form from 1 to 1.2 inclusive is accepted. For example, 1.015
            // passes, but a percentage such as 1.5 or a rate such as 0.015 is rejected before any
            // database call.
            if (model.CoefficienteCorrente.Coefficiente < 1 || model.CoefficienteCorrente.Coefficiente > 1.2m)
            {
                MessageBox.Show("Inserire il coefficiente nella forma montante", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }
            // On failure the item and edit mode are kept so the user can correct the values and
            // retry; on success the view model has already reloaded the list.
            if (!model.AggiornaCoefficiente())
            {
                MessageBox.Show(model.ErroreProvider, InfoGlobali.TitoloMessaggio);
            }
            else
            {
                model.CoefficienteCorrente = null;
                model.InModifica = false;
            }
        }

        /// <summary>
        /// Selezione del coefficiente
        /// </summary>
        private void SelezionaCoefficiente(object sender, MouseButtonEventArgs e)
        {
            // A click with no item selected changes nothing.
            if (lstCoefficienti.SelectedItem == null)
                return;
            model.CoefficienteCorrente = (RivalutazioneTFR.Model.RivalutazioneTFR)((RivalutazioneTFR.Model.RivalutazioneTFR)lstCoefficienti.SelectedItem).Clone();
            model.InModifica = true;
        }

        /// <summary>
        /// Cancellazione di un coefficiente
        /// </summary>
        private void Cancella(object sender, RoutedEventArgs e)
        {
            model.CancellaCoefficiente();
            model.CoefficienteCorrente = null;
            model.InModifica = false;

        }

        /// <summary>
        /// Esce dalla pagina senza aggiornare
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {

            model.Esci();

        }

        private void Calcolo(object sender, RoutedEventArgs e)
        {
            int coefficienteBase = 100;

            // Both indices must be present and at least 100, otherwise the method returns and the
            // coefficient keeps its value.
            if (model.CoefficienteCorrente.Indice == null || model.CoefficienteCorrente.Indice < coefficienteBase)
                return;
            // The base is December of the year before the item's year, taken from the loaded list,
            // not from the database.
            RivalutazioneTFR.Model.RivalutazioneTFR coefUltimoAnno = model.RivalutazioniTFR.FirstOrDefault(x => x.Anno == model.CoefficienteCorrente.Anno - 1 && x.Mese == 12);
            if (coefUltimoAnno == null || coefUltimoAnno.Indice == null || coefUltimoAnno.Indice < coefficienteBase)
                return;
            decimal coefficiente = (model.CoefficienteCorrente.Indice - coefUltimoAnno.Indice) ?? 0;
            // A fall in the index counts as zero, so only the fixed monthly share remains.
            if (coefficiente < 0) coefficiente = 0;

            // Takes the percentage change of the index, then three quarters of it rounded to six
            // decimals, adds 0.125 per month and turns the result into a multiplier. Example:
            // index 105.0 against 100.0 in month 6 gives 5, then 3.75, plus 0.75 makes 4.5, so the
            // coefficient is 1.045.
            coefficiente = (coefficiente * 100) / coefUltimoAnno.Indice.Value;
            coefficiente = Math.Round(coefficiente * 0.75m, 6);
            coefficiente = coefficiente + (model.CoefficienteCorrente.Mese * 0.125m);

            coefficiente = coefficiente / 100;
            coefficiente = coefficiente + 1;
            model.CoefficienteCorrente.Coefficiente = coefficiente;
        }
    }
}
