/*
 * Code-behind for a WPF user control that shows one bill held in a ContoVVM view model, which is
 * also its DataContext. Most handlers relay button clicks, lost-focus events and double-clicks on
 * the incassi, sospesi and acconti lists to the matching model method. They then move focus to the
 * field the user fills next. A few handlers edit the model's CassaCorrente record directly:
 * choosing or creating the intestatario links a Clifor, may switch the sezionale for split
 * payment, copies FE invoice fields and offers to fill the referente. Label_MouseDoubleClick
 * toggles Addebito, and UserControl_Loaded sets the section visibility from it when the control
 * opens.
 */
using Controlli;
using Conto.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using FunzioniDecimal = Libreria.FunzioniNumeriche;

namespace Conto
{
    /// <summary>
    /// Logica di interazione per UCContoDocumento.xaml
    /// </summary>
    public partial class UCContoDocumento : UserControl
    {
        /// <summary>
        /// Variabili locali
        /// </summary>
        VVModel.ContoVVM model = null;

        #region Creazione form e carico menù

        /// <summary>
        /// Crea un nuovo controllo
        /// </summary>
        public UCContoDocumento()
        {
            // This constructor leaves model null, so of the handlers below only the two
            // selection-change ones can run without a model.
            InitializeComponent();
        }

        /// <summary>
        /// Crea un nuovo controllo
        /// </summary>
        public UCContoDocumento(VVModel.ContoVVM model)
        {
            InitializeComponent();
            // The same instance goes into the field and into DataContext, so the handlers and the
            // XAML bindings work on one object.
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Codice richiamato durante l'apertura del controllo
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Icons are loaded by file name when the control loads; the incasso and sospeso
            // toolbars share the same delete and new images.
            this.bmpCancellaIncasso.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
            this.bmpNuovoIncasso.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");

            this.bmpCancellaSospeso.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
            this.bmpNuovoSospeso.Source = Libreria.Varie.CaricaImmagine("Nuovo.ico");

            // The card-deactivation checkbox gets its tooltip only when the model supplies
            // non-empty text.
            if (!string.IsNullOrEmpty(this.model.TestoElencoCarte))
                this.cbDisattivazioneCarte.ToolTip = this.model.TestoElencoCarte;

            // VisibilitaPerConto follows Addebito: only "A" shows the section, and any other
            // value, null included, collapses it. Label_MouseDoubleClick keeps the same pairing
            // when it toggles the value.
            if (this.model.CassaCorrente.Addebito == "A")
                this.model.VisibilitaPerConto = Visibility.Visible;
            else
                this.model.VisibilitaPerConto = Visibility.Collapsed;
        }

        #endregion

        #region Gestione Button

        /// <summary>
        /// Button Uscita
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Payments go to the model before leaving; btnProssimo_Click uses the same order
            // before moving to the next bill.
            this.model.AggiornaPagamenti();
            this.model.EsciPageDocumento();
        }

        /// <summary>
        /// Button nuovo incasso
        /// </summary>
        private void btnNuovoIncasso_Click(object sender, RoutedEventArgs e)
        {
            this.model.NuovoIncasso();
            // Focus moves to the incasso type combo so the new line can be filled at once.
            this.cmbIncasso.Focus();
        }

