/*
 * Drives a cash-register report screen: the constructor loads filter lists from
 * StampaCassaProvider and sets default filters, and the view binds to the properties and then
 * calls Stampa. Stampa checks the dates and sends mode "R" to StampaCorrispettivi and mode "F" to
 * StampaPerAnagrafica. For the other modes it queries the cash data, optionally adds a carry-over
 * and a previous-year comparison, and builds summary rows. It then opens one of several RDLC
 * reports through ElsatixRepo, as a dialog or as a direct print. ChiusuraRC and RapportoRC first
 * call SceltaRegistratore to pick the registers, then send a command to the selected ones.
 */
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel;
using LibreriaHotel.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Main;
using StampaCassa.DataAccess;
using StampaCassa.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using Libreria.EF;
using System.Windows.Input;

namespace StampaCassa.VVModel
{
    /// <summary>
    /// The filter properties raise change notifications through the base class's OnPropertyChanged,
    /// so bound controls refresh when the code assigns them, for example when Stampa replaces a
    /// null TipoStampa.
    /// </summary>
    public class StampaCassaVVM : ZENRELORModel
    {

        #region Parametri filtri
        /// <summary>
        /// Set once in the constructor from VarieHotel.GetObviTix(); its DataLavoro seeds both date
        /// filters and is the date sent with every register command.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }

        /// <summary>
        /// Injected through the constructor and never replaced; every lookup list and every report
        /// query goes through it.
        /// </summary>
        private StampaCassaProvider provider;

        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Stampa and its helpers read StrutturaFiltro.Id and Descrizione without a null check, so
        /// this must hold an entry when printing; Id 0 is the "TUTTE" entry the constructor may
        /// add.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        private ObservableCollection<Strutturericettive> listastrutture;
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        private DateTime alladatafiltro;
        /// <summary>
        /// Upper bound of the report range; Stampa rejects a range whose start is after this value,
        /// but equal dates are accepted as a single day.
        /// </summary>
        public DateTime AllaDataFiltro
        {
            get { return alladatafiltro; }
            set
            {
                alladatafiltro = value;
                OnPropertyChanged("AllaDataFiltro");
            }
        }

        private DateTime dalladatafiltro;
        public DateTime DallaDataFiltro
        {
            get { return dalladatafiltro; }
            set
            {
                dalladatafiltro = value;
                OnPropertyChanged("DallaDataFiltro");
            }
        }

        /// <summary>
        /// Starts as null, because the constructor never sets it, and is passed to the provider as
        /// is; StampaPerAnagrafica prints its ToString(), which is empty for a null value.
        /// </summary>
        private Nullable<int> sezionalefiltro;
        public Nullable<int> SezionaleFiltro
        {
            get { return sezionalefiltro; }
            set
            {
                sezionalefiltro = value;
                OnPropertyChanged("SezionaleFiltro");
            }
        }

        /// <summary>
        /// The constructor defaults it to InfoGlobali.NumeroCassa, or to 1 when that is null; it is
        /// passed to every query and printed in the NumeroCassa parameter.
        /// </summary>
        private Nullable<int> cassafiltro;
        public Nullable<int> CassaFiltro
        {
            get { return cassafiltro; }
            set
            {
                cassafiltro = value;
                OnPropertyChanged("CassaFiltro");
            }
        }

        private ObservableCollection<Tabelle> tipiincassi;
        /// <summary>
        /// Besides feeding the filter, the carry-over step looks up payment-type descriptions here
        /// by Id, so every carried-over type is expected to be present.
        /// </summary>
        public ObservableCollection<Tabelle> TipiIncassi
        {
            get { return tipiincassi; }
            set
            {
                tipiincassi = value;
                OnPropertyChanged("TipiIncassi");
            }
        }

        private Tabelle tipoincassofiltro;
        /// <summary>
        /// Passed unchanged, as a whole Tabelle, to GetDatiCassa and GetRiportiCassa; a null value
        /// is forwarded as null.
        /// </summary>
        public Tabelle TipoIncassoFiltro
        {
            get { return tipoincassofiltro; }
            set
            {
                tipoincassofiltro = value;
                OnPropertyChanged("TipoIncassoFiltro");
            }
        }


        private ObservableCollection<Tabelle> utenti;
        public ObservableCollection<Tabelle> Utenti
        {
            get { return utenti; }
            set
            {
                utenti = value;
                OnPropertyChanged("Utenti");
            }
        }

        private Tabelle utentefiltro;
        /// <summary>
        /// Its Codice becomes the user filter string for queries (an empty string when null), and
        /// its Descrizione fills the "Utente" report parameter.
        /// </summary>
        public Tabelle UtenteFiltro
        {
            get { return utentefiltro; }
            set
            {
                utentefiltro = value;
                OnPropertyChanged("UtenteFiltro");
            }
        }


        private ObservableCollection<Tabelle> tipistampa;
        /// <summary>
        /// Built in the constructor as a fixed list; only the Codice of the chosen entry matters to
        /// Stampa.
        /// </summary>
        public ObservableCollection<Tabelle> TipiStampa
        {
            get { return tipistampa; }
            set
            {
                tipistampa = value;
                OnPropertyChanged("TipiStampa");
            }
        }

        private Tabelle tipostampa;
        /// <summary>
        /// Stays null until the user chooses one; Stampa treats null as "N", except that the "R"
        /// check runs first and needs a non-null value.
        /// </summary>
        public Tabelle TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }

