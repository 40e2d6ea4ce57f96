/*
 * Code-behind for a booking edit view. The constructor connects the shared PrenotazioniVVM to the
 * XAML: it hands the model the button panel and the frame, and makes it the DataContext. Nearly
 * every handler then reads or writes model.ItemCorrente, or passes the work to a model method. The
 * date, duration and expiry handlers keep DataInizio, DataFine, Durata and Stato consistent as the
 * user leaves each field, and status "EA" counts both the first and the last day. The client combo
 * handler stores the last client shown in IdReferente, so a blacklist warning appears once per
 * change of client. The price-list handler shows the note for the season that matches DataInizio,
 * or clears sale-type links when no list applies.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Prenotazioni.VVModel;
using Prenotazioni.Model;
using System;
using System.Linq;
using Libreria;
using GestioneAnagrafica;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using Varie = Libreria.Varie;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per UCPrenotazioniGestione.xaml
    /// </summary>
    public partial class UCPrenotazioniGestione : UserControl
    {
        public UCPrenotazioniGestione()
        {
        }
        /// <summary>
        /// Id of the client last handled by the client combo handler; the blacklist check runs only
        /// when the selected client's Id differs from it, and then the value is updated.
        /// </summary>
        public Int32 IdReferente { get; set; }
        /// <summary>
        /// Set only by the constructor that takes a view model; the handlers read every booking
        /// value through it.
        /// </summary>
        PrenotazioniVVM model = null;
        public UCPrenotazioniGestione(PrenotazioniVVM model)
        {
            // InitializeComponent must run first so that pannelloBottoni1, FrameGestione and the
            // image controls exist before they are handed to the model or assigned.
            InitializeComponent();
            this.model = model;
            this.model.Pannello = pannelloBottoni1;
            this.model.FrameGestione = FrameGestione;
            DataContext = this.model;
            bmpStorico.Source = Varie.CaricaImmagine("Nuovo.ico");


            // With search type "I", the client combo searches by DescrizioneInterna instead of bridator
            // default member.
            if (InfoGlobali.TipoRicercaAnagrafica == "I")
                cbrClifor.SearchMemberPath = "DescrizioneInterna";

        }

        
        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            
        }

        /// <summary>
        /// Sets the warning icon for the loaded booking and puts the cursor in the start date.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            ImmagineAvviso();
            txtDataInizio.Focus();
        }

        /// <summary>
        /// Picks the warning icon from the current booking: a high-priority icon with the warning
        /// text as its tooltip when Avviso is set, otherwise the new icon with a prompt; a missing
        /// booking counts as no warning.
        /// </summary>
        private void ImmagineAvviso()
        {
            if (model.ItemCorrente!=null && !String.IsNullOrEmpty(model.ItemCorrente.Avviso))
            {
                imgAvviso.Source=Varie.CaricaImmagine("prioritaalta.ico");
                imgAvviso.ToolTip = model.ItemCorrente.Avviso;
            }
            else
            {
                imgAvviso.Source = Varie.CaricaImmagine("Nuovo.ico");
                imgAvviso.ToolTip = "(Impostare un avviso)";
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        /// <summary>
        /// Recomputes Durata from the two dates once both are set: for example, day 10 to day 13
        /// gives 3, but in status "EA" both ends count, which gives 4.
        /// </summary>
        private void txtDataFine_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.ItemCorrente.DataFine != DateTime.MinValue && model.ItemCorrente.DataInizio != DateTime.MinValue)
            {
                model.ItemCorrente.Durata = model.ItemCorrente.DataFine.Subtract(model.ItemCorrente.DataInizio).Days;
                if (model.ItemCorrente.Stato=="EA")
                    model.ItemCorrente.Durata = model.ItemCorrente.DataFine.Subtract(model.ItemCorrente.DataInizio).Days + 1;
            }
        }

        /// <summary>
        /// Works the other way from the end-date handler: with a nonzero Durata and a set start
        /// date it derives DataFine, so start 10 with Durata 3 gives 13, or 12 in status "EA"; a
        /// missing value sends focus to the field the user still has to fill.
        /// </summary>
        private void txtDurata_LostFocus(object sender, RoutedEventArgs e)
        {
            if (model.ItemCorrente.Durata != 0)
            {
                if (model.ItemCorrente.DataInizio != DateTime.MinValue)
                {
                    if (model.ItemCorrente.Stato == "EA")
                        model.ItemCorrente.DataFine = model.ItemCorrente.DataInizio.AddDays(model.ItemCorrente.Durata-1);
                    else
                        model.ItemCorrente.DataFine = model.ItemCorrente.DataInizio.AddDays(model.ItemCorrente.Durata);
                }

                else
                    txtDataInizio.Focus();
            }
            else
                txtDataFine.Focus();
        }

        private void ComboRicerca_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            model.ParametriAgenzia();
        }

        private void btnAddPreparazione_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiNotaPreparazioneCamere();
        }

        /// <summary>
        /// A set expiry date on a confirmed ("CO") booking that does not start on the hotel's
        /// working date moves it to "OP", or to "AC" under licence "665".
        /// </summary>
        private void txtDataScadenza_LostFocus(object sender, RoutedEventArgs e)
        {
            if(model.ItemCorrente.DataScadenza!=null &&
               model.ItemCorrente.DataScadenza != DateTime.MinValue && model.ItemCorrente.Stato=="CO" &&
                model.ItemCorrente.DataInizio != model.DatiGeneraliHotel.DataLavoro)
            {
                model.ItemCorrente.Stato = "OP";
                if (InfoGlobali.LicenzaUso == "665")
                    model.ItemCorrente.Stato = "AC";
            }

            // The user is asked to go back to "CO" only when the booking is "OP" and has no expiry
            // date; every other case returns here.
            if ((model.ItemCorrente.DataScadenza != null &&
                model.ItemCorrente.DataScadenza != DateTime.MinValue) || model.ItemCorrente.Stato != "OP")
                return;
            if (MessageBox.Show("Cambio lo stato in 'Confermata'?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) ==
                MessageBoxResult.Yes)
                model.ItemCorrente.Stato = "CO";
        }

        private void btnRipristino_Click(object sender, RoutedEventArgs e)
        {
            model.RipristinoPrenotazione();
        }

        /// <summary>
        /// Runs before focus leaves a date field and keeps focus there (e.Handled) when the end is
        /// before the start, or when a new booking (Id 0) starts before the hotel's working date;
        /// the start is then reset to the working date.
        /// </summary>
        private void txtData_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            if (model.ItemCorrente.DataInizio != DateTime.MinValue &&
            ((model.ItemCorrente.DataFine != DateTime.MinValue && model.ItemCorrente.DataFine < model.ItemCorrente.DataInizio)
             || (model.ItemCorrente.Id == 0 && model.ItemCorrente.DataInizio < model.DatiGeneraliHotel.DataLavoro)))
            {
				MessageBox.Show("Data non valida", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
				model.ItemCorrente.DataInizio = model.DatiGeneraliHotel.DataLavoro;
                e.Handled = true;
			}
        }

        /// <summary>
        /// Keeps the client parts of the view in step with the selection: when the "Dati
        /// anagrafici" panel is active, its control is re-bound to the new client, and the
        /// blacklist warning fires only when the client Id changes.
        /// </summary>
        private void ComboRicerca_SelectedItemChanged_1(object sender, Controlli.ElementoEventArgs e)
        {
            if (model != null)
            {
                if (model.Pannello != null && model.Pannello.BottoneAttivo == "Dati anagrafici")
                    model.ucana.UCAnagrafica.DataContext = model.ItemCorrente.AnagraficaCliente;
                if (model.ItemCorrente != null && model.ItemCorrente.AnagraficaCliente != null && model.ItemCorrente.AnagraficaCliente.Id != IdReferente)
                {
                    if (model.ItemCorrente.AnagraficaCliente.Livello == "BLACKLIST")
                        MessageBox.Show("ATTENZIONE! Cliente in BL!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                    IdReferente = model.ItemCorrente.AnagraficaCliente.Id;
                }
            }
            // The notes icon is cleared first, so it shows only when the newly selected client has
            // Annotazioni.
            imgNoteAnagrafica.Source = null;
            imgNoteAnagrafica.ToolTip = null;
            if (model.ItemCorrente.AnagraficaCliente != null && !String.IsNullOrEmpty(model.ItemCorrente.AnagraficaCliente.Annotazioni))
            {
                imgNoteAnagrafica.Source = Libreria.Varie.CaricaImmagine("prioritaalta.ico");
                imgNoteAnagrafica.ToolTip = model.ItemCorrente.AnagraficaCliente.Annotazioni;
            }
        }

        /// <summary>
        /// Switches between the historical and the current version of the booking by comparing
        /// references with ItemStorico, and sets the button caption to name the other version.
        /// </summary>
        private void btnConfronta_Click(object sender, RoutedEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            if (model.ItemCorrente == model.ItemStorico)
            {
                model.ItemCorrente = model.ItemAttuale;
                model.DescrizioneBtnConfronto = "Storico";
            }
            else
            {
                model.ItemCorrente = model.ItemStorico;
                model.DescrizioneBtnConfronto = "Corrente";
            }
            // Raises the change notification by hand so that the bindings pick up the swapped
            // item.
            model.OnPropertyChanged("ItemCorrente");
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void cmbListino_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.ItemCorrente == null) return;
            // The tooltip and the note icon are reset first, so a note from a previous list never
            // stays visible.
            model.TooltipListino = null;
            imgNoteListino.Source = null;
            // A price list applies only when the booking has a booking date and the selected list
            // has a nonzero Id; otherwise the sale-type links on the detail rows are cleared
            // below.
            if (!FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.DataPrenotazione) && cmbListino.SelectedItem != null && ((Ctrhotel)cmbListino.SelectedItem).Id != 0)
            {
                var ctrHotel = cmbListino.SelectedItem as Ctrhotel;
                if (ctrHotel != null && ctrHotel.Id != 0)
                {
                    // Takes the first date range, in ListaDate order, that starts on or before
                    // DataInizio; its season Id then selects the first reference whose seasons
                    // include it, and that reference's note becomes the tooltip.
                    var idSt = ctrHotel.ListaDate.FirstOrDefault(x => x.DataInizio <= model.ItemCorrente.DataInizio);
                    if (idSt != null)
                    {
                        Ctrhotelriferimenti rif = null;
                        foreach (var item in ctrHotel.ListaRiferimenti)
                        {
                            if (item.ListaStagioni.FirstOrDefault(x => x.Id == idSt.IdCtrHotelStagioni) != null)
                            {
                                rif = item;
                                break;
                            }
                        }
                        if (rif != null)
                        {
                            if (!String.IsNullOrEmpty(rif.Note))
                            {
                                model.TooltipListino = rif.Note;
                                imgNoteListino.Source = Varie.CaricaImmagine("Nuovo.ico");
                            }
                        }
                    }
                    // Sale types are reloaded for the selected list whether or not a note was
                    // found.
                    model.CaricaTipologieVendita();

                }
            }
            else
            {
                // The user is told only when at least one detail row actually had a link; the
                // current detail row is cleared as well.
                if (model.ItemCorrente.ListaDettaglio != null && model.ItemCorrente.ListaDettaglio.Where(x=>x.IdCtrHotelTipologie!=null).Count() != 0)
                {
                    foreach (var riga in model.ItemCorrente.ListaDettaglio.Where(x => x.IdCtrHotelTipologie != null))
                    {
                        riga.IdCtrHotelTipologie = null;
                    }
                    if (model.DettaglioCorrente != null && model.DettaglioCorrente.IdCtrHotelTipologie != null)
                        model.DettaglioCorrente.IdCtrHotelTipologie = null;
                    MessageBox.Show("Eliminato il riferimento alle tipologie di vendita!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }
        }

        private void btnStorico_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaStorico();
        }

        /// <summary>
        /// A client created here is added to both the contact and client lists, and the combo is
        /// re-bound before the booking takes bridator Id.
        /// </summary>
        private void ComboRicerca_AggiungiClickedEvent(object sender, EventArgs e)
        {
            // Opens the new-client dialog preset with type 2, with the model's channels copied
            // into Tabelle items.
            var nuovaallan = new WPFNuovaAnagrafica();
            nuovaallan.TipoClifor = 2;
            nuovaallan.swClifor = true;
            var listaCanali = new ObservableCollection<Tabelle>();
            Clifor clifor;
            foreach (var item in model.ListaCanali)
                listaCanali.Add(new Tabelle(){ Id = item.Id, Descrizione = item.Descrizione });
            nuovaallan.ImpostaCanali(listaCanali);
            nuovaallan.ShowDialog();
            // Nothing changes unless the dialog is confirmed; the Clifor is built by copying the
            // dialog's properties, and its name field is taken from the contact record.
            if (nuovaallan.DialogResult == true)
            {
                model.ListaAnagrafica.Add(nuovaallan.AnagraficaCorrente);
                clifor = new Clifor();
                GestioneDB.CopiaProprieta(nuovaallan.CliforCorrente, clifor);
                clifor.RagionprineVane = nuovaallan.AnagraficaCorrente.RagionprineVane;
                model.ListaClifor.Add(clifor);
                cbrClifor.ItemsSource = model.ListaClifor;
                model.ItemCorrente.IdClifor = clifor.Id;
            }
        }

        private void btnNonRegistrato_Click(object sender, MouseButtonEventArgs e)
        {
            model.CambiaNR();
        }

        /// <summary>
        /// Refreshes the icon after the model updates the warning, because the icon is set in code
        /// rather than by binding.
        /// </summary>
        private void ImpostaAvviso(object sender, MouseButtonEventArgs e)
        {
            model.ImpostaAvviso();
            ImmagineAvviso();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaScheda();
        }

        /// <summary>
        /// Once the password dialog is confirmed, the status becomes "CK" and the status list is
        /// narrowed to "CK" and "CO", so the combo offers only those two.
        /// </summary>
        private void cambiostatock(object sender, MouseButtonEventArgs e)
        {
            var dialog = new WPFInputPassword("", "O");
            dialog.ShowDialog();
            if (dialog.DialogResult != true)
                return;
            model.ItemCorrente.Stato = "CK";
            model.ListaStato = new ObservableCollection<Tabelle>(model.ListaStatoCompleta.Where(x => x.Codice == model.ItemCorrente.Stato || x.Codice == "CO"));
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            model.ControlloVoucher();
        }

        private void btnAllegati_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneAllegati();
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            model.AccorpaPrenotazione();
        }

        private void btnEmail_Click(object sender, RoutedEventArgs e)
        {
            model.EmailPrenotazione();
        }

        /// <summary>
        /// Uses the same password check before the model assigns a new progressive number.
        /// </summary>
        private void txtProgressivo_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var dialog = new WPFInputPassword("", "O");
            dialog.ShowDialog();
            if (dialog.DialogResult != true)
                return;
            model.ItemCorrente.Progressivo = model.AssegnaProgressivo();
        }

        private void btnNuovoOspite_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoOspite();
        }

        private void btnNotaGovernanteCapo_Click(object sender, RoutedEventArgs e)
        {
            model.ImpostaNotaGovernanteCapo();
        }

        private void TxtDescrizione_LostFocus(object sender, RoutedEventArgs e)
        {
            // The duplicate check runs only under licence "154" and only for a non-empty
            // description.
            if (InfoGlobali.LicenzaUso == "154" && !String.IsNullOrEmpty(model.ItemCorrente.Descrizione))
                model.ControlloDuplicati();
        }
        

        private void TextBoxRicerca_KeyDown(object sender, System.Windows.Input.KeyEventArgs e)
        {
            // F8 in the search box opens the selection of multiple notes.
            if (e.Key == Key.F8)
                model.SelezioneNoteMultiple();
        }

        private void GeneraVoucher(object sender, MouseButtonEventArgs e)
        {
            // Replaces any existing voucher with a newly created one.
            model.ItemCorrente.Voucher = model.creatVoucher();
        }

    }
}
