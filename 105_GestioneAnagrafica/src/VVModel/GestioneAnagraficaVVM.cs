/*
 * View model behind lookup screens for places, companies, sites, activities, registry entries,
 * destinations, customers/suppliers, articles and bank branches. Each kind of data follows the
 * same flow: a Get… method loads the full list from a provider and usually sorts it by the current
 * search type, a Get<item> method finds the first entry matching the typed text in StringaVaiA,
 * and a Filtra… method reloads a narrower list from the provider. Lists are always replaced with
 * new collections through setters that raise PropertyChanged, so bound views refresh without
 * in-place edits. TipoRicercaAnagrafica decides the sort key and the match field, and
 * codiceazienda links GetSedi/GetAttivita to the later FiltraSedi/FiltraAttivita calls.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;

namespace GestioneAnagrafica.VVModel
{
    /// <summary>
    /// Holds every lookup list in one instance, so a screen sets the search inputs (StringaVaiA,
    /// filters, search type) and then calls the matching Get, Ordina or Filtra method.
    /// </summary>
    public class GestioneAnagraficaVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;
        public List<Regioni> ListaRegioni { get; private set; }
        public List<Province> ListaProvince { get; private set; }
        /// <summary>
        /// The view is notified only when a new collection is assigned here. Every filter method
        /// builds a fresh collection for that reason.
        /// </summary>
        public ObservableCollection<Comuni> ListaComuni { get => listaComuni; set { listaComuni = value; OnPropertyChanged("ListaComuni"); } }
        /// <summary>
        /// Shared text for the jump-to and filter methods. It raises no notification, so the view
        /// writes it before calling a method.
        /// </summary>
        public string StringaVaiA { get; set; }
        /// <summary>
        /// Company code stored by GetSedi or GetAttivita and read back by FiltraSedi and
        /// FiltraAttivita. It is 0 until one of those loaders runs.
        /// </summary>
        private short codiceazienda;
        private Aziende aziendaselezionata;
        public Aziende AziendaSelezionata { get => aziendaselezionata; set { aziendaselezionata = value; OnPropertyChanged("AziendaSelezionata"); } }

        /// <summary>
        /// Loads the full comuni, province and regioni lists and the search types from table 14.
        /// The default search type is the one whose Codice equals
        /// InfoGlobali.TipoRicercaAnagrafica, or null when none matches.
        /// </summary>
        public GestioneAnagraficaVVM()
        {
            ListaComuni = RicercaComuneProvider.GetComuni();
            ListaProvince = RicercaComuneProvider.GetProvince();
            ListaRegioni = RicercaComuneProvider.GetRegioni();
            ListaTipiRicerca = GestoreTabelle.GetTabelle(14);
            TipoRicercaAnagrafica = ListaTipiRicerca.FirstOrDefault(x => x.Codice == InfoGlobali.TipoRicercaAnagrafica);
        }

        /// <summary>
        /// Set by the view before FiltraPerRegione or FiltraPerProvincia. Null and an Id of 0 both
        /// mean "no region filter".
        /// </summary>
        public Regioni RegioneFiltro = null;

        /// <summary>
        /// Same convention as RegioneFiltro: null or Id 0 means no province filter.
        /// </summary>
        public Province ProvinciaFiltro = null;

        /// <summary>
        /// Reads only the region filter, ignoring any province choice, and falls back to every
        /// comune when no region is set.
        /// </summary>
        public void FiltraPerRegione()
        {
            if (RegioneFiltro != null && RegioneFiltro.Id != 0)
                ListaComuni = new ObservableCollection<Comuni>(RicercaComuneProvider.GetComuni(RegioneFiltro));
            else
                ListaComuni = new ObservableCollection<Comuni>(RicercaComuneProvider.GetComuni());
        }

        /// <summary>
        /// Province takes precedence over region. For example, ProvinciaFiltro with Id 0 and
        /// RegioneFiltro with Id 5 give the comuni of region 5, and both unset give the full list.
        /// </summary>
        public void FiltraPerProvincia()
        {
            if (ProvinciaFiltro != null && ProvinciaFiltro.Id != 0)
                ListaComuni = new ObservableCollection<Comuni>(RicercaComuneProvider.GetComuni(ProvinciaFiltro));
            else if (RegioneFiltro != null && RegioneFiltro.Id != 0)
                ListaComuni = new ObservableCollection<Comuni>(RicercaComuneProvider.GetComuni(RegioneFiltro));
            else
                ListaComuni = new ObservableCollection<Comuni>(RicercaComuneProvider.GetComuni());
        }

        /// <summary>
        /// Raises the event only when a handler is attached. The name passed must match the
        /// property name for bindings to react.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Backing fields for the notifying list properties below. Code that writes these fields
        /// directly, rather than the properties, raises no notification.
        /// </summary>
        private ObservableCollection<Comuni> listaComuni = null;
        private ObservableCollection<Aziende> listaAziende = null;
        private ObservableCollection<Sedi> listaSedi = null;
        private ObservableCollection<Attivita> listaAttivita = null;
        private ObservableCollection<Anagrafica> listaAnagrafica = null;
        private ObservableCollection<Anagrafica> listadestinazioni = null;
        private ObservableCollection<ClientiFornitori> listaClientiFornitori = null;
        public ObservableCollection<Articoli> listaArticoli = null;
        public ObservableCollection<Aziende> ListaAziende { get => listaAziende; set { listaAziende = value; OnPropertyChanged("ListaAziende"); } }
        public ObservableCollection<Sedi> ListaSedi { get => listaSedi; set { listaSedi = value; OnPropertyChanged("ListaSedi"); } }
        public ObservableCollection<Attivita> ListaAttivita { get => listaAttivita; set { listaAttivita = value; OnPropertyChanged("ListaAttivita"); } }
        public ObservableCollection<Anagrafica> ListaAnagrafica { get => listaAnagrafica; set { listaAnagrafica = value; OnPropertyChanged("ListaAnagrafica"); } }
        public ObservableCollection<Anagrafica> ListaDestinazioni { get => listadestinazioni; set { listadestinazioni = value; OnPropertyChanged("ListaDestinazioni"); } }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get => listaClientiFornitori; set { listaClientiFornitori = value; OnPropertyChanged("ListaClientiFornitori"); } }
        public Tabelle TipoRicercaAnagrafica { get; set; }
        public ObservableCollection<Tabelle> ListaTipiRicerca { get; set; }
        public Referenti ReferenteCorrente { get; set; }
        public ObservableCollection<Articoli> ListaArticoli { get => listaArticoli; set { listaArticoli = value; OnPropertyChanged("ListaArticoli"); } }
        public ObservableCollection<Produttori> ListaProduttori { get; set; }
        public ObservableCollection<GruppiMerce> ListaGruppiMerce { get; set; }
        public Produttori ProduttoreFiltro { get; set; }
        public GruppiMerce GruppoMerceFiltro { get; set; }
        /// <summary>
        /// ABI and CAB filter inputs for branches. A value of null or 0 means no filter on that
        /// field.
        /// </summary>
        public int? AbiVaiA { get => abiVaiA; set { abiVaiA = value; OnPropertyChanged("AbiVaiA"); } }
        public int? CabVaiA { get => cabVaiA; set { cabVaiA = value; OnPropertyChanged("CabVaiA"); } }
        public string BancaVaiA { get; set; }
        public string ComuneVaiA { get; set; }
        private int? abiVaiA;
        private int? cabVaiA;
        private ObservableCollection<Filiali> listaFiliali;
        public ObservableCollection<Filiali> ListaFiliali { get => listaFiliali; set { listaFiliali = value; OnPropertyChanged("ListaFiliali"); } }
        /// <summary>
        /// Unfiltered branch cache filled by GetFiliali. GetFilialiFiltrate narrows it again on
        /// each call without going back to the provider.
        /// </summary>
        public ObservableCollection<Filiali> ListaFilialiTutte { get; set; }

        /// <summary>
        /// Case-insensitive prefix match (both sides upper-cased) over the list as currently
        /// loaded, which may already be narrowed by region, province or text. For example, "rom"
        /// finds the first description beginning with "ROM".
        /// </summary>
        internal Comuni GetComune()
        {
            return ListaComuni.FirstOrDefault(c => c.Descrizione.ToUpper().StartsWith(StringaVaiA.ToUpper()));
        }

        /// <summary>
        /// Reloads from the provider using only StringaVaiA. Any region or province filter applied
        /// earlier is dropped.
        /// </summary>
        internal void FiltraComuni()
        {
            ListaComuni = new ObservableCollection<Comuni>(RicercaComuneProvider.GetComuniFiltrati(StringaVaiA));
        }

        /// <summary>
        /// Loading has to come before sorting, because OrdinaAziende works on the list that is
        /// already in ListaAziende.
        /// </summary>
        internal void Getaziende()
        {
            ListaAziende = RicercaAziendaProvider.GetAziende();
            OrdinaAziende();
        }

        /// <summary>
        /// Builds a sorted copy and assigns it through the setter, which gives a single
        /// notification. OrderBy is stable, so entries with equal keys keep the provider's order.
        /// </summary>
        internal void OrdinaAziende()
        {
            if (ListaAziende == null)
                return;
            // A code without a case below leaves the list in bridator current order.
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    ListaAziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(azienda => azienda.Codice));
                    break;
                case "R":
                    ListaAziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(azienda => azienda.RagionprineVane));
                    break;
                case "P":
                    ListaAziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(azienda => azienda.PartitaIva));
                    break;
                case "F":
                    ListaAziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(azienda => azienda.CodiceFiscale));
                    break;
                case "I":
                    ListaAziende = new ObservableCollection<Aziende>(ListaAziende.OrderBy(azienda => azienda.DescrizioneInterna));
                    break;
            }
        }

        /// <summary>
        /// With code C the text is converted to short and compared exactly. For example, "0042"
        /// matches Codice 42, non-numeric text throws FormatException and values beyond the short
        /// range throw OverflowException. The other codes are case-insensitive prefix matches, and
        /// null comes back when nothing matches or the code has no case.
        /// </summary>
        internal Aziende GetAzienda()
        {
            Aziende aziendatrovata = null;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    aziendatrovata = ListaAziende.FirstOrDefault(c => c.Codice == System.Convert.ToInt16(StringaVaiA));
                    break;
                case "R":
                    aziendatrovata = ListaAziende.FirstOrDefault(c => c.RagionprineVane.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "P":
                    aziendatrovata = ListaAziende.FirstOrDefault(c => c.PartitaIva.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "F":
                    aziendatrovata = ListaAziende.FirstOrDefault(c => c.CodiceFiscale.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "I":
                    aziendatrovata = ListaAziende.FirstOrDefault(c => c.DescrizioneInterna.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;

            }
            return aziendatrovata;
        }

        /// <summary>
        /// The search code and text are sent to the provider, which does the filtering. The result
        /// is not passed through OrdinaAziende, so it keeps the order the provider returns.
        /// </summary>
        internal void FiltraAziende()
        {
            ListaAziende = new ObservableCollection<Aziende>(RicercaAziendaProvider.GetAziendeFiltrate(TipoRicercaAnagrafica.Codice, StringaVaiA));
        }

        /// <summary>
        /// Stores the company code first so that a later FiltraSedi filters within the same
        /// company.
        /// </summary>
        internal void GetSedi(short codiceazienda)
        {
            this.codiceazienda = codiceazienda;
            ListaSedi = RicercaSedeProvider.GetSedi(codiceazienda);
        }
        /// <summary>
        /// Always matches the description prefix, whatever the selected search type.
        /// </summary>
        internal Sedi GetSede()
        {
            return ListaSedi.FirstOrDefault(c => c.Descrizione.ToUpper().StartsWith(StringaVaiA.ToUpper()));
        }

        internal void FiltraSedi()
        {
            // Relies on codiceazienda from the last GetSedi or GetAttivita call, whichever ran
            // most recently.
            ListaSedi = new ObservableCollection<Sedi>(RicercaSedeProvider.GetSediFiltrate(codiceazienda, StringaVaiA));
        }

        /// <summary>
        /// This overload without parameters searches the loaded activities. The short overload
        /// below loads them.
        /// </summary>
        internal Attivita GetAttivita()
        {
            return ListaAttivita.FirstOrDefault(c => c.Descrizione.ToUpper().StartsWith(StringaVaiA.ToUpper()));
        }

        /// <summary>
        /// Also overwrites codiceazienda, which FiltraSedi reads too.
        /// </summary>
        internal void GetAttivita(short codiceazienda)
        {
            this.codiceazienda = codiceazienda;
            ListaAttivita = RicercaAttivitaProvider.GetAttivita(codiceazienda);
        }

        internal void FiltraAttivita()
        {
            ListaAttivita = new ObservableCollection<Attivita>(RicercaAttivitaProvider.GetAttivitaFiltrate(codiceazienda, StringaVaiA));
        }

        /// <summary>
        /// Each of the three referent operations acts on ReferenteCorrente, which the view sets
        /// before calling.
        /// </summary>
        internal void AggiornaReferente()
        {
            GestioneAnagraficaProvider.AggiornaReferente(ReferenteCorrente);
        }

        internal void AggiornaIdReferente()
        {
            GestioneAnagraficaProvider.AggiornaIdReferente(ReferenteCorrente);
        }

        internal void Cancellareferente()
        {
            GestioneAnagraficaProvider.CancellaReferente(ReferenteCorrente);
        }

        /// <summary>
        /// Writes the referents into the Anagrafica passed in, looked up by its Id. No property of
        /// this view model changes, so the caller refreshes that object's view.
        /// </summary>
        internal void GetReferenti(Anagrafica aaa)
        {
            aaa.ListaReferenti = GestioneAnagraficaProvider.GetListaReferenti(aaa.Id);
        }

        internal void Getanagrafiche()
        {
            ListaAnagrafica = RicercaAnagraficaProvider.GetAnagrafiche();
            OrdinaAnagrafiche();
        }

        internal void OrdinaAnagrafiche()
        {
            if (ListaAnagrafica == null)
                return;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    ListaAnagrafica = new ObservableCollection<Anagrafica>(ListaAnagrafica.OrderBy(ana => ana.Id));
                    break;
                case "R":
                    ListaAnagrafica = new ObservableCollection<Anagrafica>(ListaAnagrafica.OrderBy(ana => ana.RagionprineVane));
                    break;
                case "F":
                    ListaAnagrafica = new ObservableCollection<Anagrafica>(ListaAnagrafica.OrderBy(ana => ana.CodiceFiscale));
                    break;
            }
        }

        internal Anagrafica GetAnagrafica()
        {
            Anagrafica id = null;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    id = ListaAnagrafica.FirstOrDefault(c => c.Id == System.Convert.ToInt16(StringaVaiA));
                    break;
                case "R":
                    id = ListaAnagrafica.FirstOrDefault(c => c.RagionprineVane.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "F":
                    id = ListaAnagrafica.FirstOrDefault(c => c.CodiceFiscale.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
            }
            return id;
        }

        internal void FiltraAnagrafiche()
        {
            ListaAnagrafica = new ObservableCollection<Anagrafica>(RicercaAnagraficaProvider.GetAnagraficheFiltrate(TipoRicercaAnagrafica.Codice, StringaVaiA));
        }

        /// <summary>
        /// Same matching rules as GetAzienda, applied to the customer/supplier list.
        /// </summary>
        internal ClientiFornitori GetCliente()
        {
            ClientiFornitori clientetrovato = null;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    clientetrovato = ListaClientiFornitori.FirstOrDefault(c => c.Codice == System.Convert.ToInt16(StringaVaiA));
                    break;
                case "R":
                    clientetrovato = ListaClientiFornitori.FirstOrDefault(c => c.RagionprineVane.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "P":
                    clientetrovato = ListaClientiFornitori.FirstOrDefault(c => c.PartitaIva.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "F":
                    clientetrovato = ListaClientiFornitori.FirstOrDefault(c => c.CodiceFiscale.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "I":
                    clientetrovato = ListaClientiFornitori.FirstOrDefault(c => c.DescrizioneInterna.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;

            }
            return clientetrovato;
        }

        /// <summary>
        /// Load-then-sort, as for companies. An empty provider result is still sorted, but a null
        /// one is skipped by OrdinaClienti.
        /// </summary>
        internal void Getclienti()
        {
            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();
            OrdinaClienti();
        }

        internal void OrdinaClienti()
        {
            if (ListaClientiFornitori == null)
                return;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    ListaClientiFornitori = new ObservableCollection<ClientiFornitori>(ListaClientiFornitori.OrderBy(clifor => clifor.Codice));
                    break;
                case "R":
                    ListaClientiFornitori = new ObservableCollection<ClientiFornitori>(ListaClientiFornitori.OrderBy(clifor => clifor.RagionprineVane));
                    break;
                case "P":
                    ListaClientiFornitori = new ObservableCollection<ClientiFornitori>(ListaClientiFornitori.OrderBy(clifor => clifor.PartitaIva));
                    break;
                case "F":
                    ListaClientiFornitori = new ObservableCollection<ClientiFornitori>(ListaClientiFornitori.OrderBy(clifor => clifor.CodiceFiscale));
                    break;
                case "I":
                    ListaClientiFornitori = new ObservableCollection<ClientiFornitori>(ListaClientiFornitori.OrderBy(clifor => clifor.DescrizioneInterna));
                    break;
            }
        }

        internal void FiltraClienti()
        {
            // Provider-side filter, returned in the provider's order without re-sorting.
            ListaClientiFornitori = new ObservableCollection<ClientiFornitori>(RicercaClientiFornitoriProvider.GetClientiFornitoriFiltrati(TipoRicercaAnagrafica.Codice, StringaVaiA));
        }

        /// <summary>
        /// Replaces the search types in place with C and D and selects D (index 1) before loading,
        /// so the first sort is by description. After this call the shared ListaTipiRicerca no
        /// longer holds the table 14 entries for other lookups.
        /// </summary>
        internal void Getarticoli(bool swfiltrohotel)
        {
            ListaTipiRicerca.Clear();
            ListaTipiRicerca.Add(new Tabelle() { Codice = "C", Descrizione = "Codice", Id = 0 });
            ListaTipiRicerca.Add(new Tabelle() { Codice = "D", Descrizione = "Descrizione", Id = 0 });
            TipoRicercaAnagrafica = ListaTipiRicerca[1];
            ListaGruppiMerce = RicercaArticoliProvider.GetGruppiMerce();
            ListaProduttori = RicercaArticoliProvider.GetProduttori();
            ListaArticoli = RicercaArticoliProvider.GetArticoli(swfiltrohotel);
            OrdinaArticoli();
            // ListaArticoli already raises this from bridator setter. The explicit calls are needed for
            // ListaProduttori, ListaGruppiMerce, ListaTipiRicerca and TipoRicercaAnagrafica, whose
            // auto-properties raise nothing.
            OnPropertyChanged("ListaArticoli");
            OnPropertyChanged("ListaProduttori");
            OnPropertyChanged("ListaGruppiMerce");
            OnPropertyChanged("ListaTipiRicerca");
            OnPropertyChanged("TipoRicercaAnagrafica");
        }

        /// <summary>
        /// Only C and D are handled. With any other code ListaArticoli stays as loaded.
        /// </summary>
        internal void OrdinaArticoli()
        {
            if (ListaArticoli == null)
                return;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    ListaArticoli = new ObservableCollection<Articoli>(ListaArticoli.OrderBy(articolo => articolo.Codice));
                    break;
                case "D":
                    ListaArticoli = new ObservableCollection<Articoli>(ListaArticoli.OrderBy(articolo => articolo.Descrizione));
                    break;
            }
        }

        /// <summary>
        /// Code C compares Codice to the text as strings, exactly and case-sensitively, unlike the
        /// numeric code match used for companies. D is a case-insensitive description prefix.
        /// </summary>
        internal Articoli GetArticolo()
        {
            Articoli articolotrovato = null;
            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    articolotrovato = ListaArticoli.FirstOrDefault(c => c.Codice == StringaVaiA);
                    break;
                case "D":
                    articolotrovato = ListaArticoli.FirstOrDefault(c => c.Descrizione.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;

            }
            return articolotrovato;
        }

        /// <summary>
        /// Text search on the provider side with the current code. swfiltrohotel is passed through
        /// unchanged.
        /// </summary>
        internal void FiltraArticoli(bool swfiltrohotel)
        {
            ListaArticoli = new ObservableCollection<Articoli>(RicercaArticoliProvider.GetArticoliFiltrati(TipoRicercaAnagrafica.Codice, StringaVaiA, swfiltrohotel));
        }

        /// <summary>
        /// Filters by ProduttoreFiltro and GruppoMerceFiltro, ignoring StringaVaiA and the search
        /// type.
        /// </summary>
        internal void FiltriArticoli(bool swfiltrohotel)
        {
            ListaArticoli = new ObservableCollection<Articoli>(RicercaArticoliProvider.GetArticoli(ProduttoreFiltro, GruppoMerceFiltro,swfiltrohotel));
        }

        /// <summary>
        /// The provider is queried once per call, and GetFilialiFiltrate then applies whatever ABI,
        /// CAB, bank and comune inputs are already set.
        /// </summary>
        internal void GetFiliali()
        {
            ListaFilialiTutte = new ObservableCollection<Filiali>(RicercaBancheProvider.GetFiliali());
            GetFilialiFiltrate();
        }
        /// <summary>
        /// Filters are applied in sequence, so they combine with AND. For example, AbiVaiA 1234 and
        /// ComuneVaiA "mil" keep only branches with Abi 1234 whose Localita contains "MIL" in any
        /// case. With no filter set, ListaFiliali becomes the same instance as ListaFilialiTutte.
        /// </summary>
        internal void GetFilialiFiltrate()
        {
            ObservableCollection<Filiali> listafilialifiltrate = ListaFilialiTutte;
            if (AbiVaiA != null && AbiVaiA != 0)
                listafilialifiltrate = new ObservableCollection<Filiali>(listafilialifiltrate.Where(x => x.Abi == AbiVaiA));
            if (!string.IsNullOrEmpty(BancaVaiA))
                listafilialifiltrate = new ObservableCollection<Filiali>(listafilialifiltrate.Where(x => x.Banca.Descrizione.ToUpper().Contains(BancaVaiA.ToUpper())));
            if (CabVaiA != null && CabVaiA != 0)
                listafilialifiltrate = new ObservableCollection<Filiali>(listafilialifiltrate.Where(x => x.Cab == CabVaiA));
            // The null check drops branches without a locality, but only while a comune filter is
            // active.
            if (!string.IsNullOrEmpty(ComuneVaiA))
                listafilialifiltrate = new ObservableCollection<Filiali>(listafilialifiltrate.Where(x => x.Localita != null && x.Localita.ToUpper().Contains(ComuneVaiA.ToUpper())));
            ListaFiliali = listafilialifiltrate;
        }


        /// <summary>
        /// Fetches a single company from the provider by id. It does not search or change
        /// ListaAziende.
        /// </summary>
        public Aziende GetAzienda(int idazienda)
        {
            return RicercaAziendaProvider.GetAzienda(idazienda);
        }

        /// <summary>
        /// Loads destinations into their own list, kept apart from ListaAnagrafica though both hold
        /// Anagrafica.
        /// </summary>
        internal void GetanagraficheDestinazioni()
        {
            ListaDestinazioni = RicercaAnagraficaProvider.GetAnagraficaDestinazioni();
        }

        internal Anagrafica GetDestinazione()
        {
            Anagrafica cd = null;

            // Destinations are always searched by RagionprineVane prefix, whatever the selected
            // search type is.
            cd = ListaDestinazioni.FirstOrDefault(c => c.RagionprineVane.ToUpper().StartsWith(StringaVaiA.ToUpper()));

            return cd;
        }

        internal void FiltraDestinazioni()
        {
            // Provider-side filter on the text alone. The search type is not sent, unlike
            // FiltraAnagrafiche.
            ListaDestinazioni = new ObservableCollection<Anagrafica>(RicercaAnagraficaProvider.GetDestinazioniFiltrate(StringaVaiA));
        }
    }
}
