using Libreria;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using DichiarazioneRedditi.VVModel;
using DichiarazioneRedditi.Model;
using ListView = Controlli.ListView;

namespace DichiarazioneRedditi
{
    /// <summary>
    /// Pagina per l'inserimento delle dichiarazioni dei redditi
    /// </summary>
    public partial class UCDichiarazioneRedditi : UserControl
    {
        private DichiarazioneRedditiVVM model = null;

        /// <summary>
        /// Nuovo costruttore
        /// </summary>
        public UCDichiarazioneRedditi()
        {
        }

        /// <summary>
        /// Costruttore da view
        /// </summary>
        /// <param name="model"></param>
        public UCDichiarazioneRedditi(DichiarazioneRedditiVVM model)
        {
            // InitializeComponent must run before the named controls are used; the parameterless
            // constructor skips it, so that instance has no content.
            InitializeComponent();

            //salvo il model in una var privata
            this.model = model;

            //attacco il datacontext
            this.DataContext = model;

            // Gives the view-model a reference back to this control, so it can reach the control
            // directly as well as through bindings.
            model.UCDR = this;
        }

        /// <summary>
        /// Evento load
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        /// <summary>
        /// Chiude la pagina
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The key must match the one the page was opened under, or the page stays open.
            InfoGlobali.ChiudiPagina("DichiarazioneRedditi");
        }

        /// <summary>
        /// Al cambiamento di azienda aggiorna tutto
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cmbAzienda_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // Changing company reloads everything that depends on it through the view-model,
            // which reads the company from the global state.
            if (e.Elemento is GestioneAnagrafica.Model.Aziende azienda) InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
            model.ImpostaAzienda();
        }

        /// <summary>
        /// Evento di cambio dell'esercizio
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            //Se premo shift scappo
            if (Keyboard.Modifiers == ModifierKeys.Shift)
                return;

            //aggiorno
            model.CaricaTabControl("IVA");
        }

        /// <summary>
        /// Operazioni alla selezione dei tab
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void tbcBilancio_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // The handler is wired to the TabControl, but SelectionChanged also bubbles up from
            // the combo boxes and list views inside the tabs; the index check below stops those
            // from reloading data.
            TabControl tab = sender as TabControl;

            //se cambio tabella
            if (tab.SelectedIndex != model.NumeroTabControl)
            {
                // The index is stored before loading so a repeated event for the same tab does
                // nothing.
                model.NumeroTabControl = tab.SelectedIndex;

                // The case numbers follow the TabItem order in the XAML: IVA, 740, 750, 760, STS,
                // Raccordi, Voci. Reordering the tabs means updating these cases.
                switch (tab.SelectedIndex)
                {
                    case 0:
                        model.CaricaTabControl("IVA");
                        break;
                    case 1:
                        model.CaricaTabControl("740");
                        break;
                    case 2:
                        model.CaricaTabControl("750");
                        break;
                    // Tab 760 triggers no load here.
                    case 3:
                        break;
                    case 4:
                        model.CaricaTabControl("STS");
                        break;
                    // The Raccordi tab triggers no load here; bridator data is loaded by bridator own model
                    // combo.
                    case 5:
                        break;
                    case 6:
                        // The Voci tab loads with the key "VOCI", which is not bridator header text.
                        model.CaricaTabControl("VOCI");
                        break;
                }
            }
        }

        #region Passaggio Voci garlalor

        /// <summary>
        /// Passa le voci di garlalor in pco
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnPassaggio_Click(object sender, RoutedEventArgs e)
        {
            model.PassaggioGarlaLor();
        }

        #endregion

        #region Voci

        /// <summary>
        /// Cambia il modello
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaVociModello();
        }

        /// <summary>
        /// Evento di sequenza di click con mouse
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is null when the double click is not on a row, or when it is not a
            // Vociredditi, so a null voice can be passed on.
            model.ModificaVoce((sender as ListView).SelectedItem as Vociredditi);
        }

        /// <summary>
        /// Inserisce una nuova voce
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnNuovaVoci_Click(object sender, RoutedEventArgs e)
        {
            model.NuovaVoce();
        }

        /// <summary>
        /// Aggiorna la voce
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnAggiornaVoci_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaVoce();
        }

        /// <summary>
        /// Cancella una voce
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnCancellaVoci_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaVoce();
        }

        /// <summary>
        /// Ricalcola gli importi
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnClc_Click(object sender, RoutedEventArgs e)
        {
            model.CalcoloRigo();
        }

        /// <summary>
        /// Importo voci da modello a modello
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnImportVoci_Click(object sender, RoutedEventArgs e)
        {
            model.ImportVoci();
        }

        /// <summary>
        /// Duplica i contenenti dell'anno precedente per importarli anche in quello corrente
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnDuplicaAnno_Click(object sender, RoutedEventArgs e)
        {
            model.DuplicaAnno();
        }

        #endregion

        #region Raccordi

        /// <summary>
        /// Cambio il modello per le voci
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void cbxModello_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaVociModelloRaccordo();
        }

        /// <summary>
        /// Richiama la voce
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void lstVociRaccordo_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // This opens a voice from the Raccordi tab's voice list, so a null is passed on when
            // nothing is selected.
            model.ModificaRaccordo((sender as ListView).SelectedItem as Vociredditi);
        }

        /// <summary>
        /// Richiama il raccordo
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void lstRaccordi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A null is passed on when the click is not on a link row.
            model.RichiamoRaccordo((sender as ListView).SelectedItem as Raccordoredditi);
        }

        private void cbxTipoRaccordo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Changing the link type reloads the editor for that type.
            model.RichiamoTipoRaccordo();
        }

        /// <summary>
        /// Inserisce un nuovo raccordo
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnNuovoRaccordo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoRaccordo();
        }

        /// <summary>
        /// Aggiorna il raccordo
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnAggiornaRaccordo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaRaccordo();
        }

        /// <summary>
        /// Cancella il raccordo
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnCancellaRaccordo_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaRaccordo();
        }
        

        #endregion



    }
}
