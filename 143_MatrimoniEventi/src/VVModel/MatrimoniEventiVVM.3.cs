/*
 * Manages the event editing screen: it builds the filter lists and command bindings at
 * construction, keeps the structure and room filter pair consistent, and reacts when the current
 * event's guest counts, prices, discount or channel change. On a count or price change the handler
 * asks for confirmation. It then either edits the matching charge in memory and saves it once
 * after its switch, or creates, saves and reloads a new charge and returns early; every path that
 * saves records a history entry and calls AggiornaSaldi. VaiAEvento must run before such edits,
 * because it loads EventoCorrente and attaches that handler. The remaining methods convert a cash
 * entry into a deposit, reopen an event after a date clash check, and drop a detail line from the
 * current cash entry in memory.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaModelStampe.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using MatrimoniEventi.Model;
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria.Utility;
using Stampe.Profili;
using Libreria.GestioneAziende;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using Microsoft.Win32;
using System.Text;
using System.Windows;
using MatrimoniEventi.DataAccess;
using Stampe.Stampe;
using LibreriaPDF;
using Stampe.DataAccess;
using Servizi.DataAccess;
using Servizi.Model;
using MatrimoniEventi.Stampe;

namespace MatrimoniEventi.VVModel
{
    public partial class MatrimoniEventiVVM : ZENRELORModel
    {
        public ObservableCollection<StrutturaRicettiva> StruttureRicettive
        {
            get { return strutturericettive; }
            set
            {
                strutturericettive = value;
                OnPropertyChanged("StruttureRicettive");
            }
        }
        /// <summary>
        /// Copy of StruttureRicettive that the constructor builds with an extra "TUTTE" entry with
        /// Id 0 at index 0. Filter selectors can then offer an "all" choice while the plain list
        /// stays without it.
        /// </summary>
        public ObservableCollection<StrutturaRicettiva> StruttureRicettiveFiltro
        {
            get { return strutturericettivefiltro; }
            set
            {
                strutturericettivefiltro = value;
                OnPropertyChanged("StruttureRicettiveFiltro");
            }
        }

        public StrutturaRicettiva StrutturaFiltro 
        {
            get
            {
                return strutturafiltro;
            }
            set
            {
                var vecchiostruttura = strutturafiltro;
                strutturafiltro = value;
                // A null structure empties both the room list and the room choice. A structure
                // different from the previous value (compared with !=) reloads its rooms and
                // clears SalaFiltro, so no room of the old structure stays selected. Assigning the
                // same structure again keeps both lists and the room choice as they are.
                if (strutturafiltro == null)
                {
                    Sale = null;
                    SalaFiltro = null;
                }
                else if (vecchiostruttura != strutturafiltro)
                {
                    Sale = provider.GetSale(strutturafiltro.Id);
                    SalaFiltro = null;
                }

                OnPropertyChanged("StrutturaFiltro");
            }
        }

        public ObservableCollection<Sala> Sale
        {
            get { return sale; }
            set
            {
                sale = value;
                OnPropertyChanged("Sale");
            }
        }
        public Sala SalaFiltro
        {
            get { return salafiltro; }
            set
            {
                salafiltro = value;
                OnPropertyChanged("SalaFiltro");
            }
        }

        public ObservableCollection<Canale> Canali
        {
            get { return canali; }
            set
            {
                canali = value;
                OnPropertyChanged("Canali");
            }
        }
        public ObservableCollection<Anagrafica> ListaAnagrafica
        {
            get
            {
                return listaanagrafica;
            }
            set
            {
                listaanagrafica = value;
                OnPropertyChanged("ListaAnagrafica");
            }
        }
        public ObservableCollection<Anagrafica> ListaAnagraficaTutte
        {
            get
            {
                return listaanagraficatutte;
            }
            set
            {
                listaanagraficatutte = value;
            }
        }
        public ObservableCollection<ContiHotel> ListaConti { get; private set; }
        public delegate void ChiediCambioUtente();
        /// <summary>
        /// The event starts with an empty lambda, so raising it works even when nobody has
        /// subscribed.
        /// </summary>
        public event ChiediCambioUtente OnChiediCambioUtente = () => { };
        public bool swPdf
        {
            get
            {
                return swpdf;
            }
            set { swpdf = value; OnPropertyChanged("swPdf"); }
        }
        public string EmailPdf
        {
            get { return emailpdf; }
            set { emailpdf = value; OnPropertyChanged("EmailPdf"); }
        }
        private bool swrichiamoesterno = false;
        public MatrimoniEventiVVM(MatrimoniEventiProvider provider)
        {
            DatiGeneraliHotel = VarieHotel.GetObviTix();

            this.provider = provider;
            // The default range is the current calendar month: the 1st of this month, and for
            // AllaData the 1st of the next month minus one day. For a 30-day month that gives the
            // 1st to the 30th.
            DallaData = new DateTime(DateTime.Now.Year, DateTime.Now.Month, 1);
            AllaData = DallaData.Value.AddMonths(1).AddDays(-1);
            StruttureRicettive = provider.GetStrutture();
            // With no structures the user is told and the page is asked to close, but the
            // constructor itself goes on running the remaining steps.
            if(StruttureRicettive == null || StruttureRicettive.Count == 0)
            {
                MessageBox.Show("Nessuna struttura ricettiva presente in archivio");
                InfoGlobali.ChiudiPagina("MatrimoniEventi");
            }
            swVisibile = provider.swAbilitato();

            // The filter copy is built before the sentinel is inserted, so only
            // StruttureRicettiveFiltro contains the "TUTTE" entry.
            StruttureRicettiveFiltro = new ObservableCollection<StrutturaRicettiva>(strutturericettive);
            StruttureRicettiveFiltro.Insert(0, new StrutturaRicettiva() { Id = 0, Descrizione = "TUTTE" });

            // Goes through the StrutturaFiltro setter, so the first structure's rooms are loaded
            // into Sale and SalaFiltro starts as null.
            StrutturaFiltro = StruttureRicettive.FirstOrDefault();

            Stati = provider.GetStati();
            // "RI" is appended to the provider's states before StatiFiltro copies them, so the
            // filter list holds every state, including Rinviato, plus "TUTTI" at index 0.
            Stati.Add(new Tabelle() { Codice = "RI", Descrizione = "Rinviato" });
            StatiFiltro = new ObservableCollection<Tabelle>(Stati);

            StatiFiltro.Insert(0, new Tabelle() { Id = 0, Descrizione = "TUTTI" });

            TipiEventi = provider.GetTipiEventi();

            TipiEventiFiltro = new ObservableCollection<Tabelle>(TipiEventi);
            TipiEventiFiltro.Insert(0, new Tabelle() { Id = 0, Descrizione = "TUTTI" });

            // The first load uses the full Stati list, not StatiFiltro, together with the current
            // month range, the first structure, no room and the current ReferenteFiltro.
            Eventi = provider.GetEventi(StrutturaFiltro, SalaFiltro, DallaData, AllaData, ReferenteFiltro, Stati, null);
            ListaAnagraficaTutte = GestioneAnagraficaProvider.GetAnagrafiche(false);
            ListaAnagrafica = GestioneAnagraficaProvider.GetAnagrafiche(false);


            // Each command pairs an action with its enable check. RipristinaEventoCommand is
            // always enabled, and NuovaAnnotazioneCommand reuses CanCancellaEvento as its check.
            AggiornaEventoCommand = new Controlli.Command.DelegateCommand(o => AggiornaEvento(), o => CanAggiornaEvento());
            CancellaEventoCommand = new Controlli.Command.DelegateCommand(o => CancellaEvento(), o => CanCancellaEvento());
            RipristinaEventoCommand = new Controlli.Command.DelegateCommand(o => RipristinaEvento(), o => true);
            NuovoAddebitoCommand = new Controlli.Command.DelegateCommand(o => NuovoAddebito(), o => CanNuovoAddebito());
            AggiornaAddebitoCommand = new Controlli.Command.DelegateCommand(o => AggiornaAddebito(), o => CanAggiornaAddebito());
            CancellaAddebitoCommand = new Controlli.Command.DelegateCommand(o => CancellaAddebito(), o => CanCancellaAddebito());
            AggiornaAccontoCommand = new Controlli.Command.DelegateCommand(o => AggiornaAcconto(), o => CanAggiornaAcconto());
            CancellaAccontoCommand = new Controlli.Command.DelegateCommand(o => CancellaAcconto(), o => CanCancellaAcconto());
            RistampaAccontoCommand = new Controlli.Command.DelegateCommand(o => RistampaAcconto(), o => CanRistampaAcconto());
            NuovaAnnotazioneCommand = new Controlli.Command.DelegateCommand(o => NuovaNota(), o => CanCancellaEvento());
            AggiornaAnnotazioneCommand = new Controlli.Command.DelegateCommand(o => AggiornaAnnotazione(), o => CanAggiornaAnnotazione());
            CancellaAnnotazioneCommand = new Controlli.Command.DelegateCommand(o => CancellaAnnotazione(), o => CanCancellaAnnotazione());
            CancellaRigoCommand = new Controlli.Command.DelegateCommand(o => CancellaRigo(), o => CanCancellaRigo());
            NuovoRigoCommand = new Controlli.Command.DelegateCommand(o => NuovoRigo(), o => CanNuovoRigo());
            AggiornaRigoCommand = new Controlli.Command.DelegateCommand(o => AggiornaRigo(), o => CanAggiornaRigo());

            ConvertiInAccontoCommand = new Controlli.Command.DelegateCommand(o => ConvertiInAcconto(), o => CanConvertiInAcconto());

            // Charges, notes and detail editing all start disabled until other code switches them
            // on.
            swAbilitaAddebiti = false;
            swAbilitaNota = false;
            swAbilitaDettaglio = false;

            // The deposit types are a fixed set of six codes built here, not read from the
            // provider.
            ListaTipiAcconto = new ObservableCollection<Tabelle>();
            ListaTipiAcconto.Add(new Tabelle() { Codice = "RF", Descrizione = "RICEVUTA FISCALE" });
            ListaTipiAcconto.Add(new Tabelle() { Codice = "FT", Descrizione = "FATTURA" });
            ListaTipiAcconto.Add(new Tabelle() { Codice = "CP", Descrizione = "CAPARRA" });
            ListaTipiAcconto.Add(new Tabelle() { Codice = "ID", Descrizione = "INCASSO DEPOSITO" });
            ListaTipiAcconto.Add(new Tabelle() { Codice = "DC", Descrizione = "DEPOSITO CAUZIONALE" });
            ListaTipiAcconto.Add(new Tabelle() { Codice = "NC", Descrizione = "NOTA CREDITO" });

            ListaTipiIncasso = this.provider.GetTipiIncasso();
            Canali = provider.GetCanali();

            // Document types come from table number 95 ordered by code, and the "PR" entry is
            // appended at the end of the list.
            ListaTipiDocumento = GestoreTabelle.GetTabelle(95, OrdineTabelle.Codice);
            ListaTipiDocumento.Add(new Tabelle() { Codice = "PR", Descrizione = "PRO FORMA" });

            // Only two meal slots exist, coded "L" and "D".
            TipiOrari = new ObservableCollection<Tabelle>();
            TipiOrari.Add(new Tabelle() { Codice = "L", Descrizione = "Pranzo" });
            TipiOrari.Add(new Tabelle() { Codice = "D", Descrizione = "Cena" });

        }
        /// <summary>
        /// Handler attached in VaiAEvento, with the old count or old value passed in so they can go
        /// into the history entry. It first builds and asks a confirmation question; a No answer
        /// leaves without saving or recording anything.
        /// </summary>
        private void EventoCorrente_OnCambioParametriAddebiti(TipoVariazioneAddebito tipoVariazioneAddebito, int? oldnumero, decimal? oldvalore)
        {
            // The type-specific fragment is appended to this prefix. For the discount, "lo
            // sconto?" has no leading space, giving "Confermi la modifica dello sconto?".
            var sb = new StringBuilder("Confermi la modifica del");
            switch (tipoVariazioneAddebito)
            {
                case TipoVariazioneAddebito.NumeroAdulti:
                    sb.Append(" numero adulti?");
                    break;
                case TipoVariazioneAddebito.NummeroBambini:
                    sb.Append(" numero bambini?");
                    break;
                case TipoVariazioneAddebito.PrezzoAdulti:
                    sb.Append(" prezzo adulti?");
                    break;
                case TipoVariazioneAddebito.PrezzoBambini:
                    sb.Append(" prezzo bambini?");
                    break;
                case TipoVariazioneAddebito.Sconto:
                    sb.Append("lo sconto?");
                    break;
                case TipoVariazioneAddebito.Canale:
                    // For a channel change the provider's nullable answer decides the flow. Null
                    // leaves the handler at once with no prompt, true adds the commercial contact
                    // wording, and false keeps the bare prefix as the question.
                    bool? scambiocontatto = provider.Checkcambiocanale(EventoCorrente.Id, EventoCorrente.IdCanale);
                    if (scambiocontatto.HasValue)
                    {
                        if (scambiocontatto.Value)
                        {
                            sb.Append(" canale anche per il contatto commerciale?");
                        }
                    }
                    else return;
                    break;
            }
            MessageBoxResult msgres = System.Windows.MessageBox.Show(sb.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);

            if (msgres == MessageBoxResult.No) return;

            // Stays null for Sconto and Canale, which is why the shared save after the switch
            // skips those two types.
            Matrimoniaddebiti addebito = null;
            switch (tipoVariazioneAddebito)
            {
                case TipoVariazioneAddebito.NumeroAdulti:
                    // When the adult charge already exists, bridator quantity and price are only
                    // changed in memory here; the save happens in the shared AggiornaAddebito call
                    // after the switch.
                    addebito = getAddebitoAdulti();
                    if (addebito != null)
                    {
                        addebito.Quantita = EventoCorrente.NumeroOspiti ?? 0;
                        addebito.Valore = EventoCorrente.PrezzoAdulti ?? 0;
                        // For count changes the old and new counts go into the third and fifth
                        // NewStorico arguments and the value slots stay null. Price changes below
                        // use the fourth and sixth slots instead.
                        provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, oldnumero, null, EventoCorrente.NumeroOspiti, null); 
                    }
                    else
                    {
                        // With no existing adult charge, one is created only when the hotel data
                        // defines the adult service id. It is dated on the event day, saved,
                        // logged and reloaded into EventoCorrente.Addebiti before the balances are
                        // recomputed.
                        if (DatiGeneraliHotel.IdAddebitoEventoAdulto.HasValue)
                        {
                            addebito = new Matrimoniaddebiti();
                            addebito.IdServizio = DatiGeneraliHotel.IdAddebitoEventoAdulto.Value;
                            addebito.Quantita = EventoCorrente.NumeroOspiti.Value;
                            addebito.DataInizio = eventocorrente.DataEvento;
                            addebito.DataFine = eventocorrente.DataEvento;
                            if (eventocorrente.PrezzoAdulti.HasValue)
                            {
                                addebito.Valore = eventocorrente.PrezzoAdulti.Value;
                            }
                            provider.AggiornaAddebito(addebito, EventoCorrente);
                            provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, oldnumero, null, EventoCorrente.NumeroOspiti, null);

                            EventoCorrente.Addebiti = provider.GetAddebiti(EventoCorrente.Id);
                            AggiornaSaldi();
                        }

                        // Returns in both cases, so the shared save after the switch never runs on
                        // this path. When no service id is configured, nothing is saved at all.
                        return;
                    }
                    break;
                case TipoVariazioneAddebito.NummeroBambini:
                    addebito = getAddebitoBambini();
                    if (addebito != null)
                    {
                        addebito.Quantita = EventoCorrente.NumeroBambini ?? 0;
                        addebito.Valore = EventoCorrente.PrezzoBambini ?? 0;
                        provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, oldnumero, null, EventoCorrente.NumeroBambini, null);
                    }
                    else
                    {
                        // Mirrors the adult branch, using the child service id, NumeroBambini and
                        // PrezzoBambini.
                        if (DatiGeneraliHotel.IdAddebitoEventoBambino.HasValue)
                        {
                            addebito = new Matrimoniaddebiti();
                            addebito.IdServizio = DatiGeneraliHotel.IdAddebitoEventoBambino.Value;
                            addebito.Quantita = EventoCorrente.NumeroBambini.Value;
                            addebito.DataInizio = eventocorrente.DataEvento;
                            addebito.DataFine = eventocorrente.DataEvento;
                            if (eventocorrente.PrezzoBambini.HasValue)
                            {
                                addebito.Valore = eventocorrente.PrezzoBambini.Value;
                            }
                            provider.AggiornaAddebito(addebito, EventoCorrente);
                            provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, oldnumero, null, EventoCorrente.NumeroBambini, null);

                            EventoCorrente.Addebiti = provider.GetAddebiti(EventoCorrente.Id);
                            AggiornaSaldi();
                        }
                        return;
                    }

                    break;
                case TipoVariazioneAddebito.PrezzoAdulti:
                    addebito = getAddebitoAdulti();
                    if (addebito != null)
                    {
                        // A price change on an existing charge updates only Valore; the quantity
                        // is left as stored.
                        addebito.Valore = EventoCorrente.PrezzoAdulti.Value;
                        provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, oldnumero, oldvalore, null, EventoCorrente.PrezzoAdulti);
                    }
                    else
                    {
                        if (DatiGeneraliHotel.IdAddebitoEventoAdulto.HasValue)
                        {
                            addebito = new Matrimoniaddebiti();
                            addebito.IdServizio = DatiGeneraliHotel.IdAddebitoEventoAdulto.Value;
                            addebito.Valore = EventoCorrente.PrezzoAdulti.Value;
                            addebito.DataInizio = eventocorrente.DataEvento;
                            addebito.DataFine = eventocorrente.DataEvento;
                            // A new price charge gets bridator quantity only when the guest count is
                            // set; otherwise Quantita keeps the default of a fresh
                            // Matrimoniaddebiti.
                            if (eventocorrente.NumeroOspiti.HasValue)
                            { 
                                addebito.Quantita = eventocorrente.NumeroOspiti.Value;
                            }
                            provider.AggiornaAddebito(addebito, EventoCorrente);
                            provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, oldnumero, oldvalore, null, EventoCorrente.PrezzoAdulti);

                            EventoCorrente.Addebiti = provider.GetAddebiti(EventoCorrente.Id);
                            AggiornaSaldi();
                        }
                        return;
                    }
                    break;
                case TipoVariazioneAddebito.PrezzoBambini:
                    addebito = getAddebitoBambini();
                    if (addebito != null)
                    {
                        addebito.Valore = EventoCorrente.PrezzoBambini.Value;
                        provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, oldnumero, oldvalore, null, EventoCorrente.PrezzoBambini);
                    }
                    else
                    {
                        if (DatiGeneraliHotel.IdAddebitoEventoBambino.HasValue)
                        {
                            addebito = new Matrimoniaddebiti();
                            addebito.IdServizio = DatiGeneraliHotel.IdAddebitoEventoBambino.Value;
                            addebito.Valore = EventoCorrente.PrezzoBambini.Value;
                            addebito.DataInizio = eventocorrente.DataEvento;
                            addebito.DataFine = eventocorrente.DataEvento;
                            if (eventocorrente.NumeroBambini.HasValue)
                            {
                                addebito.Quantita = eventocorrente.NumeroBambini.Value;
                            }
                            provider.AggiornaAddebito(addebito, EventoCorrente);
                            provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, oldnumero, oldvalore, null, EventoCorrente.PrezzoBambini);


                            EventoCorrente.Addebiti = provider.GetAddebiti(EventoCorrente.Id);
                            AggiornaSaldi();
                        }
                        return;
                    }
                    break;
                case TipoVariazioneAddebito.Sconto:
                    // The discount touches no charge here. It only records the old and new values,
                    // and the balances are recomputed after the switch.
                    provider.NewStorico(tipoVariazioneAddebito, eventocorrente.Id, null, oldvalore,null, EventoCorrente.Sconto);
                    break;
                case TipoVariazioneAddebito.Canale:
                    // Runs only after a confirmed prompt, which means Checkcambiocanale returned a
                    // value.
                    provider.CambiaCanaleContatto(EventoCorrente.Id, EventoCorrente.IdCanale);
                    break;
            }
            
            // Only the count and price branches that found an existing charge reach this save. The
            // branches that created a charge have already returned.
            if (tipoVariazioneAddebito != TipoVariazioneAddebito.Sconto && tipoVariazioneAddebito!= TipoVariazioneAddebito.Canale)
                provider.AggiornaAddebito(addebito, EventoCorrente);
            AggiornaSaldi();
        }
        /// <summary>
        /// Returns null when the hotel defines no adult service id or the event has no charges
        /// list. Otherwise it returns the first charge whose IdServizio equals that id, so any
        /// later duplicates are ignored.
        /// </summary>
        private Matrimoniaddebiti getAddebitoAdulti()
        {
            var idaddebito = DatiGeneraliHotel.IdAddebitoEventoAdulto;
            if (!idaddebito.HasValue) return null;
            if (EventoCorrente.Addebiti == null) return null;
            return EventoCorrente.Addebiti.FirstOrDefault(x => x.IdServizio == idaddebito);
        }
        /// <summary>
        /// Same lookup as getAddebitoAdulti, keyed on the child service id.
        /// </summary>
        private Matrimoniaddebiti getAddebitoBambini()
        {
            var idaddebito = DatiGeneraliHotel.IdAddebitoEventoBambino;
            if (!idaddebito.HasValue) return null;
            if (EventoCorrente.Addebiti == null) return null;
            return EventoCorrente.Addebiti.FirstOrDefault(x => x.IdServizio == idaddebito);
        }

        /// <summary>
        /// Reloads the event from the provider rather than using the passed row, so only bridator Id is
        /// used. ItemAttuale keeps a clone of the loaded state alongside the edited instance.
        /// </summary>
        internal void VaiAEvento(Model.MatrimoniEventi evento)
        {
            EventoCorrente = provider.GetEvento(evento.Id);
            // Every call subscribes on the fresh instance returned by GetEvento, so edits to that
            // instance reach the charge handler above.
            EventoCorrente.OnCambioParametriAddebiti += EventoCorrente_OnCambioParametriAddebiti;
            ItemAttuale = EventoCorrente.Clone() as Model.MatrimoniEventi;
            // An event with a room gets only that room's services; otherwise the provider's
            // general service list is loaded.
            if (EventoCorrente.IdSala.HasValue)
                Servizi = provider.GetServizi(EventoCorrente.IdSala.Value);
            else
                Servizi = provider.GetServizi();


            InfoPage.CambiaPage<UCMatrimoniEventiGestione>(ListaUC, this);

            // Rooms for the event's structure are loaded straight into Sale, bypassing
            // StrutturaFiltro, so the list filters keep their selection.
            Sale = provider.GetSale(EventoCorrente.IdStruttura);
        }

        /// <summary>
        /// Unlike the StrutturaFiltro setter, this replaces Sale without clearing SalaFiltro, and
        /// it expects a non-null structure.
        /// </summary>
        internal void CaricaSale(StrutturaRicettiva nuovastruttura)
        {
            Sale = provider.GetSale(nuovastruttura.Id);
        }

        /// <summary>
        /// Plain flags with no change notification, so bindings see new values only when they read
        /// them again.
        /// </summary>
        internal bool swAbilitaAddebiti { get; set; }
        internal bool swAbilitaNota { get; set; }
        internal bool swAbilitaDettaglio { get; set; }

        private bool CanConvertiInAcconto()
        {

            // Enabled only for a selected cash entry that has already been saved (non-zero Id) and
            // is not already marked as a deposit.
            return CassaCorrente != null && CassaCorrente.Id != 0 && cassacorrente.swAcconto == false;
        }

        private void ConvertiInAcconto()
        {
            // The description carries the event date as two-digit day and month and a four-digit
            // year, for example "Acconto per evento del 05/06/" followed by the year.
            StringBuilder sb = new StringBuilder("Acconto per evento");
            sb.Append(" del " + EventoCorrente.DataEvento.ToString("dd/MM/yyyy"));
            provider.ConvertiInAcconto(cassacorrente.Id, sb.ToString());
            // After the conversion the deposits are reloaded from the provider and the page is
            // shown again so it reflects the new list.
            EventoCorrente.Acconti = provider.GetConti(EventoCorrente.Id);
            InfoPage.CambiaPage<UCMatrimoniEventiGestione>(ListaUC, this);
        }

        public void RipristinaEvento()
        {
            // The provider reports whether the structure is free on the event date. When it is
            // not, it returns the clashing event through the out parameter for the message below.
            if (!provider.CanRipristinaEvento(eventocorrente.Id, eventocorrente.IdStruttura, eventocorrente.DataEvento,
                out Model.MatrimoniEventi evento))
            {
                // The clash message names the date, the structure from the unfiltered list, the
                // clashing event's type description and both contacts, then asks whether to reopen
                // anyway.
                StringBuilder sb = new StringBuilder("In data " + EventoCorrente.DataEvento.ToString() +
                    " la struttura " + StruttureRicettive.First(x => x.Id == eventocorrente.IdStruttura).Descrizione + " è occupato per il ");
                sb.Append(tipieventi.First(x => x.Codice == evento.TipoEvento).Descrizione + " ");
                sb.Append(evento.Referente1 + " " + evento.Referente2 + ". ");
                sb.Append(" Confermi la riapertura dell'evento?");

                var msbr = MessageBox.Show(sb.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (msbr == MessageBoxResult.No) return;
            }

            // Reached when there is no clash or the user confirms; the event is reopened by
            // setting state "CO" and saving it through the provider.
            EventoCorrente.Stato = "CO";
            provider.AggiornaEvento(EventoCorrente);
        }

        private bool CanCancellaRigo()
        {
            // Enabled only while a detail line is selected.
            return DettaglioCorrente != null;
        }
        private void CancellaRigo()
        {
            // Removes the line only from the in-memory list of the current cash entry; no provider
            // call is made here. Clearing the selection then disables the command, and charge
            // editing is switched off.
            CassaCorrente.ListaDettaglio.Remove(DettaglioCorrente);
            DettaglioCorrente = null;
            swAbilitaAddebiti = false;
        }

    }
}
