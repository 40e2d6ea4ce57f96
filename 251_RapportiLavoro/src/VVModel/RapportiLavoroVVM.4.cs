/*
 * Sets up the view model behind the employment-relationship screens: a few bindable properties,
 * plus a constructor that fills many of the lookup lists the views bind to. The lists come from
 * three sources: fixed Tabelle entries built in code, tables read through
 * GestoreTabelle.GetTabelle, and queries on the RapportiLavoroProvider passed in. A few lists also
 * come from RicercaComuneProvider and GestioneDB. The constructor stores the provider in a field
 * and creates four commands bound to methods of this class. All of this runs in one pass at
 * construction, so the lists hold their entries before any view can read them.
 */
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaPaghe.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Libreria.Services;
using Libreria.ViewModel;
using RapportiLavoro.DataAccess;
using RapportiLavoro.Model;
using RapportiLavoro.View;
using RapportiLavoro.VVModel.GestioneContratto;
using RapportiLavoro.VVModel.GestioneDati;
using RapportiLavoro.VVModel.GestioneUScita;
using RapportiLavoro.VVModel.GestioneUScita.GestioneLIPE;
using RapportiLavoro.VVModel.GestioneUScita.GestioneSCNDL;
using RapportiLavoro.VVModel.GestioneUScita.GestioneUNimens;
using RapportiLavoro.VVModel.GestioneUScita.GestioneUNlav;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;