        /// <summary>
        /// Button cancella incasso
        /// </summary>
        private void btnCancellaIncasso_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaIncasso();
        }

        /// <summary>
        /// Evento di lost focus per controllo incassi
        /// </summary>
        private void Incasso_LostFocus(object sender, RoutedEventArgs e)
        {
            // Shared LostFocus handler for the incasso input fields, so each edit there calls
            // AggiornaIncasso.
            this.model.AggiornaIncasso();
        }

        /// <summary>
        /// Doppio click su incassi per modificare un elemento esistente
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on an empty selection does nothing. Lines whose TipoIncasso Id equals
            // the model's TipoIncassoContanti Id cannot be edited this way. Any other type is
            // loaded through ModificaIncasso, and focus goes to its amount.
            if (this.listView1.SelectedItem != null)
            {
                //Controllo valore in incasso che non sia contanti
                Conto.Model.Cassaincassi lineacorrente = this.listView1.SelectedItem as Conto.Model.Cassaincassi;
                if (lineacorrente.TipoIncasso.Id != this.model.TipoIncassoContanti.Id)
                {
                    this.model.ModificaIncasso(lineacorrente);
                    this.txtImportoIncasso.Focus();
                }
            }
        }

        /// <summary>
        /// Button nuovo sospeso
        /// </summary>
        private void btnNuovoSospeso_Click(object sender, RoutedEventArgs e)
        {
            // Focus moves to the clifor combo of the new sospeso line.
            this.model.NuovoSospeso();
            this.cmbCliforSospeso.Focus();
        }

        /// <summary>
        /// Button cancella sospeso
        /// </summary>
        private void btnCancellaSospeso_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaSospeso();
        }

        /// <summary>
        /// Evento di lost focus su sospesi
        /// </summary>
        private void Sospeso_LostFocus(object sender, RoutedEventArgs e)
        {
            // Shared LostFocus handler for the sospeso fields, calling AggiornaSospeso after each
            // edit.
            this.model.AggiornaSospeso();
        }

        /// <summary>
        /// Doppio click su listbox del sospeso per modificare l'elemento
        /// </summary>
        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (this.listView2.SelectedItem != null)
            {
                // Unlike incassi, any selected sospeso can be opened for editing, with focus then
                // on its amount.
                Partite lineacorrente = this.listView2.SelectedItem as Partite;
                this.model.ModificaSospeso(lineacorrente);
                this.txtImportoSospeso.Focus();
            }
        }

        /// <summary>
        /// Doppio click su listbox per modificare un acconto
        /// </summary>
        private void lvAcconti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With no selected acconto there is nothing to edit.
            if (this.lvAcconti.SelectedItem == null)
                return;

            Cassaacconti lineacorrente = this.lvAcconti.SelectedItem as Cassaacconti;
            this.model.ModificaAcconto(lineacorrente);
            this.txtImportoAcconto.Focus();

        }

        /// <summary>
        /// Aggiorna il totale
        /// </summary>
        private void AggiornaTotale(object sender, RoutedEventArgs e)
        {
            // Handler shared by the controls wired to it in XAML; it only asks the model to
            // recompute the total.
            this.model.AggiornaTotale();
        }

        /// <summary>
        /// Aggiorna l'acconto
        /// </summary>
        private void txtImportoAcconto_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the acconto amount field passes the change to the model through
            // AggiornaAcconto.
            this.model.AggiornaAcconto();
        }

        /// <summary>
        /// Gestione del addebito sui dati di pagamenti
        /// </summary>
        private void btnAddebito_Click(object sender, RoutedEventArgs e)
        {
            // When TipoCalcolo is "Z" this button does nothing; the divide and manual-edit buttons
            // use the same guard.
            if (this.model.CassaCorrente.TipoCalcolo == "Z")
                return;

            this.model.NuovoAddebito();
        }

        /// <summary>
        /// Gestisce la divisione dei pagamenti
        /// </summary>
        private void btnDividi_Click(object sender, RoutedEventArgs e)
        {
            // Same "Z" guard as the charge button before DividiAddebiti runs.
            if (this.model.CassaCorrente.TipoCalcolo == "Z")
                return;

            this.model.DividiAddebiti();
        }

        /// <summary>
        /// Button dell'anteprima del documento
        /// </summary>
        private void btnAnteprima_Click(object sender, RoutedEventArgs e)
        {
            this.model.AnteprimaConto();
        }

        /// <summary>
        /// Stampa del documento
        /// </summary>
        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The first flag passed to StampaDocumento is true only when the sezionale is 9. Every
            // call in this control passes false as the second flag.
            if (this.model.CassaCorrente.Sezionale == 9)
                this.model.StampaDocumento(true, false);
            else
                this.model.StampaDocumento(false, false);
        }

        /// <summary>
        /// Annulla o modifica il conto per correggere gli errori
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            // A right-click prints with the first flag true whatever the sezionale. Outside debug
            // mode the "DATACASSA" password dialog must first close with true; a null or false
            // result aborts.
            if (!InfoGlobali.ModalitaDebug)
            {
                WPFInputPassword finestra = new WPFInputPassword("", "DATACASSA");
                finestra.ShowDialog();
                if (finestra.DialogResult == null || finestra.DialogResult == false)
                    return;
            }

            this.model.StampaDocumento(true, false);
        }

        /// <summary>
        /// Button prossimo conto
        /// </summary>
        private void btnProssimo_Click(object sender, RoutedEventArgs e)
        {
            // Payments are saved first, in the same save-then-move order as btnEsci_Click.
            this.model.AggiornaPagamenti();
            this.model.ProssimoConto();
        }

        /// <summary>
        /// Button di NN Pagato per segnalare in tabella differimenti
        /// </summary>
        private void btnNonPagato_Click(object sender, RoutedEventArgs e)
        {
            this.model.GestioneNonPagato();
        }

        /// <summary>
        /// Modifica manuale del conto
        /// </summary>
        private void btnManipolazione_Click(object sender, MouseButtonEventArgs e)
        {
            // After the "Z" guard a confirmation appears whose default is No; only an explicit Yes
            // reaches Manipolazione.
            if (this.model.CassaCorrente.TipoCalcolo == "Z")
                return;

            if (MessageBox.Show("ATTENZIONE! La modifica del conto serve a gestire particolari situazioni e non modifica la produzione relativa agli addebiti reali! Confermi la modifica?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            this.model.Manipolazione();
        }

        #endregion

        #region Gestione Combo Ricerca

        /// <summary>
        /// Evento di selezione del intestazione per rileverare
        /// </summary>
        private void Intestatario_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            // Runs only with a model and a current bill. A set id fills Intestatario from
            // ListaAnagraficaTutte, or null if the id is not there. If a Clifor has that
            // IdAnagrafica, its Id becomes IdCliente.
            if (this.model != null && this.model.CassaCorrente != null)
            {
                if (this.model.CassaCorrente.IdAnagraficaIntestatario != null)
                {
                    //Setto l'intestatario
                    this.model.CassaCorrente.Intestatario = this.model.ListaAnagraficaTutte.FirstOrDefault(x => x.Id == this.model.CassaCorrente.IdAnagraficaIntestatario);

                    //Se si tratta di un cliente
                    Clifor cliente = this.model.ListaClifor.FirstOrDefault(x => x.IdAnagrafica == this.model.CassaCorrente.IdAnagraficaIntestatario);
                    if (cliente != null)
                    {
                        this.model.CassaCorrente.IdCliente = cliente.Id;

                        // With split payment, the sezionale changes to the hotel's
                        // SezionaleSplitPayment only when that is non-null and non-zero. The total
                        // is recalculated in either case.
                        if (this.model.swSplitPayment())
                        {
                            if (!FunzioniDecimal.IsNullOrZero(this.model.DatiGeneraliHotel.SezionaleSplitPayment))
                                this.model.CassaCorrente.Sezionale = this.model.DatiGeneraliHotel.SezionaleSplitPayment.Value;

                            this.model.AggiornaTotale();
                        }
                    }

                    //Dati per fattura
                    Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(this.model.CassaCorrente.IdAnagraficaIntestatario.Value);
                    if (!string.IsNullOrEmpty(anagrafica.FESezione) && (this.model.CassaCorrente.DatiFeDoc == null || this.model.CassaCorrente.DatiFeDoc.Sezione != anagrafica.FESezione))
                    {
                        if (MessageBox.Show("Inserisco i dati particolari in fattura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        {
                            // DatiFe and DatiFeDoc are created together when DatiFe is missing.
                            if (this.model.CassaCorrente.DatiFe == null)
                            {
                                this.model.CassaCorrente.DatiFe = new Datife();
                                this.model.CassaCorrente.DatiFeDoc = new Datifedocumenti();
                            }

                            // Sezione is always copied. The other fields are copied only when the
                            // anagrafica holds a non-empty string, or a non-zero FEDataDocumento,
                            // so values already on the bill are otherwise kept.
                            this.model.CassaCorrente.DatiFeDoc.Sezione = anagrafica.FESezione;
                            if (!FunzioniDecimal.IsNullOrZero(anagrafica.FEDataDocumento))
                                this.model.CassaCorrente.DatiFeDoc.DataDocumento = anagrafica.FEDataDocumento;
                            if (!string.IsNullOrEmpty(anagrafica.FENumeroDocumento))
                                this.model.CassaCorrente.DatiFeDoc.NumeroDocumento = anagrafica.FENumeroDocumento;
                            if (!string.IsNullOrEmpty(anagrafica.FECodiceCommessaConvenzione))
                                this.model.CassaCorrente.DatiFeDoc.CodiceCommessaConvenzione = anagrafica.FECodiceCommessaConvenzione;
                            if (!string.IsNullOrEmpty(anagrafica.FECodiceCUP))
                                this.model.CassaCorrente.DatiFeDoc.CodiceCUP = anagrafica.FECodiceCUP;
                            if (!string.IsNullOrEmpty(anagrafica.FECodiceCIG))
                                this.model.CassaCorrente.DatiFeDoc.CodiceCIG = anagrafica.FECodiceCIG;
                        }
                    }
                }
                else
                {
                    // Clearing the intestatario also unlinks the client but leaves the referente
                    // and FE data untouched.
                    this.model.CassaCorrente.Intestatario = null;
                    this.model.CassaCorrente.IdCliente = null;
                }

                //Se il referente è vuoto chiedo se vogliono imputarlo anche a lui
                if (this.model.CassaCorrente.Intestatario != null && this.model.CassaCorrente.Referente == null && this.model.DestinatarioIntestazione.Anagrafica != null)
                {
                    if (MessageBox.Show("Inserisco il referente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        this.model.CassaCorrente.Referente = this.model.DestinatarioIntestazione.Anagrafica;
                        this.model.CassaCorrente.IdAnagraficaReferente = this.model.DestinatarioIntestazione.Anagrafica.Id;
                    }
                }
            }
        }

        /// <summary>
        /// Evento di selezione del referente
        /// </summary>
        private void Referente_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            if (this.model != null && this.model.CassaCorrente != null)
            {
                // The referente is looked up in ListaAnagrafica, not in the ListaAnagraficaTutte
                // used for the intestatario. An id absent from that list gives a null Referente.
                if (this.model.CassaCorrente.IdAnagraficaReferente != null)
                    this.model.CassaCorrente.Referente = this.model.ListaAnagrafica.FirstOrDefault(x => x.Id == this.model.CassaCorrente.IdAnagraficaReferente);
                else
                    this.model.CassaCorrente.Referente = null;
            }
        }

        /// <summary>
        /// Nuovo clifor
        /// </summary>
        private void ComboRicerca_AggiungiClickedEvent(object sender, EventArgs e)
        {
            WPFNuovaAnagrafica finestra = new WPFNuovaAnagrafica();
            // This handler passes TipoClifor 2 to the dialog; the edit handler below passes 0.
            finestra.TipoClifor = 2;

            finestra.ShowDialog();
            if (finestra.DialogResult == null || finestra.DialogResult == false)
                return;

            // The new anagrafica is added to the full list and the combo's ItemsSource is
            // reassigned. It then becomes the intestatario by setting both its id and its object
            // on the bill.
            this.model.ListaAnagraficaTutte.Add(finestra.AnagraficaCorrente);
            this.cbrIntestazione.ItemsSource = this.model.ListaAnagraficaTutte;

            this.model.CassaCorrente.IdAnagraficaIntestatario = finestra.AnagraficaCorrente.Id;
            this.model.CassaCorrente.Intestatario = finestra.AnagraficaCorrente;

            if (finestra.swRegistraClifor)
            {
                // Only when the dialog asks to register a clifor: its properties are copied into a
                // fresh Clifor, RagionprineVane is taken from the anagrafica, and the result is
                // added to ListaClifor and linked as IdCliente.
                Clifor cliforNuovo = new Clifor();

                //Inserisco dati anagrafica nuova
                GestioneDB.CopiaProprieta(finestra.CliforCorrente, cliforNuovo);
                cliforNuovo.RagionprineVane = finestra.AnagraficaCorrente.RagionprineVane;
                this.model.ListaClifor.Add(cliforNuovo);
                this.model.CassaCorrente.IdCliente = cliforNuovo.Id;
            }
        }

        /// <summary>
        /// Modifica l'anagrafica
        /// </summary>
        private void ComboRicerca_ModificaClickedEvent(object sender, EventArgs e)
        {
            // Without an intestatario id there is nothing to edit.
            if (!this.model.CassaCorrente.IdAnagraficaIntestatario.HasValue)
                return;

            WPFNuovaAnagrafica finestra = new WPFNuovaAnagrafica(GestioneAnagraficaProvider.GetAnagrafica(this.model.CassaCorrente.IdAnagraficaIntestatario.Value));
            finestra.TipoClifor = 0;

            // The dialog is flagged when the model reports the intestatario as a lodged client.
            // The dialog's result is not read afterwards.
            if (this.model.ControlloClienteAlloggiato(this.model.CassaCorrente.IdAnagraficaIntestatario))
                finestra.swClienteAlloggiato = true;

            finestra.ShowDialog();
        }

        #endregion

        #region Input calcola valuta

        /// <summary>
        /// Metodo che accetta il tasto F3 come input per calcolare la differenza e ripartirla
        /// </summary>
        private void DifferenzaContanti(object sender, KeyEventArgs e)
        {
            // F3 asks for an amount and sets the current incasso value to the model's cash
            // remainder minus that amount. For example, a remainder of 120.00 with 20.00 entered
            // gives 100.00. A null or zero entry leaves the value unchanged.
            if (e.Key == Key.F3)
            {
                InputBox importo = new InputBox("Imposta la somma da sottrarre", Controlli.TipoTexbox.Decimal, 5, 2);
                importo.ShowDialog();
                if (importo == null || FunzioniDecimal.IsNullOrZero(importo.ValoreDecimale))
                    return;

                this.model.CassaIncassiCorrente.Valore = this.model.ResiduoContante() - importo.ValoreDecimale;
            }
        }

        /// <summary>
        /// Gestione del datafe del clifor
        /// </summary>
        private void btnDatiFe_Click(object sender, RoutedEventArgs e)
        {
            this.model.GestioneDatiFe();
        }

        /// <summary>
        /// Doppio click per spostammento in conto
        /// </summary>
        private void Label_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Toggles Addebito. Any value other than "A" becomes "A", with swDifferito true, the
            // matching Clifor linked when one exists, and the section shown. An "A" becomes "C",
            // with swDifferito set to null and the section collapsed.
            if (this.model.CassaCorrente.Addebito != "A")
            {
                this.model.CassaCorrente.Addebito = "A";
                this.model.CassaCorrente.swDifferito = true;

                //Se esiste un clifor lo collego
                if (this.model.ListaClifor.FirstOrDefault(x => x.IdAnagrafica == this.model.CassaCorrente.IdAnagraficaIntestatario) != null)
                    this.model.CassaCorrente.IdCliente = this.model.ListaClifor.FirstOrDefault(x => x.IdAnagrafica == this.model.CassaCorrente.IdAnagraficaIntestatario).Id;

                this.model.VisibilitaPerConto = Visibility.Visible;
            }
            else
            {
                // Switching back does not clear IdCliente, so a client linked on the way in stays
                // on the bill.
                this.model.CassaCorrente.Addebito = "C";
                this.model.CassaCorrente.swDifferito = null;
                this.model.VisibilitaPerConto = Visibility.Collapsed;
            }
        }

        #endregion

    }
}