        private ObservableCollection<Causali> causali;
        /// <summary>
        /// Selectable copies of the causali rows; when none is selected, Stampa filters on the
        /// whole collection instead of an empty one.
        /// </summary>
        public ObservableCollection<Causali> Causali
        {
            get { return causali; }
            set
            {
                causali = value;
                OnPropertyChanged("Casuali");
            }
        }

        private ObservableCollection<Anagrafica> intestatari;
        public ObservableCollection<Anagrafica> Intestatari
        {
            get { return intestatari; }
            set
            {
                intestatari = value;
                OnPropertyChanged("Intestatari");
            }
        }

        private Anagrafica intestatario1;
        /// <summary>
        /// Intestatario1 and Intestatario2 go only to GetDatiCassa, in that order, for both the
        /// current and the previous-year query.
        /// </summary>
        public Anagrafica Intestatario1
        {
            get { return intestatario1; }
            set
            {
                intestatario1 = value;
                OnPropertyChanged("Intestatario1");
            }
        }

        private Anagrafica intestatario2;
        public Anagrafica Intestatario2
        {
            get { return intestatario2; }
            set
            {
                intestatario2 = value; OnPropertyChanged("Intestatario2");
            }
        }

        private bool swriportocassa;
        /// <summary>
        /// When true, Stampa adds a "Riporto precedente" summary row and folds the carried-over
        /// amounts into riporto, except in mode "A".
        /// </summary>
        public bool swRiportoCassa
        {
            get { return swriportocassa; }
            set { swriportocassa = value; OnPropertyChanged("swRiportoCassa"); }
        }

        private ObservableCollection<Stampantiruoli> listaregistratoricassa;
        /// <summary>
        /// Reloaded by SceltaRegistratore on every close or report command; the swSelezione flag of
        /// an entry decides whether it receives the command.
        /// </summary>
        public ObservableCollection<Stampantiruoli> ListaRegistratoriCassa
        {
            get { return listaregistratoricassa; }
            set
            {
                listaregistratoricassa = value;
                OnPropertyChanged("ListaRegistratoriCassa");
            }
        }

        #endregion

        /// <summary>
        /// Sets up every filter list and default from the provider and the global session values,
        /// so the view has selectable data as soon as it binds.
        /// </summary>
        public StampaCassaVVM(StampaCassaProvider provider)
        {
            this.provider = provider;

            DatiGeneraliHotel = VarieHotel.GetObviTix();
            AllaDataFiltro = DatiGeneraliHotel.DataLavoro;
            DallaDataFiltro = DatiGeneraliHotel.DataLavoro;

           
            // Index 0 is read right after loading, so at least one structure has to come back from
            // CaricaStrutture.
            ListaStrutture = this.provider.CaricaStrutture();
            // "TUTTE" is offered only when there is a choice to make, and it is appended at the
            // end so index 0 stays a real structure; with two structures the list holds three
            // entries.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive() { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = ListaStrutture[0];
            // The default moves to the session's current structure when
            // FunzioniNumeriche.IsNullOrZero does not flag its Id and that Id is present in the
            // list; otherwise the first entry stays selected.
            if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.IdStrutturaRicettivaCorrente) && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                StrutturaFiltro = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            
           
            TipiIncassi = provider.GetTipiIncassi();
            CassaFiltro = (InfoGlobali.NumeroCassa == null ? 1 : InfoGlobali.NumeroCassa.Value);
            Utenti = provider.GetUtenti();

            Causali = new ObservableCollection<Causali>();
            // Provider rows are copied into Causali objects with Selezionata false, so the report
            // starts with no explicit causale filter.
            foreach (Tabelle row in provider.GetCasuali())
            {
                Causali.Add(new Causali()
                {
                    Id = row.Id,
                    Codice = row.Codice,
                    Descrizione = row.Descrizione,
                    Sottotipo = row.Sottotipo,
                    Selezionata = false
                });
            }

            // The Codice values here are the keys that Stampa switches on to pick flags, queries
            // and report files; the Descrizione is only shown.
            TipiStampa = new ObservableCollection<Tabelle>();
            TipiStampa.Add(new Tabelle() { Codice = "N", Descrizione = "Normale" });
            TipiStampa.Add(new Tabelle() { Codice = "T", Descrizione = "Solo Totali" });
            TipiStampa.Add(new Tabelle() { Codice = "I", Descrizione = "Solo Importo" });
            TipiStampa.Add(new Tabelle() { Codice = "V", Descrizione = "Verifica Saldi" });
            TipiStampa.Add(new Tabelle() { Codice = "C", Descrizione = "Per Contabilità" });
            TipiStampa.Add(new Tabelle() { Codice = "R", Descrizione = "Stampa Corrispettivi" });
            TipiStampa.Add(new Tabelle() { Codice = "B", Descrizione = "Black List" });
            TipiStampa.Add(new Tabelle() { Codice = "A", Descrizione = "Comparativa" });
            TipiStampa.Add(new Tabelle() { Codice = "F", Descrizione = "Anagrafica (per)" });