namespace RapportiLavoro.VVModel
{
    public partial class RapportiLavoroVVM  : ZENRELORModel
    {
        #region GESTIONE_DATI_RAPPORTO
        // DATI PER LA STAMPA DEL LIBRO UNICO
        public LingueConosciute LinguaCorrente
        {
            // Every setter raises PropertyChanged with bridator own property name, so the bound view
            // refreshes. The string must match the property name exactly.
            set
            {
                linguacorrente = value;
                base.OnPropertyChanged("LinguaCorrente");
            }
            get
            {
                return linguacorrente;
            }
        }
        /// <summary>
        /// Language proficiency levels. The constructor fills this list with three entries coded S,
        /// B and O. Assigning a new collection raises PropertyChanged; adding items to the existing
        /// one relies on ObservableCollection's own change events.
        /// </summary>
        public ObservableCollection<Tabelle> ListaLivelliLingua
        {
            set
            {
                listalivellilingua = value;
                base.OnPropertyChanged("ListaLivelliLingua");
            }
            get
            {
                return listalivellilingua;
            }
        }
        /// <summary>
        /// DataOdierna is a value type, so until something assigns it, it holds DateTime's default
        /// of 1 January of year 1. The constructor below does not set it.
        /// </summary>
        public DateTime DataOdierna
        {
            set
            {
                dataodierna = value;
                base.OnPropertyChanged("DataOdierna");
            }
            get
            {
                return dataodierna;
            }
        }
        #endregion
        #region GESTIONE_UNL
        /// <summary>
        /// The field starts as an empty collection, so reading it before any load gives zero items
        /// rather than null.
        /// </summary>
        private ObservableCollection<RapportiLavoroUnilav> listaunilav = new ObservableCollection<RapportiLavoroUnilav>();
        #endregion
        #region RAPPORTI DI LAVORO
        /// <summary>
        /// These ten flags are plain auto-properties that default to false. Unlike the properties
        /// above, their setters raise no PropertyChanged. A value changed from code therefore does
        /// not refresh a bound view on its own.
        /// </summary>
        public bool swStampaDatiAggiuntivi1 { get; set; }
        public bool swStampaDatiAggiuntivi2 { get; set; }
        public bool swStampaDatiAggiuntivi3 { get; set; }
        public bool swStampaDatiAggiuntivi4 { get; set; }
        public bool swStampaDatiAggiuntivi5 { get; set; }
        public bool swStampaDatiAggiuntivi6 { get; set; }
        public bool swStampaDatiAggiuntivi7 { get; set; }
        public bool swStampaDatiAggiuntivi8 { get; set; }
        public bool swStampaDatiAggiuntivi9 { get; set; }
        public bool swStampaDatiAggiuntivi10 { get; set; }
        #endregion        
        #region PROPRIETA_GENERALI
        //***************************************************************
        // VARIABILI GENERALI
        //***************************************************************
        public string PathDocumentoWeb
        {
            get { return pathdocumentoweb; }
            set
            {
                // The field is assigned before the notification is raised, so a listener that
                // reads the property inside the handler sees the new value.
                pathdocumentoweb = value;
                OnPropertyChanged("PathDocumentoWeb");
            }
        }
        public string DescrizioneDocumentoWeb
        {
            get { return descrizionedocumentoweb; }
            set
            {
                descrizionedocumentoweb = value;
                OnPropertyChanged("DescrizioneDocumentoWeb");
            }
        }
        /// <summary>
        /// The setter replaces the whole list and then notifies. Because this is a plain List,
        /// adding or removing items in place raises no change event, so a view refreshes only when
        /// a new list is assigned.
        /// </summary>
        public List<DipendentiInvioDocumenti> DipendentiInvioDocumenti
        {
            get { return dipendentiinviodocumenti; }
            set
            {
                dipendentiinviodocumenti = value;
                OnPropertyChanged("DipendentiInvioDocumenti");
            }
        }
        #endregion
        #region CONSTRUTTORE E METODI
        /// <summary>
        /// Fills the lookup lists and commands in one pass. The provider argument is used right
        /// away for GetAziende, then for GetTipiIncassi, GetSindacati and more, so a null argument
        /// throws at the first such call. Some steps depend on the ones before them: each blank
        /// entry is inserted only after its table has loaded, and TipoStampaElenchi is chosen only
        /// after TipiStampaElenchi holds its items.
        /// </summary>
        public RapportiLavoroVVM(RapportiLavoroProvider provider)
        {
            ListaTipiVeicoli = new ObservableCollection<Tabelle>();
            ListaTipiVeicoli.Add(new Tabelle() { Codice = "A",Descrizione = "AUTO"});
            ListaTipiVeicoli.Add(new Tabelle() { Codice = "M", Descrizione = "MOTO" });
            ListaLivelliLingua = new ObservableCollection<Tabelle>();
            ListaLivelliLingua.Add(new Tabelle() { Codice = "S", Descrizione = "SUFFICIENTE" });
            ListaLivelliLingua.Add(new Tabelle() { Codice = "B", Descrizione = "BUONO" });
            ListaLivelliLingua.Add(new Tabelle() { Codice = "O", Descrizione = "OTTIMO" });
            // ListaStati is a plain List whose first entry is an empty Tabelle with no properties
            // assigned. That gives the status combo a blank choice ahead of the six coded states.
            ListaStati = new List<Tabelle>();
            ListaStati.Add(new Tabelle());
            ListaStati.Add(new Tabelle() { Codice = "F", Descrizione = "In Forza" });
            ListaStati.Add(new Tabelle() { Codice = "L", Descrizione = "Licenziato" });
            ListaStati.Add(new Tabelle() { Codice = "S", Descrizione = "Sospeso" });
            ListaStati.Add(new Tabelle() { Codice = "T", Descrizione = "Attesa TFR" });
            ListaStati.Add(new Tabelle() { Codice = "I", Descrizione = "Attesa Incentivo all'esodo" });
            ListaStati.Add(new Tabelle() { Codice = "P", Descrizione = "Trasferito ad altra azienda" });
            // The default status filter is F, the first coded state in ListaStati, so the list
            // opens on relationships with that status.
            StatoFiltro = "F";
            // The view filter is attached only when FiltroRapporti already holds text at this
            // point. When it is null or empty, ListaRapportiView.Filter is left unassigned here.
            if (!string.IsNullOrEmpty(FiltroRapporti))
                ListaRapportiView.Filter = ListaRapportiViewFiltro;
            // The provider is kept in the field for later calls. The loads in this constructor use
            // the parameter, which is the same object.
            this.provider = provider;
            // PRIMILE A CARICARE TUTTE LE AZIENDE DATORI DELLA SOCIETà
            ListaAziende = provider.GetAziende();
            // Copies the global current company id and keeps null when none is set. The cast gives
            // both branches of the conditional the type int?, so the expression compiles whether
            // or not a value is present.
            IdAziendaCorrente = InfoGlobali.IdAziendaCorrente == null ? null : (int?)InfoGlobali.IdAziendaCorrente;
            // Tipi Detrazioni
            ListaTipiDetrazioni = new List<Tabelle>();
            // Five deduction methods, each keyed by a distinct one-letter code: O, V, N, P and R.
            ListaTipiDetrazioni.Add(new Tabelle() { Codice = "O", Descrizione = "A Dodicesimi" });
            ListaTipiDetrazioni.Add(new Tabelle() { Codice = "V", Descrizione = "Anno Precedente" });
            ListaTipiDetrazioni.Add(new Tabelle() { Codice = "N", Descrizione = "Non Applicata" });
            ListaTipiDetrazioni.Add(new Tabelle() { Codice = "P", Descrizione = "Proiezione Mese" });
            ListaTipiDetrazioni.Add(new Tabelle() { Codice = "R", Descrizione = "Reddito Presunto" });
            //***********************************************************************************************
            // QUI VANNO CARICATE LE SOLE TABELLE SECONDARIE
            //***********************************************************************************************
            // Riguardano i dati anagrafici del dipendente
            ListaStatoCivile = GestoreTabelle.GetTabelle((short)DDTabelle.StatoCivile, OrdineTabelle.Ordinediid);
            // The second argument sets the sort order. Civil status keeps id order, while study
            // titles and kinship relations come back alphabetical.
            ListaTitoliDiStudio = GestoreTabelle.GetTabelle((short)DDTabelle.TitoloDiStudio, OrdineTabelle.Alfabetico);
            ListaRelazioniParentela = GestoreTabelle.GetTabelle((short)DDTabelle.RelazioneParentela, OrdineTabelle.Alfabetico);
            // USER CONTROL CARICATI ALL'APERTURA DEL RAPPORTO
            ListaUCCentrali = new List<UserControl>();
            // SETTORE GESTIONE RAPPORTO
            EsciPageCommand = new DelegateCommand(o => ChiudiGestioneRapporto(), o => true);
            // Like EsciPageCommand above, CambiaPageCommand can always execute. Of the four
            // commands, only NuovoRapportoCommand has a real condition, which it checks through
            // AbilitaNuovoRapportoCommand.
            CambiaPageCommand = new DelegateCommand(o => GestioneRapportoPrincipale(),o => true);
            NuovoRapportoCommand = new DelegateCommand(o => NuovoRapporto(), o => AbilitaNuovoRapportoCommand());
            StoricoProrogheCommand = new DelegateCommand(o => StoricoProroghe(), o => true);
            //***********************************************************************************************
            // QUESTE TABELLE SONO CARICATE A RICHIESTA SU ALTRE PAGINE
            //***********************************************************************************************
            // SETTORE GESTIONE RAPPORTO
            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            // SETTORE GESTIONE CEDOLINO
            ListaDocumentiEC = GestoreTabelle.GetTabelle((short)DDTabelle.DocumentiAutorizzasioneECE);
            // The blank entry is inserted at index 0 after loading, so it is always the first
            // choice. Bridator Codice is null, so choosing it stores null rather than an empty code.
            ListaDocumentiEC.Insert(0,new Tabelle() { Codice = null, Descrizione = string.Empty});
            // This list is loaded by its DDTabelle id cast to short, the same way as the documents
            // list above.
            ListaMotiviPermessoEC = GestoreTabelle.GetTabelle((short)DDTabelle.MotiviPermessoSoggiornoECE);
            // The same null-coded blank entry goes at index 0, so a MotiviPermessoEC choice can
            // also be left unset.
            ListaMotiviPermessoEC.Insert(0, new Tabelle() { Codice = null, Descrizione = string.Empty });
            // Payment types come from the provider rather than from GestoreTabelle.
            ListaTipiIncassi = provider.GetTipiIncassi();
            // SETTORE UNIFICATO LAVORO
            TipiAssunzioneUniemens = GestoreTabelle.GetTabelle((short) DDTabelle.TipiAssunzioneUniemens);
            TipiLicenziamentoUniemens = GestoreTabelle.GetTabelle((short)DDTabelle.TipiLicenziamentoUniemens);
            TipiLavoratoreUniemens = GestoreTabelle.GetTabelle((short)DDTabelle.TipiLavoratoreUniemens);
            TipiLavoratoreStatisticoUniemens = GestoreTabelle.GetTabelle((short)DDTabelle.TipiLavoratoreStatisticoUniemens);
            TipiVardatori = GestoreTabelle.GetTabelle((short)DDTabelle.AziendeContrattoMarittimo); // 3.0
            QualificheProfessionali = GestoreTabelle.GetTabelle((short)DDTabelle.QualificaProfessionale); // 3.0
            Questure = GestoreTabelle.GetTabelle((short)DDTabelle.Questure);
            // The blank row is inserted after the load, as for ListaDocumentiEC, so it sits at
            // index 0 ahead of every loaded Questure row and carries a null Codice.
            Questure.Insert(0, new Tabelle() { Codice = null, Descrizione = string.Empty });
            // Comuni, and ListaNazioni at the end, are read through static calls on
            // RicercaComuneProvider, not through the provider argument.
            Comuni = RicercaComuneProvider.GetComuni();
            CategorieUnimare = GestoreTabelle.GetTabelle((short)DDTabelle.CategoriaMarittima);
            Capitanerie = GestoreTabelle.GetTabelle((short)DDTabelle.Capitanerie);
            LuoghiStipula = GestoreTabelle.GetTabelle((short)DDTabelle.TipoLuogoContratto);
            // SETTORE UNIFICATO LAVORO PARASUBORDINATI
            TipiCompensiCollaboratori = new ObservableCollection<Tabelle>();
            // Six compensation periods, listed from Annuale down to Mensile. The order in the list
            // is the order offered to the user, not alphabetical.
            TipiCompensiCollaboratori.Add(new Tabelle() { Codice = "A", Descrizione = "Annuale" });
            TipiCompensiCollaboratori.Add(new Tabelle() { Codice = "S", Descrizione = "Semestrale" });
            TipiCompensiCollaboratori.Add(new Tabelle() { Codice = "Q", Descrizione = "Quadrimestrale" });
            TipiCompensiCollaboratori.Add(new Tabelle() { Codice = "T", Descrizione = "Trimestrale" });
            TipiCompensiCollaboratori.Add(new Tabelle() { Codice = "B", Descrizione = "Bimestrale" });
            TipiCompensiCollaboratori.Add(new Tabelle() { Codice = "M", Descrizione = "Mensile" });
            TipiMinimali = new ObservableCollection<Tabelle>();
            // TipiMinimali reuses codes M and A with the same labels as the compensation periods,
            // but in a separate collection. It adds P and N, for four entries in all.
            TipiMinimali.Add(new Tabelle() { Codice = "M", Descrizione = "Mensile" });
            TipiMinimali.Add(new Tabelle() { Codice = "A", Descrizione = "Annuale" });
            TipiMinimali.Add(new Tabelle() { Codice = "P", Descrizione = "Periodo" });
            TipiMinimali.Add(new Tabelle() { Codice = "N", Descrizione = "Non Applicato" });
            // Both collaborator lists for Uniemens are read from GestoreTabelle, with no blank
            // entry inserted.
            TipiRapportoCollaboratoriUniemens = GestoreTabelle.GetTabelle((short)DDTabelle.TipiRapportoCollaboratoriUniemens);
            TipiAttivitaCollaboratoriUniemens = GestoreTabelle.GetTabelle((short)DDTabelle.TipiAttivitaCollatoriUniemens);
            // SETTORE RATEI
            AnniSelezione = new ObservableCollection<int>();
            // Years from 2010 through 2030 inclusive: x starts at 2010 and stops before 2031,
            // which gives 21 entries.
            for (int x = 2010; x < 2031; x++)
                AnniSelezione.Add(x);
            // AnnoCorrente is set after the year list is built. A global year outside 2010–2030
            // has no matching item in AnniSelezione to select.
            AnnoCorrente = InfoGlobali.AnnoCorrente;
            TipoMesiApplicazioneRatei = new ObservableCollection<Tabelle>();
            // Three application modes for instalments: N, A and T.
            TipoMesiApplicazioneRatei.Add(new Tabelle() { Codice = "N", Descrizione = "12 Mesi" });
            TipoMesiApplicazioneRatei.Add(new Tabelle() { Codice = "A", Descrizione = "Anche Tredicesima" });
            TipoMesiApplicazioneRatei.Add(new Tabelle() { Codice = "T", Descrizione = "Tutti i Mesi" });
            SituazioneRatei = new ObservableCollection<Tabelle>();
            // Instalment states: A, S and E. The code S also appears in ListaStati, but these are
            // separate lists, so it is matched only within this one.
            SituazioneRatei.Add(new Tabelle() { Codice = "A", Descrizione = "Aperto" });
            SituazioneRatei.Add(new Tabelle() { Codice = "S", Descrizione = "Sospeso" });
            SituazioneRatei.Add(new Tabelle() { Codice = "E", Descrizione = "Estinto" });
            TipiRatei = new ObservableCollection<Tabelle>();
            // Eleven one-letter instalment types, all different, so a code identifies exactly one
            // type within TipiRatei.
            TipiRatei.Add(new Tabelle() { Codice = "T", Descrizione = "Trattenuta Conto Terzi" });
            TipiRatei.Add(new Tabelle() { Codice = "A", Descrizione = "Prestito Aziendale" });
            TipiRatei.Add(new Tabelle() { Codice = "C", Descrizione = "Competenza" });
            TipiRatei.Add(new Tabelle() { Codice = "R", Descrizione = "Recupero mese precedente" });
            TipiRatei.Add(new Tabelle() { Codice = "N", Descrizione = "Recupero ANF" });
            TipiRatei.Add(new Tabelle() { Codice = "F", Descrizione = "Arretrati ANF" });
            TipiRatei.Add(new Tabelle() { Codice = "E", Descrizione = "Netto mese precedente" });
            TipiRatei.Add(new Tabelle() { Codice = "D", Descrizione = "Conguaglio debito" });
            TipiRatei.Add(new Tabelle() { Codice = "B", Descrizione = "Conguaglio credito" });
            TipiRatei.Add(new Tabelle() { Codice = "M", Descrizione = "Assegno mantenimento coniuge" });
            TipiRatei.Add(new Tabelle() { Codice = "I", Descrizione = "Assegno mantenimento figli" });
            // SETTORE POLIZZE ASSICURATIVE
            AltreAssicurazioniCollaboratori = GestoreTabelle.GetTabelle((short)DDTabelle.AltreAssicurazioniUniemensCollaboratori);
            // SETTORE U.NLAV
            TipiUnilav = new ObservableCollection<Tabelle>();
            // 1 , Assunzione, "A",
            TipiUnilav.Add(new Tabelle() { Id = (int)TipiUnilavEnum.ASSUNZIONE, Descrizione = "Assunzione" });
            // 2 , Licenziamento, "L",
            TipiUnilav.Add(new Tabelle() { Id = (int)TipiUnilavEnum.LICENZIAMENTO, Descrizione = "Licenziamento" });
            // 3 , Proroga, "P",
            TipiUnilav.Add(new Tabelle() { Id = (int)TipiUnilavEnum.PROROGA, Descrizione = "Proroga" });
            // 5 , Assunzione solo per Vardatori, "V",
            TipiUnilav.Add(new Tabelle() { Id = (int)TipiUnilavEnum.SOLODIPENDENTE, Descrizione = "VARDATORI" });
            // 6 , Distacco, "D",  
            TipiUnilav.Add(new Tabelle() { Id = (int)TipiUnilavEnum.DISTACCO, Descrizione = "Distacco" });
            // Le Trasformazioni sono delle proroghe, quindi codOB = 3 modOB = "P" DEVONO ESSERE QUELLE 
            TipiLicenziamentiUnilav = GestoreTabelle.GetTabelle((short)DDTabelle.LicenziamentoUnilav);
            // Unlike TipiUnilav just above, whose entries carry an Id from TipiUnilavEnum and no
            // Codice, these two lists are loaded from tables through GestoreTabelle by DDTabelle
            // id.
            TipiTrasformazioniUnilav = GestoreTabelle.GetTabelle((short)DDTabelle.TrasformazioniUnilav);
            // SETTORE EDILIZIA
            ListaMansioniEdili = GestoreTabelle.GetTabelle((short)DDTabelle.Mansioni);
            // The building-sector lists, mansioni and qualifiche, both come from GestoreTabelle
            // with no blank entry added.
            ListaQualificheEdili = GestoreTabelle.GetTabelle((short)DDTabelle.QualificheEdili);
            // DATI SINDACALI
            ListaSindacati = provider.GetSindacati();
            TipiMaturazioneFerie = new ObservableCollection<Tabelle>();
            // Holiday and leave accrual use the same three codes, O, G and N, built as separate
            // collections so each list can be bound and changed on bridator own.
            TipiMaturazioneFerie.Add(new Tabelle() {Codice = "O", Descrizione = "Ad ore" });
            TipiMaturazioneFerie.Add(new Tabelle() { Codice = "G", Descrizione = "A giorni" });
            TipiMaturazioneFerie.Add(new Tabelle() { Codice = "N", Descrizione = "Non Maturati" });
            TipiMaturazionePermessi = new ObservableCollection<Tabelle>();
            TipiMaturazionePermessi.Add(new Tabelle() { Codice = "O", Descrizione = "Ad ore" });
            TipiMaturazionePermessi.Add(new Tabelle() { Codice = "G", Descrizione = "A giorni" });
            TipiMaturazionePermessi.Add(new Tabelle() { Codice = "N", Descrizione = "Non Maturati" });

            // DATI CEDOLINO GENERALI
            TipiSceltaTFR = GestoreTabelle.GetTabelle((short)DDTabelle.SceltaTFR, ValoreNullo.NonConsiderare);
            ListaTipiIscrizioneFondo = new ObservableCollection<Tabelle>();
            // This blank choice has Codice set to string.Empty, not null as in ListaDocumentiEC or
            // Questure. Code that tests the selected Codice against null will not match it.
            ListaTipiIscrizioneFondo.Add(new Tabelle() { Codice = string.Empty, Descrizione = string.Empty });
            ListaTipiIscrizioneFondo.Add(new Tabelle() { Codice = "NO", Descrizione = "NON ISCRITTO A PREVIDENZA COMPLEMENTARE ANTE 31/12/2006" });
            ListaTipiIscrizioneFondo.Add(new Tabelle() { Codice = "S2", Descrizione = "ISCRITTO A PREVID. COMPL. ANTE 31/12/2006, SENZA VERSAMENTO INTEGRALE O DI UNA QUOTA DI TFR" });
            ListaTipiIscrizioneFondo.Add(new Tabelle() { Codice = "S1", Descrizione = "ISCRITTO A PREVID. COMPL. ANTE 31/12/2006, CON VERSAMENTO INTEGRALE O DI UNA QUOTA DI TFR" });
            ListaOneri = GestoreTabelle.GetTabelle((short)DDTabelle.Oneri, ValoreNullo.NonConsiderare);
            // DATI APPRENDISTATO
            ListaTipiApprendistato = GestoreTabelle.GetTabelle((short)DDTabelle.TipiApprendistato, ValoreNullo.Considerare);
            ListaTipiAgevolazioniApprendistato = GestoreTabelle.GetTabelle((short)DDTabelle.TipiStatoAgevolazioniApprendistato, ValoreNullo.Considerare);
            // ALTRI DATI RELATIVI AL CONTRATTO
            ListaFondi = provider.GetFondi();
            // DATI DI PRODUZIONE
            CentriDiCosto = provider.GetCentriDiCosto();
            TipiRetribuzione = provider.GetTipiRetribuzione();
            // Incentive types come from GestioneDB.CaricaDatiFiles with two type arguments, a
            // third loading route besides GestoreTabelle and the provider.
            TipiIncentivi = GestioneDB.CaricaDatiFiles<Incentiviinps, incentiviinps>();
            EntiIncentivo = new ObservableCollection<Tabelle>();
            // EntiIncentivo holds 22 entries: H00 first, then H01 to H21 in ascending code order,
            // all built in code.
            EntiIncentivo.Add(new Tabelle() { Codice = "H00" , Descrizione = "Stato"});
            EntiIncentivo.Add(new Tabelle() { Codice = "H01", Descrizione = "Abruzzo" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H02", Descrizione = "Basilicata" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H03", Descrizione = "Calabria" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H04", Descrizione = "Campania" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H05", Descrizione = "Emilia Romagna" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H06", Descrizione = "Friuli Venezia Giulia" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H07", Descrizione = "Lazio" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H08", Descrizione = "Liguria" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H09", Descrizione = "Lombardia" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H10", Descrizione = "Marche" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H11", Descrizione = "Molise" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H12", Descrizione = "Piemonte" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H13", Descrizione = "Puglia" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H14", Descrizione = "Sardegna" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H15", Descrizione = "Sicilia" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H16", Descrizione = "Toscana" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H17", Descrizione = "Umbria" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H18", Descrizione = "Valle d'Aosta" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H19", Descrizione = "Veneto" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H20", Descrizione = "Provincia auton. Trento" });
            EntiIncentivo.Add(new Tabelle() { Codice = "H21", Descrizione = "Provincia auton. Bolzano" });
            // STAMPA ANF
            TipiStampaANF = new ObservableCollection<Tabelle>();
            // Two ANF print types, S and V.
            TipiStampaANF.Add(new Tabelle() { Codice = "S", Descrizione = "Domanda di Assegno per il Nucleo Familiare" });
            TipiStampaANF.Add(new Tabelle() { Codice = "V", Descrizione = "Variazione Situazione Nucleo Familiare" });
            // STAMPA ELENCHI AZIENDALI ELENCO
            TipiStagionali = new ObservableCollection<Tabelle>();
            // Four seasonal worker types, coded T, G, S and X, built in code for the company list
            // printouts.
            TipiStagionali.Add(new Tabelle() { Codice = "T", Descrizione = "Stagionale assunto per attività di cui al D.P.R. n. 1525/1963" });
            TipiStagionali.Add(new Tabelle() { Codice = "G", Descrizione = "Stagionale assunto dal 01.01.2013 al 31.12.2015, per attività definite da avvisi comuni e da CCNNLL stipulati entro il 31.12.2011" });
            TipiStagionali.Add(new Tabelle() { Codice = "S", Descrizione = "Stagionale (restanti tipologie)" });
            TipiStagionali.Add(new Tabelle() { Codice = "X", Descrizione = "Lavoratori Extra" });
            TipiStampaElenchi = new ObservableCollection<Tabelle>();
            TipiStampaElenchi.Add(new Tabelle() { Codice = "A", Descrizione = "Dipendenti assunti con data licenziamento" });
            TipiStampaElenchi.Add(new Tabelle() { Codice = "E", Descrizione = "Elenco" });
            TipiStampaElenchi.Add(new Tabelle() { Codice = "D", Descrizione = "Dipendenti in forza nell'anno" });
            // Preselects the first print type, code A. FirstOrDefault would return null only for
            // an empty list, and three items have just been added.
            TipoStampaElenchi = TipiStampaElenchi.FirstOrDefault();

            OrdinamentiStampaElenchi = new ObservableCollection<Tabelle>();
            // Sort orders for the list printouts: A, D and P.
            OrdinamentiStampaElenchi.Add(new Tabelle() { Codice = "A", Descrizione = "Alfabetico" });
            OrdinamentiStampaElenchi.Add(new Tabelle() { Codice = "D", Descrizione = "Data Assunzione" });
            OrdinamentiStampaElenchi.Add(new Tabelle() { Codice = "P", Descrizione = "Progressivo Assunzione" });
            // STAMPE EXTRA
            TipiStampeExtra = new ObservableCollection<Tabelle>();
            // These entries set Id 1 to 3 and leave Codice unassigned, so a selection is told
            // apart by Id, as with TipiUnilav.
            TipiStampeExtra.Add(new Tabelle() { Id = 1, Descrizione = "Comunicazione Assunzioni" });
            TipiStampeExtra.Add(new Tabelle() { Id = 2, Descrizione = "Riepilogo Extra" });
            TipiStampeExtra.Add(new Tabelle() { Id = 3, Descrizione = "Riepilogo Giornate Extra" });
            // TIPI ORDINAMENTO EXTRA
            TipiOrdinamentoExtra = new ObservableCollection<Tabelle>();
            // Sort orders for the extra printouts, A and D, kept in their own collection apart
            // from OrdinamentiStampaElenchi.
            TipiOrdinamentoExtra.Add(new Tabelle() { Codice = "A", Descrizione = "Alfabetico" });
            TipiOrdinamentoExtra.Add(new Tabelle() { Codice = "D", Descrizione = "Per data" });
            // TIPI CONVENZIONE
            TipiPromotori = GestoreTabelle.GetTabelle((short)DDTabelle.TipiConvenzione, ValoreNullo.NonConsiderare);
            // CATEGORIE TIROCINIO
            CategorieTirocinio = GestoreTabelle.GetTabelle((short)DDTabelle.CategorieTirocinio, ValoreNullo.NonConsiderare);
            // TIPI TIROCINIO
            TipologieTirocinio = new ObservableCollection<Tabelle>();
            // A blank Tabelle comes first, as in ListaStati, so no tirocinio type has to be
            // chosen.
            TipologieTirocinio.Add(new Tabelle());
            TipologieTirocinio.Add(new Tabelle() { Codice = "A", Descrizione = "TIROCINIO FORMATIVO E DI ORIENTAMENTO" });
            TipologieTirocinio.Add(new Tabelle() { Codice = "B", Descrizione = "TIROCINIO DI INSERIMENTO/REINSERIMENTO LAVORATIVO" });
            // DOCUMENTI FINE LAVORO DIPENDENTI ONLINE
            TipiRettifiche730 = new List<Tabelle>();
            // TipiRettifiche730 is a plain List, like ListaStati and ListaTipiDetrazioni, so items
            // added later raise no collection-change event. It holds six codes: I1 to I3, then R1
            // to R3.
            TipiRettifiche730.Add(new Tabelle() { Codice = "I1", Descrizione = "Integrativo Tipo 1" });
            TipiRettifiche730.Add(new Tabelle() { Codice = "I2", Descrizione = "Integrativo Tipo 2" });
            TipiRettifiche730.Add(new Tabelle() { Codice = "I3", Descrizione = "Integrativo Tipo 3" });
            TipiRettifiche730.Add(new Tabelle() { Codice = "R1", Descrizione = "Rettificativo Tipo 1" });
            TipiRettifiche730.Add(new Tabelle() { Codice = "R2", Descrizione = "Rettificativo Tipo 2" });
            TipiRettifiche730.Add(new Tabelle() { Codice = "R3", Descrizione = "Rettificativo Tipo 3" });
            ListaNazioni = RicercaComuneProvider.GetNazioni();
            // Resets swcalcoloarretraticig to false as the last step, after every list has been
            // loaded.
            swcalcoloarretraticig = false;
        }
        #endregion
	}
}
