/*
 * Code-behind for the quote editing screen, bound to the shared PrenotazioniVVM, which does all
 * computing and saving. The constructor points the embedded customer control at the current
 * quote's client, fills that control's lookup lists and stores itself on the model as
 * UCPreventivi. The screen switches between a calculation grid with Registra and a header grid
 * with Conferma. A new quote (Id 0) opens on calculation and a saved one on the header. Calcola
 * moves to the calculation grid, and Registra moves back to the header, where Conferma saves.
 * Every row edit sets PrezziPreventiviCorrente before calling the model's matching edit method.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.GestioneTabelle;
using Prenotazioni.Model;
using Prenotazioni.VVModel;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniPreventiviGestione.xaml
    /// </summary>
    public partial class UCPrenotazioniPreventiviGestione : UserControl
    {
        private PrenotazioniVVM model = null;

        /// <summary>
        /// Does not call InitializeComponent and leaves model null, so only the constructor that
        /// takes a model gives a working control.
        /// </summary>
        public UCPrenotazioniPreventiviGestione()
        {
        }

        public UCPrenotazioniPreventiviGestione(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            InfoPage.ImpostaDimensioniSchermo(this);
            this.model.UCPreventivi = this;
            this.UCAnagrafica.DataContext = this.model.PreventivoCorrente.AnagraficaCliente;
            this.UCAnagrafica.CmbComuniNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            this.UCAnagrafica.CmbComuniResidenza.ItemsSource = RicercaComuneProvider.ListaComuni;
            this.UCAnagrafica.CmbTipiIndirizzi.ItemsSource = GestoreTabelle.GetTabelle(8, ValoreNullo.Zero);
            this.UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();

            // Subscribed after the DataContext assignment above, so that first assignment does not
            // trigger the handler; only later client changes are copied back.
            this.UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
            this.UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
            // Each grid is hidden here, and the Visible value each one starts with comes from the
            // XAML.
            if (model.PreventivoCorrente.Id == 0)
                GrigliaTestata.Visibility = Visibility.Collapsed;
            else
                GrigliaCalcolo.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Keeps the quote in step with the client chosen in the customer control. It assumes the
        /// new DataContext is a non-null Anagrafica, because the cast and the Id read would
        /// otherwise throw.
        /// </summary>
        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            this.model.PreventivoCorrente.IdAnagrafica = ((GestioneAnagrafica.Model.Anagrafica)this.UCAnagrafica.DataContext).Id;
            this.model.PreventivoCorrente.AnagraficaCliente = (GestioneAnagrafica.Model.Anagrafica)this.UCAnagrafica.DataContext;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e) => InfoPage.CambiaPage<UCPrenotazioniPreventivi>(this.model.ListaUC, this.model);

        private void UserControl_Loaded(object sender, RoutedEventArgs e) => this.txtDataInizio.Focus();

        private void btnCalcola_Click(object sender, RoutedEventArgs e)
        {
            DateTime? preventiviFiltro1 = this.model.DataFinePreventiviFiltro;
            DateTime? preventiviFiltro2 = this.model.DataInizioPreventiviFiltro;
            // Stops when both filter dates are set and the end is not after the start. For
            // example, a start of 10 and an end of 10 returns here with no calculation. If either
            // date is missing, the calculation runs.
            if (preventiviFiltro1.HasValue & preventiviFiltro2.HasValue && preventiviFiltro1.GetValueOrDefault() <= preventiviFiltro2.GetValueOrDefault())
                return;
            Cursor cursor = Mouse.OverrideCursor;
            Mouse.OverrideCursor = Cursors.Wait;
            this.model.CalcolaPreventivi();
            Mouse.OverrideCursor = cursor;
            // The grids change only when calculation is hidden, that is, when coming from the
            // header; a repeat Calcola just recalculates.
            if (this.GrigliaCalcolo.Visibility == Visibility.Collapsed)
            {
                this.GrigliaCalcolo.Visibility = Visibility.Visible;
                this.btnRegistra.Visibility = Visibility.Visible;
                this.GrigliaTestata.Visibility = Visibility.Collapsed;
                this.btnConferma.Visibility = Visibility.Collapsed;
            }
        }

        /// <summary>
        /// Mirrors the data area's scrolling onto the description column (vertical) and the column
        /// headers (horizontal), so labels stay aligned with the cells.
        /// </summary>
        private void scrollColonne_ScrollChanged(object sender, ScrollChangedEventArgs e)
        {
            this.scrollDescrizioni.ScrollToVerticalOffset(e.VerticalOffset);
            this.scrollIntestazioneColonne.ScrollToHorizontalOffset(e.HorizontalOffset);
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (this.listView1.SelectedItem == null)
                return;
            this.model.PrezziPreventiviCorrente = this.listView1.SelectedItem as PrezziPreventivi;
            this.model.ModificaRigoPreventivo();
        }

        private void btnRegistra_Click(object sender, RoutedEventArgs e)
        {
            this.SbloccaConferma();
            this.txtDescrizione.Focus();
        }

        /// <summary>
        /// Public, unlike the event handlers. It sets exactly the opposite visibilities to the
        /// switch in btnCalcola_Click.
        /// </summary>
        public void SbloccaConferma()
        {
            this.GrigliaCalcolo.Visibility = Visibility.Collapsed;
            this.btnRegistra.Visibility = Visibility.Collapsed;
            this.GrigliaTestata.Visibility = Visibility.Visible;
            this.btnConferma.Visibility = Visibility.Visible;
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e) => this.model.RegistraPreventivo();

        /// <summary>
        /// Contacts and history need a saved quote; while Id is 0 the click is ignored.
        /// </summary>
        private void btnContatto_Click(object sender, RoutedEventArgs e)
        {
            if (this.model.PreventivoCorrente.Id == 0)
                return;
            this.model.NuovoContatto();
        }

        private void btnStorico_Click(object sender, RoutedEventArgs e)
        {
            if (this.model.PreventivoCorrente.Id == 0)
                return;
            this.model.StoricoPreventivo();
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (this.listView2.SelectedItem == null)
                return;
            this.model.PrezziPreventiviCorrente = this.listView2.SelectedItem as PrezziPreventivi;
            this.model.ModificaRigoServizi();
        }

        private void listView3_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (this.listView3.SelectedItem == null)
                return;
            this.model.PrezziPreventiviCorrente = this.listView3.SelectedItem as PrezziPreventivi;
            this.model.ModificaRigoRisorse();
        }

        /// <summary>
        /// Adds a new blank row to ListaServizi and then opens it in the same editor that a
        /// double-click on listView2 uses.
        /// </summary>
        private void btnExtra_Click(object sender, RoutedEventArgs e)
        {
            this.model.PrezziPreventiviCorrente = new PrezziPreventivi();
            // Dates are copied only when both are set; otherwise the new extra keeps bridator default
            // dates.
            if (!FunzioniNumeriche.IsNullOrZero<DateTime?>(this.model.DataInizioPreventivi) && !FunzioniNumeriche.IsNullOrZero<DateTime?>(this.model.DataFinePreventivi))
            {
                this.model.PrezziPreventiviCorrente.DataInizio = this.model.DataInizioPreventivi.Value;
                // The end is one day before the quote's end date. For example, a start of 1 June
                // and an end of 4 June give a row ending 3 June. When start equals end, the single
                // day is kept as the end.
                if (this.model.DataFinePreventivi != this.model.DataInizioPreventivi)
                    this.model.PrezziPreventiviCorrente.DataFine = this.model.DataFinePreventivi.Value.AddDays(-1.0);
                else
                    this.model.PrezziPreventiviCorrente.DataFine = this.model.DataFinePreventivi.Value;
            }
            this.model.PreventivoCorrente.ListaServizi.Add(this.model.PrezziPreventiviCorrente);
            this.model.ModificaRigoServizi();
        }

        private void btnRisorse_Click(object sender, RoutedEventArgs e)
        {
            // Resource rows take the quote's own dates unchanged, with no one-day adjustment as
            // for extras, and are added before the editor opens.
            this.model.PrezziPreventiviCorrente = new PrezziPreventivi();
            this.model.PrezziPreventiviCorrente.DataInizio = this.model.PreventivoCorrente.DataInizio;
            this.model.PrezziPreventiviCorrente.DataFine = this.model.PreventivoCorrente.DataFine;
            this.model.PreventivoCorrente.ListaRisorse.Add(this.model.PrezziPreventiviCorrente);
            this.model.ModificaRigoRisorse();
        }

        private void btnEmail_Click(object sender, RoutedEventArgs e) => this.model.EmailPreventivo();

        private void btnPreconto_Click(object sender, RoutedEventArgs e) => this.model.PrecontoPreventivo();
    }
}