            Intestatari = provider.GetIntestatari();
                }

        /// <summary>
        /// Selects the four document types used for fiscal takings without clearing any other
        /// selection. The FirstOrDefault results are used directly, so FT, RF, IC and NC all have
        /// to exist in Causali.
        /// </summary>
        internal void SelezionaCorrispettivi()
        {
            Causali.FirstOrDefault(x => x.Codice == "FT").Selezionata = true;
            Causali.FirstOrDefault(x => x.Codice == "RF").Selezionata = true;
            Causali.FirstOrDefault(x => x.Codice == "IC").Selezionata = true;
            Causali.FirstOrDefault(x => x.Codice == "NC").Selezionata = true;
        }

        /// <summary>
        /// Clearing every selection makes Stampa and StampaCorrispettivi fall back to their default
        /// causale sets.
        /// </summary>
        internal void SvuotaCausali()
        {
            foreach (Causali item in Causali)
                item.Selezionata = false;
        }
        

        #region Funzioni pubbliche

        /// <summary>
        /// An empty printer name sends the report to the dialog branch at the end of the full
        /// overload.
        /// </summary>
        public void Stampa()
        {
            Stampa("", 0, false);
        }

        /// <summary>
        /// A non-empty nomestampante prints directly with numerocopie copies, unless swanteprima
        /// asks for the preview dialog; mode "F" ignores these arguments.
        /// </summary>
        public void Stampa(string nomestampante, short numerocopie, bool swanteprima)
        {
            // The dates are checked before any query or cursor change, so a rejected range leaves
            // the screen untouched.
            if (DallaDataFiltro > AllaDataFiltro)
            {
                MessageBox.Show("Date non corrette!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // The fiscal takings print has bridator own query and report, so it returns before the
            // cursor is set and before the flags are chosen.
            if (TipoStampa != null && TipoStampa.Codice == "R")
            {
                StampaCorrispettivi();
                return;
            }
            // The wait cursor is reset in the "F" branch and at the end of the method, which are
            // the two ways this path finishes.
            Mouse.OverrideCursor = Cursors.Wait;
            // The default is written back to the bound property, so the view shows "Normale" after
            // this print.
            if (TipoStampa == null)
                TipoStampa = TipiStampa.First(x => x.Codice == "N");
            string swdettaglio, swtotali, swincassi, swcorrispettivi, swcontabilita;
            // Each mode maps to the S/N flags passed to the report to show or hide bridator sections.
            // "P" is not offered in TipiStampa but is handled like "C". "B" matches "N" here and
            // differs only through the blackListBool passed to the query.
            switch (TipoStampa.Codice)
            {
                
                case "N":
                    swdettaglio = "S";
                    swtotali = "S";
                    swincassi = "S";
                    swcorrispettivi = "S";
                    swcontabilita = "N";
                    break;
                case "B":
                    swdettaglio = "S";
                    swtotali = "S";
                    swincassi = "S";
                    swcorrispettivi = "S";
                    swcontabilita = "N";
                    break;
                case "T":
                    swdettaglio = "N";
                    swtotali = "S";
                    swincassi = "S";
                    swcorrispettivi = "S";
                    swcontabilita = "N";
                    break;
                case "I":
                    swdettaglio = "N";
                    swtotali = "N";
                    swincassi = "S";
                    swcorrispettivi = "S";
                    swcontabilita = "N";
                    break;
                case "V":
                    swdettaglio = "S";
                    swtotali = "N";
                    swincassi = "N";
                    swcorrispettivi = "N";
                    swcontabilita = "N";
                    break;
                case "C":
                    swdettaglio = "N";
                    swtotali = "S";
                    swincassi = "S";
                    swcorrispettivi = "S";
                    swcontabilita = "S";
                    break;
                case "P":
                    swdettaglio = "N";
                    swtotali = "S";
                    swincassi = "S";
                    swcorrispettivi = "S";
                    swcontabilita = "S";
                    break;
                case "A":
                    swdettaglio = "N";
                    swtotali = "S";
                    swincassi = "S";
                    swcorrispettivi = "S";
                    swcontabilita = "N";
                    break;
                default:
                    swdettaglio = "S";
                    swtotali = "S";
                    swincassi = "S";
                    swcorrispettivi = "S";
                    swcontabilita = "N";
                    break;
            }
            // These initial collections are replaced by the out arguments of GetDatiCassa before
            // any read.
            ObservableCollection<Incasso> riporto = new ObservableCollection<Incasso>();
            ObservableCollection<RigoCorrispettivo> riportocorrispettivi = new ObservableCollection<RigoCorrispettivo>();
            // With no selection the whole Causali collection is passed; with FT and RF selected,
            // the filter is a new two-item collection.
            ObservableCollection<Causali> causalisel = Causali.Count(x => x.Selezionata) == 0
                ? Causali
                : new ObservableCollection<Causali>(Causali.Where(x => x.Selezionata));
            
            ObservableCollection<DatoContabile> stampacontabilita;
            string utente = UtenteFiltro == null ? string.Empty : UtenteFiltro.Codice;
            // The black-list query is the only thing that sets mode "B" apart from "N".
            bool blackListBool = TipoStampa.Codice == "B";
            // A single query returns the detail rows and fills riporto, per payment type, together
            // with the fiscal rows and the accounting rows through out parameters.
            ObservableCollection<DatoCassa> cassa = provider.GetDatiCassa(TipoStampa.Codice, DallaDataFiltro, AllaDataFiltro, CassaFiltro, SezionaleFiltro, TipoIncassoFiltro, utente, causalisel, Intestatario1, Intestatario2, out riporto, out riportocorrispettivi, out stampacontabilita, StrutturaFiltro.Id, blackListBool);
            // Per-registry printing needs only the detail rows, so it skips the summary and the
            // comparison.
            if (TipoStampa.Codice == "F")
            {
                StampaPerAnagrafica(cassa);
                Mouse.OverrideCursor = Cursors.Arrow;
                return;
            }
            // datiap stays empty outside mode "A", so every previous-year sum below evaluates to
            // zero for the other modes.
            ObservableCollection<DatoCassa> datiap = new ObservableCollection<DatoCassa>();
            ObservableCollection<Incasso> riportoap = new ObservableCollection<Incasso>();
            ObservableCollection<RigoCorrispettivo> riportocorrispettiviap;
            ObservableCollection<DatoContabile> stampacontabilitaap;
            ObservableCollection<Incasso> riportocassa = new ObservableCollection<Incasso>();
            ObservableCollection<RigoRiepilogo> riepilogo = new ObservableCollection<RigoRiepilogo>();
            Decimal riportovalore = 0;
            if (swRiportoCassa && TipoStampa.Codice != "A")
            {
                // The carry-over query gets only the start date, with the same filters as the main
                // query.
                riportocassa = provider.GetRiportiCassa(StrutturaFiltro.Id, DallaDataFiltro, CassaFiltro, SezionaleFiltro, TipoIncassoFiltro, utente, causalisel);
                riportovalore = riportocassa.Sum(x => x.Valore);
                // A positive carry-over is shown as income and a negative one as an outflow with
                // bridator sign flipped. For example, -150 becomes Uscite = 150 and Entrate = 0, so the
                // final "Saldo cassa" still nets to -150 for this row.
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Riporto precedente", Entrate = riportovalore >= 0 ? riportovalore : 0, Uscite = riportovalore < 0 ? riportovalore * (-1) : 0 });
                // Carried-over amounts are added into the takings already in riporto, grouped by
                // IdTipoIncasso; cash 200 from the query plus carried-over cash rows of 50 and 30
                // gives 280.
                foreach (Incasso item in riportocassa)
                {
                    Incasso stampa = riporto.FirstOrDefault(x => x.IdTipoIncasso == item.IdTipoIncasso);
                    if (stampa == null)
                    {
                        stampa = new Incasso();
                        stampa.IdTipoIncasso = item.IdTipoIncasso;
                        stampa.Descrizione = TipiIncassi.FirstOrDefault(x => x.Id == item.IdTipoIncasso).Descrizione;
                        riporto.Add(stampa);
                    }
                    stampa.Valore += item.Valore;
                }
            }
            // The comparison reruns the same query over the same days one year earlier; AddYears
            // maps 29 February to 28 February.
            if (TipoStampa.Codice == "A")
            {
                datiap = provider.GetDatiCassa(TipoStampa.Codice, DallaDataFiltro.AddYears(-1), AllaDataFiltro.AddYears(-1), CassaFiltro, SezionaleFiltro, TipoIncassoFiltro, utente, causalisel, Intestatario1, Intestatario2, out riportoap, out riportocorrispettiviap, out stampacontabilitaap, StrutturaFiltro.Id, blackListBool);
                // Merges last year's takings into riporto by payment type. A type that only
                // appeared last year gets a row with Valore left at zero, so the report can still
                // show it beside bridator ValoreAP.
                foreach (var itemap in riportoap)
                {
                    var stampa = riporto.FirstOrDefault(x => x.IdTipoIncasso == itemap.IdTipoIncasso);
                    if (stampa == null)
                    {
                        stampa = new Incasso() { IdTipoIncasso = itemap.IdTipoIncasso, Descrizione = itemap.Descrizione };
                        riporto.Add(stampa);
                    }
                    stampa.ValoreAP = itemap.Valore;
                }
            }
            // Sum over nullable decimals skips null values, so a document type with no rows gives
            // 0 and not null.
            Decimal? fiscali = 0, fiscaliap = 0, fatture = 0, fattureap = 0, incassi = 0, incassiap = 0, nc = 0, ncap = 0, entratenc = 0, entratencap = 0, EC = 0, ecap = 0, IS = 0, isap = 0;
            // Modes C and P take each total from the TotaleDocumento of the accounting rows; the
            // other modes take Entrate, or Uscite for credit notes and EC, from the cash rows.
            fiscali = (TipoStampa.Codice != "C" && TipoStampa.Codice != "P") ? cassa.Where(x => x.TipoDocumento == "RF").Sum(s => s.Entrate) : stampacontabilita.Where(x => x.TipoDocumento == "RF").Sum(s => s.TotaleDocumento);
            fatture = (TipoStampa.Codice != "C" && TipoStampa.Codice != "P") ? cassa.Where(x => x.TipoDocumento == "FT").Sum(s => s.Entrate) : stampacontabilita.Where(x => x.TipoDocumento == "FT").Sum(s => s.TotaleDocumento);
            incassi = (TipoStampa.Codice != "C" && TipoStampa.Codice != "P") ? cassa.Where(x => x.TipoDocumento == "IC").Sum(s => s.Entrate) : stampacontabilita.Where(x => x.TipoDocumento == "IC").Sum(s => s.TotaleDocumento);
            nc = (TipoStampa.Codice != "C" && TipoStampa.Codice != "P") ? cassa.Where(x => x.TipoDocumento == "NC").Sum(s => s.Uscite) : stampacontabilita.Where(x => x.TipoDocumento == "NC").Sum(s => s.TotaleDocumento);
            entratenc = (TipoStampa.Codice != "C" && TipoStampa.Codice != "P") ? cassa.Where(x => x.TipoDocumento == "NC").Sum(s => s.Entrate) : stampacontabilita.Where(x => x.TipoDocumento == "NC").Sum(s => s.Entrate);
            EC = (TipoStampa.Codice != "C" && TipoStampa.Codice != "P") ? cassa.Where(x => x.TipoDocumento == "EC").Sum(s => s.Uscite) : stampacontabilita.Where(x => x.TipoDocumento == "EC").Sum(s => s.TotaleDocumento);
            IS = (TipoStampa.Codice != "C" && TipoStampa.Codice != "P") ? cassa.Where(x => x.TipoDocumento == "IS").Sum(s => s.Entrate) : stampacontabilita.Where(x => x.TipoDocumento == "IS").Sum(s => s.TotaleDocumento);
            // The previous-year figures mirror the current ones but always come from the cash rows
            // of datiap.
            if (TipoStampa.Codice == "A")
            {
                fiscaliap = datiap.Where(x => x.TipoDocumento == "RF").Sum(s => s.Entrate);
                fattureap = datiap.Where(x => x.TipoDocumento == "FT").Sum(s => s.Entrate);
                incassiap = datiap.Where(x => x.TipoDocumento == "IC").Sum(s => s.Entrate);
                ncap = datiap.Where(x => x.TipoDocumento == "NC").Sum(s => s.Uscite);
                entratencap = datiap.Where(x => x.TipoDocumento == "NC").Sum(s => s.Entrate);
                ecap = datiap.Where(x => x.TipoDocumento == "EC").Sum(s => s.Uscite);
                isap = datiap.Where(x => x.TipoDocumento == "IS").Sum(s => s.Entrate);
            }
            // Document types with fixed summary rows; the loops below add a row only for types
            // outside this list.
            List<string> listacassa = new List<string>() { "RF", "FT", "IC", "NC", "EC" };

            
            
            // The order of Add calls is the order the summary rows are printed.
            riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale ricevute fiscali", Entrate = fiscali, EntrateAP = fiscaliap });
            riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale fatture", Entrate = fatture, EntrateAP = fattureap });
            riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale incassi CASH", Entrate = incassi, EntrateAP = incassiap });
            riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale note di credito", Uscite = nc, Entrate = entratenc, UsciteAP = ncap, EntrateAP = entratencap });
            // For modes other than C and P, unpaid receipts, suspended amounts (FF excluded) and
            // the REDE deposit deductions come from the cash rows, with previous-year values from
            // datiap.
            if (TipoStampa.Codice != "C" && TipoStampa.Codice != "P")
            {
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale ricevute fiscali non pagate", Uscite = cassa.Sum(x => x.CorrispettivoNonPagato), UsciteAP = datiap.Sum(x => x.CorrispettivoNonPagato) });
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale importo sospesi", Uscite = cassa.Where(y => y.TipoDocumento != "FF").Sum(x => x.ImportoSospeso), UsciteAP = datiap.Where(y => y.TipoDocumento != "FF").Sum(x => x.ImportoSospeso) });
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale detrazione caparre/depositi già incassati", Uscite = cassa.Where(x => x.TipoDocumento == "REDE").Sum(x => x.Uscite), Entrate = cassa.Where(x => x.TipoDocumento == "REDE").Sum(x => x.Entrate), UsciteAP = datiap.Where(x => x.TipoDocumento == "REDE").Sum(x => x.Uscite), EntrateAP = datiap.Where(x => x.TipoDocumento == "REDE").Sum(x => x.Entrate) });
            }
            else
            {
                // In modes C and P the same three rows come from the accounting rows and carry no
                // previous-year values.
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale ricevute fiscali non pagate", Uscite = stampacontabilita.Sum(x => x.CorrispettivoNonPagato) });
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale importo sospesi", Uscite = stampacontabilita.Where(y => y.TipoDocumento != "FF").Sum(x => x.ImportoSospeso) });
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale detrazione caparre/depositi già incassati", Uscite = stampacontabilita.Where(x => x.TipoDocumento == "REDE").Sum(x => x.Uscite), Entrate = stampacontabilita.Where(x => x.TipoDocumento == "REDE").Sum(x => x.Entrate) });
            }
            Decimal totalirigo = 0;
            Decimal totaleuscitarigo = 0;
            Decimal totalirigoap = 0;
            Decimal totaleuscitarigoap = 0;
            if (TipoStampa.Codice != "C" && TipoStampa.Codice != "P")
            {
                totalirigo = cassa.Where(x => x.TipoDocumento != "IS").Sum(x => x.Entrate ?? 0);
                totaleuscitarigo = cassa.Sum(x => x.Uscite ?? 0);
                totalirigoap = datiap.Where(x => x.TipoDocumento != "IS").Sum(x => x.Entrate ?? 0);
                totaleuscitarigoap = datiap.Sum(x => x.Uscite ?? 0);
                // One extra row per distinct document type not yet summarised, with REDE and null
                // excluded. Its description is that causale's text in lower case, so the code has
                // to exist in Causali.
                foreach (string codicecassa in cassa.Where(x => x.TipoDocumento != "REDE").Select(x => x.TipoDocumento).Distinct())
                {
                    if (listacassa.FirstOrDefault(x => x == codicecassa) == null && codicecassa != null)
                    {
                        RigoRiepilogo rigo;
                        if (TipoStampa.Codice != "C" && TipoStampa.Codice != "P")
                        {
                            rigo = new RigoRiepilogo()
                            {
                                Descrizione = "Totale " + Causali.FirstOrDefault(x => x.Codice == codicecassa).Descrizione.ToLower(),
                                Entrate = codicecassa == "FF" ? cassa.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Importo ?? 0) : cassa.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Entrate ?? 0),
                                Uscite = codicecassa == "FF" ? cassa.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Importo ?? 0) : cassa.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Uscite ?? 0),
                                EntrateAP = codicecassa == "FF" ? datiap.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Importo ?? 0) : datiap.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Entrate ?? 0),
                                UsciteAP = codicecassa == "FF" ? datiap.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Importo ?? 0) : datiap.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Uscite ?? 0)
                            };
                            riepilogo.Add(rigo);
                            totalirigo += rigo.Entrate ?? 0;
                            totaleuscitarigo += rigo.Uscite ?? 0;
                            totalirigoap += rigo.EntrateAP ?? 0;
                            totaleuscitarigoap += rigo.UsciteAP ?? 0;
                        }
                        else
                        {
                            rigo = new RigoRiepilogo()
                            {
                                Descrizione = "Totale " + Causali.FirstOrDefault(x => x.Codice == codicecassa).Descrizione.ToLower(),
                                Entrate = stampacontabilita.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.TotaleDocumento ?? 0)
                            };
                            riepilogo.Add(rigo);
                            totalirigo += rigo.Entrate ?? 0;
                        }
                    }
                }
            }
            else
            {
                totalirigo = stampacontabilita.Where(x => x.TipoDocumento != "IS").Sum(x => x.TotaleDocumento ?? 0);
                // Modes C and P build the extra rows from the accounting rows, with the same
                // exclusions and description lookup as the cash branch.
                foreach (string codicecassa in stampacontabilita.Where(x => x.TipoDocumento != "REDE").Select(x => x.TipoDocumento).Distinct())
                {
                    if (listacassa.FirstOrDefault(x => x == codicecassa) == null && codicecassa != null)
                    {
                        RigoRiepilogo rigo;
                        if (TipoStampa.Codice != "C" && TipoStampa.Codice != "P")
                        {
                            rigo = new RigoRiepilogo()
                            {
                                Descrizione = "Totale " + Causali.FirstOrDefault(x => x.Codice == codicecassa).Descrizione.ToLower(),
                                Entrate = codicecassa == "FF" ? stampacontabilita.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.TotaleDocumento ?? 0) : stampacontabilita.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Entrate ?? 0),
                                Uscite = codicecassa == "FF" ? stampacontabilita.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.TotaleDocumento ?? 0) : stampacontabilita.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Uscite ?? 0)
                            };
                            riepilogo.Add(rigo);
                            totalirigo += rigo.Entrate ?? 0;
                            totaleuscitarigo += rigo.Uscite ?? 0;
                        }
                        else
                        {
                            // In modes C and P an extra row takes the Entrate and Uscite of the
                            // matching accounting rows.
                            rigo = new RigoRiepilogo()
                            {
                                Descrizione = "Totale " + Causali.FirstOrDefault(x => x.Codice == codicecassa).Descrizione.ToLower(),
                                Entrate = stampacontabilita.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Entrate ?? 0),
                                Uscite = stampacontabilita.Where(x => x.TipoDocumento == codicecassa).Sum(x => x.Uscite ?? 0)
                            };
                            riepilogo.Add(rigo);
                            totalirigo += rigo.Entrate ?? 0;
                        }
                    }
                }
            }
            // Only "C" takes discounts from the accounting rows, and uses that sum for the current
            // and previous-year columns alike; every other mode, "P" included, sums the cash rows.
            if (TipoStampa.Codice != "C")
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale sconti cassa", Uscite = cassa.Sum(x => x.ScontoCassa), UsciteAP = datiap.Sum(x => x.ScontoCassa) });
            else
                riepilogo.Add(new RigoRiepilogo() { Descrizione = "Totale sconti cassa", Uscite = stampacontabilita.Sum(x => x.ScontoCassa), UsciteAP = stampacontabilita.Sum(x => x.ScontoCassa) });
            // Must stay the last row, since it nets every row above, carry-over included; Entrate
            // of 100 carried over and 500 in receipts, less 50 of credit notes, give a balance of
            // 550.
            riepilogo.Add(new RigoRiepilogo() { Descrizione = "Saldo cassa", Entrate = riepilogo.Sum(x => x.Entrate) - riepilogo.Sum(x => x.Uscite), EntrateAP = riepilogo.Sum(x => x.EntrateAP) - riepilogo.Sum(x => x.UsciteAP) });

            // REDE rows leave the accounting detail only after the summary has used them, so the
            // deductions still count in the balance but are not listed.
            if (TipoStampa.Codice == "C")
                stampacontabilita = new ObservableCollection<DatoContabile>(stampacontabilita.Where(x => x.TipoDocumento != "REDE"));
            // The five collections are passed to ElsatixRepo in this order; the C and P branch
            // appends datiincassi as a sixth.
            List<Object> datistampa = new List<Object>();
            datistampa.Add(cassa);
            datistampa.Add(riepilogo);
            datistampa.Add(riporto);
            datistampa.Add(riportocorrispettivi);
            datistampa.Add(stampacontabilita);
           

            List<ParametriReport> listaparameters = new List<ParametriReport>();
            listaparameters.Add(new ParametriReport() { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
            listaparameters.Add(new ParametriReport() { Nome = "Dalladata", Valore = DallaDataFiltro.ToString("dd/MM/yyyy") });
            listaparameters.Add(new ParametriReport() { Nome = "Alladata", Valore = AllaDataFiltro.ToString("dd/MM/yyyy") });
            // Nullable<int>.ToString() returns an empty string when CassaFiltro has no value.
            listaparameters.Add(new ParametriReport() { Nome = "NumeroCassa", Valore = CassaFiltro.ToString() });
            listaparameters.Add(new ParametriReport() { Nome = "swDettaglio", Valore = swdettaglio });
            listaparameters.Add(new ParametriReport() { Nome = "swTotali", Valore = swtotali });
            listaparameters.Add(new ParametriReport() { Nome = "swIncassi", Valore = swincassi });
            listaparameters.Add(new ParametriReport() { Nome = "swCorrispettivi", Valore = swcorrispettivi });
            listaparameters.Add(new ParametriReport() { Nome = "swContabilita", Valore = swcontabilita });

            // The "Utente" parameter is always sent and stays empty when no user filter is set.
            string filtri = string.Empty;
            if (UtenteFiltro != null)
                filtri = "Utente: " + UtenteFiltro.Descrizione;
            listaparameters.Add(new ParametriReport() { Nome = "Utente", Valore = filtri });
            ElsatixRepo stampa = null;
            // The mode picks the layout: "A" uses the comparative report, "C" and "P" the
            // accounting report, and every other mode the standard cash report.
            switch (TipoStampa.Codice)
            {
                case "A":
                    stampa = new ElsatixRepo("StampaCassa", datistampa, "StampaCassaComparativa.rdlc", listaparameters, true);
                    break;
                case "C":
                case "P":
                    ObservableCollection<DatiIncassi> datiincassi = new ObservableCollection<DatiIncassi>();
                    // The payment lists of the accounting rows are flattened into one collection;
                    // two rows with 2 and 3 payments give 5 entries.
                    ObservableCollection<DatoContabile> listaSquadratureip = new ObservableCollection<DatoContabile>(stampacontabilita.Where(x => x.ListaIncassi.Count() != 0));
                    foreach (DatoContabile item in listaSquadratureip)
                        datiincassi = new ObservableCollection<DatiIncassi>(datiincassi.Concat(item.ListaIncassi));
                    datistampa.Add(datiincassi);
                    stampa = new ElsatixRepo("StampaCassa", datistampa, "StampaContabilita.rdlc", listaparameters, true);
                    break;
                default:
                    stampa = new ElsatixRepo("StampaCassa", datistampa, "StampaCassa.rdlc", listaparameters, true);
                    break;
            }
            // A printer name with preview requested, or no printer name at all, opens the dialog;
            // only a name without preview prints directly.
            if (!string.IsNullOrEmpty(nomestampante))
            {
                if (swanteprima)
                    stampa.ShowDialog();
                else
                {
                    stampa.NomeStampante = nomestampante;
                    stampa.NumeroCopie = numerocopie;
                    stampa.StampaDiretta(false);
                }
            }

            else
                stampa.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        /// <summary>
        /// Builds the per-registry report from rows already filtered by Stampa; it always opens as
        /// a dialog.
        /// </summary>
        private void StampaPerAnagrafica(ObservableCollection<DatoCassa> cassa)
        {
            // Rows with a null or DateTime.MinValue DataDocumento are dropped before printing.
            cassa = new ObservableCollection<DatoCassa>(cassa.Where(w => w.DataDocumento != null && w.DataDocumento != DateTime.MinValue));
            

            List<ParametriReport> param = new List<ParametriReport>();
            param.Add(new ParametriReport() { Nome = "Struttura", Valore = StrutturaFiltro.Descrizione });
            string df = "Stampa cassa per anagrafica dal " + DallaDataFiltro.ToShortDateString() + " al " + AllaDataFiltro.ToShortDateString();
            if (TipoIncassoFiltro != null)
            {
                df = df + " per il tipo di incasso: " + TipoIncassoFiltro.Descrizione;
            }
            if (UtenteFiltro != null)
            {
                df = df + "   Utente: " + UtenteFiltro.Descrizione;
            }
            // The "Intestazione" parameter receives the start date in dd/MM/yyyy form.
            param.Add(new ParametriReport() { Nome = "Intestazione", Valore = DallaDataFiltro.ToString("dd/MM/yyyy") });            
            param.Add(new ParametriReport() { Nome = "Sezionale", Valore = SezionaleFiltro.ToString() });
            param.Add(new ParametriReport() { Nome = "NumeroCassa", Valore = CassaFiltro.ToString() });
            ElsatixRepo stampa = new ElsatixRepo("StampaCassa", cassa, "StampaCassaAnagrafica.rdlc", param);
            stampa.ShowDialog();
        }
       

        /// <summary>
        /// Fiscal takings report: it uses its own provider query and report file, and does not read
        /// the mode flags or the carry-over.
        /// </summary>
        private void StampaCorrispettivi()
        {
            string utente = UtenteFiltro == null ? string.Empty : UtenteFiltro.Codice;

            ObservableCollection<DatiCorrispettivi> stampa = new ObservableCollection<DatiCorrispettivi>();
            ObservableCollection<Tabelle> tabelleaggiuntive = new ObservableCollection<Tabelle>();
            ObservableCollection<Causali> causalisel;
            // With no causale selected, only RF and IC are reported.
            if (Causali.Count(x => x.Selezionata) == 0)
                causalisel = new ObservableCollection<Causali>(Causali.Where(x => x.Codice == "RF" || x.Codice == "IC"));
            else
            {
                foreach (Causali item in Causali.Where(x => x.Selezionato))
                {
                    if (item.Codice != "FT" || item.Codice != "RF" || item.Codice != "IC" || item.Codice != "NC")
                        item.Selezionato = false;
                }
                causalisel = new ObservableCollection<Causali>(Causali.Where(x => x.Selezionata));
            }
            // The provider fills tabelleaggiuntive through the ref argument; the Cod parameters
            // below are built from those entries.
            stampa = provider.GetDatiCorrispettivi(DallaDataFiltro, AllaDataFiltro, CassaFiltro, SezionaleFiltro, causalisel, StrutturaFiltro.Id, ref tabelleaggiuntive);
            List<ParametriReport> p = new List<ParametriReport>();
            // Ten parameters, Cod01 to Cod10, are always sent, one per Id from 1 to 10; an entry
            // with Id 3 fills Cod03 with its description and code on two lines, and an Id with no
            // entry leaves its parameter empty.
            for (int i = 1; i < 11; i++)
            {
                Tabelle t = tabelleaggiuntive.FirstOrDefault(x => x.Id == i);
                if (t != null)
                    p.Add(new ParametriReport() { Nome = "Cod" + t.Id.ToString("00"), Valore = t.Descrizione + Environment.NewLine + t.Codice });
                else
                    p.Add(new ParametriReport() { Nome = "Cod" + i.ToString("00"), Valore = string.Empty });
            }
            // IdAzienda is read with .Value, so the selected structure must have a company, which
            // rules out the "TUTTE" entry built without one.
            Aziende a = RicercaAziendaProvider.GetAzienda(StrutturaFiltro.IdAzienda.Value);
            Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(a.IdAnagrafica);
            p.Add(new ParametriReport() { Nome = "Struttura", Valore = a.RagionprineVane + Environment.NewLine + anagrafica.IndirizzoLegaleCompleto + Environment.NewLine + anagrafica.DescrizioneComuneLegale + Environment.NewLine + "P.IVA " + a.PartitaIva  + Environment.NewLine + "ESERCIZIO: " + StrutturaFiltro.Descrizione });
            // Only the printed range is widened to whole months; the query above already ran on
            // the exact dates, so 15 February to 10 April prints as 1 February to 30 April.
            DateTime df = new DateTime(DallaDataFiltro.Year, DallaDataFiltro.Month, 1);
            DateTime af = new DateTime(AllaDataFiltro.Year, AllaDataFiltro.Month, 1).AddMonths(1).AddDays(-1);
            p.Add(new ParametriReport() { Nome = "Dalladata", Valore = df.ToString("dd/MM/yyyy") });
            p.Add(new ParametriReport() { Nome = "Alladata", Valore = af.ToString("dd/MM/yyyy") });
            ElsatixRepo stampaReport = new ElsatixRepo("StampaCassa", stampa, "Corrispettivi.rdlc", p);
            stampaReport.ShowDialog();
        }
        #endregion


        #region Chiusura e Rapporto registratore di cassa

        /// <summary>
        /// Asks for confirmation, with No as the default button, then sends "CG" with the working
        /// date to every register left selected.
        /// </summary>
        internal void ChiusuraRC()
        {
            if (MessageBox.Show("Confermi la chiusura del/dei reg.di cassa?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            SceltaRegistratore();
            foreach (Stampantiruoli item in ListaRegistratoriCassa.Where(x => x.swSelezione))
            {
                LibreriaStampe.RegistratoreCassa.Metodi.RegistratoreCassaFunzioni("CG", DatiGeneraliHotel.DataLavoro, item);
            }

        }

        /// <summary>
        /// Same flow as ChiusuraRC with the "RG" command, and with no confirmation step.
        /// </summary>
        internal void RapportoRC()
        {
            SceltaRegistratore();
            foreach (Stampantiruoli item in ListaRegistratoriCassa.Where(x => x.swSelezione))
            {
                LibreriaStampe.RegistratoreCassa.Metodi.RegistratoreCassaFunzioni("RG", DatiGeneraliHotel.DataLavoro, item);
            }
        }

        /// <summary>
        /// Reloads the registers; with none it does nothing more, a single register is selected
        /// without asking, and two or more open a selection window that receives this instance.
        /// </summary>
        private void SceltaRegistratore()
        {
            ListaRegistratoriCassa = provider.LeggiRegistratoreCassa();
            if (ListaRegistratoriCassa == null || ListaRegistratoriCassa.Count() == 0) return;
            if (ListaRegistratoriCassa.Count() == 1)
            {
                Stampantiruoli d = ListaRegistratoriCassa.First();
                d.swSelezione = true;
                return;
            }
            WPFStampaCassaRegistratoriCassa WFRC = new WPFStampaCassaRegistratoriCassa(this);
            WFRC.ShowDialog();
        }
        #endregion
    } 
}
