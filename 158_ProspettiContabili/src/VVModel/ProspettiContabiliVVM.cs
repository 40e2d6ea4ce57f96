/*
 * View model of a WPF screen that builds accounting statements for a chosen company and period,
 * prints them through RDLC reports, keeps the mapping from statement rows to ledger accounts, and
 * exports those mappings as a CSV file. Selecting a company through AziendaCorrente loads its
 * activities, positions, contracts and qualifications, which every later step uses as lookup
 * lists. CalcoloProspettoContabile queries the provider with the criteria held in
 * GestioneProspettoContabile, filters each record, merges it into a group chosen by the grouping
 * code '1' to '7' and adds section totals. StampaProspettoContabile then flattens the groups into
 * per-section tables linked by IdProspetto. GestioneProspettoContabile is shared, mutable state
 * that the calculation and print methods both write, and row descriptions come from the system and
 * user PROSPDIT tables merged together. A company must be selected before the commands run, since
 * they read AziendaCorrente directly.
 */
using Controlli.Command;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Main.DataAccess;
using Microsoft.Data.SqlClient;
using ProspettiContabili.DataAccess;
using ProspettiContabili.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using Documents = System.Windows.Documents;
using Controlli;

namespace ProspettiContabili.VVModel
{
    /// <summary>
    /// Every bindable property below follows one pattern: store the value in the backing field,
    /// then raise OnPropertyChanged with the caller's name so the view refreshes. No setter
    /// compares old and new values, so assigning the same value notifies again. AziendaCorrente
    /// adds loading side effects to this pattern.
    /// </summary>
    public class ProspettiContabiliVVM : ZENRELORModel
    {        
        /// <summary>
        /// Data access object given to the constructor. Most database reads and writes of the
        /// screen go through it, apart from the table lookups made through GestoreTabelle and
        /// TabellaParametri and the company and registry searches.
        /// </summary>
        private ProspettiContabiliProvider provider;
        /// <summary>
        /// Navigation stack of in-screen pages. GestioneInterfacciamenti pushes the mapping page
        /// onto it through InfoPage.VediPage, and Esci hands the same stack to InfoPage.EsciPage to
        /// step back.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// The six commands are bound by the view. Each one wraps a single public method, and each
        /// can-execute delegate returns true, so the view model never disables any of them.
        /// </summary>
        public DelegateCommand CalcoloCommand { get; private set; }
        public DelegateCommand VersamentiCommand { get; private set; }
        public DelegateCommand InterfacciamentiCommand { get; set; }
        public DelegateCommand EsportazioneCommand { get; set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        private GestioneProspettoContabile gestioneprospettocontabile;
        /// <summary>
        /// Criteria passed to the provider: grouping code, month range, year, company, activity,
        /// cost centre, qualification, insured qualification, employee, position and processing
        /// flags. CalcoloProspettoContabile and ProspettoVersamenti write the company, year and
        /// month range into it before every query.
        /// </summary>
        public GestioneProspettoContabile GestioneProspettoContabile
        {
            get { return gestioneprospettocontabile; }
            set
            {
                gestioneprospettocontabile = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged();
            }
        }

        private int mesecorrente;
        /// <summary>
        /// Working month, taken at construction from InfoGlobali.MeseAnnoCorrente. With
        /// swSoloMeseCorrente set it becomes both ends of the month range. It also names the export
        /// folder as two digits after the four-digit year, so month 4 gives '04'.
        /// </summary>
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged();
            }
        }

        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged();
            }
        }

        private Anagrafica anagraficaazienda;
        public Anagrafica AnagraficaAzienda
        {
            get { return anagraficaazienda; }
            set
            {
                anagraficaazienda = value;
                OnPropertyChanged();
            }
        }

        private Aziende aziendacorrente;
        /// <summary>
        /// Selecting a company loads everything that depends on it. VediAltriDati fills activities,
        /// positions, contracts, employees and qualifications, and then the company's registry
        /// record is read. Assigning null skips the loads and keeps the lists of the previous
        /// company. The property change is raised only after the loads have finished.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;

                if (AziendaCorrente != null)
                {
                    VediAltriDati();
                    AnagraficaAzienda = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                }

                OnPropertyChanged();
            }
        }


        private Aziendeattivita attivitacorrente;
        /// <summary>
        /// Set to the first activity of the company each time CaricaAttivita runs. It is null when
        /// the company has no activities.
        /// </summary>
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Tabelle> listaraggrupamento;
        /// <summary>
        /// Grouping choices built in the constructor. The Codice strings '1' to '7' are the keys
        /// tested by every switch in the calculation, print and export methods.
        /// </summary>
        public ObservableCollection<Tabelle> ListaRaggrupamento
        {
            get { return listaraggrupamento; }
            set
            {
                listaraggrupamento = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Aziendeposizioni> listaposizioni;
        public ObservableCollection<Aziendeposizioni> ListaPosizioni
        {
            get { return listaposizioni; }
            set
            {
                listaposizioni = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Centricosto> listacentricosto;
        public ObservableCollection<Centricosto> ListaCentriCosto
        {
            get { return listacentricosto; }
            set
            {
                listacentricosto = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Qualifiche> listaqualifiche;
        /// <summary>
        /// Qualifications of the current company. Each one carries the insured-qualification code
        /// that links it to ListaQualificheAssicurative.
        /// </summary>
        public ObservableCollection<Qualifiche> ListaQualifiche
        {
            get { return listaqualifiche; }
            set
            {
                listaqualifiche = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Tabelle> listaqualificheassicurativedescrizioni;
        /// <summary>
        /// The full table 32 ordered by code, loaded once in the constructor. VediAltriDati takes
        /// insured-qualification descriptions from it.
        /// </summary>
        public ObservableCollection<Tabelle> ListaQualificheAssicurativeDescrizioni
        {
            get { return listaqualificheassicurativedescrizioni; }
            set
            {
                listaqualificheassicurativedescrizioni = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Tabelle> listaqualificheassicurative;
        /// <summary>
        /// Holds only the insured-qualification codes used by the current company's qualifications,
        /// with a single entry per code.
        /// </summary>
        public ObservableCollection<Tabelle> ListaQualificheAssicurative
        {
            get { return listaqualificheassicurative; }
            set
            {
                listaqualificheassicurative = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Tabelle> listaprospetticontabilidescrizioni;
        /// <summary>
        /// Rows of table 90. AggiungiProspettoContabileDettaglio looks up a new row's description
        /// here with the code built as section plus two-digit row number; for example, section 'FP'
        /// row 5 gives 'FP05'.
        /// </summary>
        public ObservableCollection<Tabelle> ListaProspettiContabiliDescrizioni
        {
            get { return listaprospetticontabilidescrizioni; }
            set
            {
                listaprospetticontabilidescrizioni = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<RapportiLavoro> listarapportilavoro;
        /// <summary>
        /// Work contracts of the current company, each carrying its person record. The calculation
        /// and print use it to go from a statement's contract Id to the person.
        /// </summary>
        public ObservableCollection<RapportiLavoro> ListaRapportiLavoro
        {
            get { return listarapportilavoro; }
            set
            {
                listarapportilavoro = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Tabelle> listadipendenti;
        /// <summary>
        /// Built in VediAltriDati from the contracts. Id and Codice both hold the person's
        /// Anagrafica Id, and Descrizione holds the name. The Dipendente filter and the '6'
        /// grouping compare against this Id.
        /// </summary>
        public ObservableCollection<Tabelle> ListaDipendenti
        {
            get { return listadipendenti; }
            set
            {
                listadipendenti = value;
                OnPropertyChanged();
            }
        }


        private bool swtabellaexportcsv;
        public bool swTabellaExportCSV
        {
            get { return swtabellaexportcsv; }
            set
            {
                swtabellaexportcsv = value;
                OnPropertyChanged();
            }
        }

        private Table tabellaexportcsv;
        public Table TabellaExportCSV
        {
            get { return tabellaexportcsv; }
            set
            { tabellaexportcsv = value;
                OnPropertyChanged("Tabella");
            }
        }

        private int rigotabellaexportcsv;
        public int RigoTabellaExportCSV
        {
            get { return rigotabellaexportcsv; }
            set
            {
                rigotabellaexportcsv = value;
                OnPropertyChanged();
            }
        }


        private bool swcolonnavuotatabellaexportcsv;
        public bool swColonnaVuotaTabellaExportCSV
        {
            get { return swcolonnavuotatabellaexportcsv; }
            set
            {
                swcolonnavuotatabellaexportcsv = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<ProspettiContabili.Model.ProspettiContabili> listaprospetticontabili;
        /// <summary>
        /// Result of the last calculation: one merged statement per group, each with its detail
        /// rows sorted by section, sub-section and row. StampaProspettoContabile reads it as it
        /// stands.
        /// </summary>
        public ObservableCollection<ProspettiContabili.Model.ProspettiContabili> ListaProspettiContabili
        {
            get { return listaprospetticontabili; }
            set
            {
                listaprospetticontabili = value;
                OnPropertyChanged();
            }
        }

        private ProspettiContabili.Model.ProspettiContabili prospettocontabilecorrente;
        public ProspettiContabili.Model.ProspettiContabili ProspettoContabileCorrente
        {
            get { return prospettocontabilecorrente; }
            set
            { prospettocontabilecorrente = value;
                OnPropertyChanged();
            }
        }

        private ICollectionView prospetticontabiliview;
        public ICollectionView ProspettiContabiliView
        {
            get { return prospetticontabiliview; }
            set
            {
                prospetticontabiliview = value;
                OnPropertyChanged();
            }
        }

        private ICollectionView prospetticontabilidettaglioview;
        public ICollectionView ProspettiContabiliDettaglioView
        {
            get { return prospetticontabilidettaglioview; }
            set
            {
                prospetticontabilidettaglioview = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<ProspettiContabiliVersamenti> listapcversamenti;
        /// <summary>
        /// Payment (F24) rows of the last calculation or payment print. CalcoloProspettoContabile
        /// leaves it empty unless the grouping is by company and a single month is selected.
        /// </summary>
        public ObservableCollection<ProspettiContabiliVersamenti> ListaPCVersamenti
        {
            get { return listapcversamenti; }
            set
            {
                listapcversamenti = value;
                OnPropertyChanged();
            }
        }

        private bool swesterno;
        /// <summary>
        /// Marks use of the view model outside the interactive screen; when it is true,
        /// CaricaAttivita does not switch the global current company. It is separate from the
        /// swesterno parameter of CalcoloProspettoContabile and StampaProspettoContabile, which
        /// shadows this field inside those two methods.
        /// </summary>
        public bool swEsterno
        {
            get { return swesterno; }
            set
            {
                swesterno = value;
                OnPropertyChanged();
            }
        }


        private ObservableCollection<DescrizioniProspetto> listadescrizioni;
        /// <summary>
        /// Every row code of the merged PROSPDIT tables, with the mappings that belong to it.
        /// GestioneInterfacciamenti and Esportazione each rebuild it from scratch.
        /// </summary>
        public ObservableCollection<DescrizioniProspetto> ListaDescrizioni
        {
            get { return listadescrizioni; }
            set
            {
                listadescrizioni = value;
                OnPropertyChanged();
            }
        }

        private DescrizioniProspetto descrizioneprospettocorrente;
        /// <summary>
        /// Row code selected on the mapping page. Aggiungi, Aggiorna, Cancella and
        /// AggiornaDescrizione all work on it.
        /// </summary>
        public DescrizioniProspetto DescrizioneProspettoCorrente
        {
            get { return descrizioneprospettocorrente; }
            set
            {
                descrizioneprospettocorrente = value;
                OnPropertyChanged();
            }
        }

        private Prospetticontabiliinterfacciamenti interfacciamentocorrente;
        /// <summary>
        /// Mapping being edited. It is either a new one created by Aggiungi (Id 0) or an existing
        /// one passed to Modifica.
        /// </summary>
        public Prospetticontabiliinterfacciamenti InterfacciamentoCorrente
        {
            get { return interfacciamentocorrente; }
            set
            {
                interfacciamentocorrente = value;
                OnPropertyChanged();
            }
        }


        private ObservableCollection<Tabelle> listasegni;
        /// <summary>
        /// Offers the D and A signs of a mapping. ListaTipiValore adds 'S', which Esportazione
        /// reads as Valore1 minus Valore2.
        /// </summary>
        public ObservableCollection<Tabelle> ListaSegni
        {
            get { return listasegni; }
            set
            {
                listasegni = value;
                OnPropertyChanged();
            }
        }

        private ObservableCollection<Tabelle> listatipivalore;
        public ObservableCollection<Tabelle> ListaTipiValore
        {
            get { return listatipivalore; }
            set
            {
                listatipivalore = value;
                OnPropertyChanged();
            }
        }

        /// <summary>
        /// Sets up the period, the commands, the company-independent lookup lists and the default
        /// criteria. Order matters here: ListaRaggrupamento and ListaCentriCosto must exist before
        /// GestioneProspettoContabile takes its defaults from them.
        /// </summary>
        public ProspettiContabiliVVM(ProspettiContabiliProvider provider)
        {
            this.provider = provider;

            // Page stack used for in-screen navigation. 20 is only bridator initial capacity.
            ListaUC = new Stack<UserControl>(20);
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            MeseCorrente = mese;
            AnnoCorrente = anno;

            EsciCommand = new DelegateCommand(delegate (object o)
            {
                Esci();
            },
            delegate (object o)
            {
                return true;
            });

            CalcoloCommand = new DelegateCommand(delegate (object o)
            {
                CalcoloProspettoContabile();
            },
            delegate (object o)
            {
                return true;
            });

            VersamentiCommand = new DelegateCommand(delegate (object o)
            {
                ProspettoVersamenti();
            },
            delegate (object o)
            {
                return true;
            });

            InterfacciamentiCommand = new DelegateCommand(delegate (object o)
            {
                GestioneInterfacciamenti();
            },
            delegate (object o)
            {
                return true;
            });

            EsportazioneCommand = new DelegateCommand(delegate (object o)
            {
                Esportazione();
            },
            delegate (object o)
            {
                return true;
            });

            ChiudiCommand = new DelegateCommand(delegate (object o)
            {

                ChiudiPage();
            },
            delegate (object o)
            {
                return true;
            });


            // These lists do not depend on the company, so they are loaded once here.
            // Company-dependent lists are loaded only when AziendaCorrente is assigned.
            ListaCentriCosto = provider.GetListaCentriCosto();
            ListaQualificheAssicurativeDescrizioni = GestoreTabelle.GetTabelle(32, OrdineTabelle.Codice, ValoreNullo.NO);
            ListaProspettiContabiliDescrizioni = GestoreTabelle.GetTabelle(90);

            ListaAziende = RicercaAziendaProvider.GetAziende();

            ListaRaggrupamento = new ObservableCollection<Tabelle>();
            ListaRaggrupamento.Add(new Tabelle { Codice = "1", Descrizione = "Azienda" });
            ListaRaggrupamento.Add(new Tabelle { Codice = "2", Descrizione = "Attività" });
            ListaRaggrupamento.Add(new Tabelle { Codice = "3", Descrizione = "Centro di costo" });
            ListaRaggrupamento.Add(new Tabelle { Codice = "4", Descrizione = "Qualifica" });
            ListaRaggrupamento.Add(new Tabelle { Codice = "5", Descrizione = "Qualifica assicurativa" });
            ListaRaggrupamento.Add(new Tabelle { Codice = "6", Descrizione = "Dipendente" });
            ListaRaggrupamento.Add(new Tabelle { Codice = "7", Descrizione = "Centro di costo/qualifica assicurativa" });

            ListaSegni = new ObservableCollection<Tabelle>();
            ListaSegni.Add(new Tabelle { Codice = "D", Descrizione = "DARE" });
            ListaSegni.Add(new Tabelle { Codice = "A", Descrizione = "AVERE" });

            ListaTipiValore = new ObservableCollection<Tabelle>();
            ListaTipiValore.Add(new Tabelle { Codice = "D", Descrizione = "DARE" });
            ListaTipiValore.Add(new Tabelle { Codice = "A", Descrizione = "AVERE" });
            ListaTipiValore.Add(new Tabelle { Codice = "S", Descrizione = "SALDO" });

            // Default criteria: group by company ('1'), current month only, and all three
            // processing-kind flags set.
            GestioneProspettoContabile = new GestioneProspettoContabile();
            GestioneProspettoContabile.TipoRaggruppamento = ListaRaggrupamento.FirstOrDefault();
            GestioneProspettoContabile.swSoloMeseCorrente = true;
            GestioneProspettoContabile.swOrdinaria = true;
            GestioneProspettoContabile.swMensilitaAggiuntive = true;
            GestioneProspettoContabile.swUlterioreElaborazione = true;
            // The default cost centre is picked from ListaCentriCosto by its description. When no
            // entry matches, CentroCosto stays null, and a null CentroCosto applies no cost-centre
            // filter in CalcoloProspettoContabile.
            if (ListaCentriCosto != null)
                GestioneProspettoContabile.CentroCosto = ListaCentriCosto.FirstOrDefault(z => z.Descrizione == "");
            // With this licence code the tax section starts out excluded. That makes
            // StampaProspettoContabile set NascondiF24 to 'S'.
            if (InfoGlobali.LicenzaUso == "834")
                GestioneProspettoContabile.swEscludiTributi = true;
        }

        /// <summary>
        /// Opens the company search dialog; a cancelled search changes nothing. The global current
        /// company and the user refresh are updated before AziendaCorrente is assigned. As a
        /// result, CaricaAttivita finds the two Ids equal and does not run AggiornaUtenti a second
        /// time.
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda WPFRicercaAzienda = new WPFRicercaAzienda();
            Aziende aziendecerca = WPFRicercaAzienda.ShowDialog();
            if (aziendecerca == null)
                return;
            InfoGlobali.IdAziendaCorrente = (short)aziendecerca.Id;
            InfoGlobali.AziendaCorrente = aziendecerca.RagionprineVane;
            CambioAziendaProvider cambioaziendaprovider = new CambioAziendaProvider();
            cambioaziendaprovider.AggiornaUtenti();
            AziendaCorrente = aziendecerca;
        }

        /// <summary>
        /// Loads the company's activities and positions first, then its contracts and
        /// qualifications, and derives two de-duplicated lookups from them. It requires a non-null
        /// AziendaCorrente, which the property setter checks before calling it.
        /// </summary>
        private void VediAltriDati()
        {
            CaricaAttivita();
            ListaRapportiLavoro = provider.GetRapportiLavoro(AziendaCorrente.Id);
            ListaDipendenti = new ObservableCollection<Tabelle>();
            // A person with several contracts appears only once. The search on Anagrafica Id finds
            // the entry made for the first contract, so the person's later contracts add nothing.
            foreach (RapportiLavoro record in ListaRapportiLavoro)
            {
                Tabelle rapporto = ListaDipendenti.FirstOrDefault(z => z.Id == record.Anagrafica.Id);
                if (rapporto == null)
                {
                    rapporto = new Tabelle();
                    rapporto.Id = record.Anagrafica.Id;
                    rapporto.Codice = record.Anagrafica.Id.ToString();
                    rapporto.Descrizione = record.Anagrafica.RagionprineVane;
                    ListaDipendenti.Add(rapporto);
                }
            }
            ListaQualifiche = provider.GetListaQualifiche(AziendaCorrente.Id);
            ListaQualificheAssicurative = new ObservableCollection<Tabelle>();
            // Qualifications that share an insured code produce a single entry; three
            // qualifications with codes A, A and B give two entries. The description is taken from
            // ListaQualificheAssicurativeDescrizioni by the same code.
            foreach (Qualifiche record in ListaQualifiche)
            {
                Tabelle rapporto = ListaQualificheAssicurative.FirstOrDefault(z => z.Codice == record.QualificaAssicurativa);
                if (rapporto == null)
                {
                    rapporto = new Tabelle();
                    rapporto.Codice = record.QualificaAssicurativa;
                    rapporto.Descrizione = ListaQualificheAssicurativeDescrizioni.FirstOrDefault(z => z.Codice == record.QualificaAssicurativa).Descrizione;
                    ListaQualificheAssicurative.Add(rapporto);
                }
            }
        }

        /// <summary>
        /// Reloads the activities and positions of AziendaCorrente and resets the position filter
        /// to null, so a position chosen for a previous company is never carried over. The global
        /// current company is switched only in interactive mode, when the field swesterno is false,
        /// and only when it differs from the selection.
        /// </summary>
        private void CaricaAttivita()
        {
            if (AziendaCorrente == null)
                return;

            if (InfoGlobali.IdAziendaCorrente != (short)AziendaCorrente.Id && swesterno == false)
            {
                InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                InfoGlobali.AziendaCorrente = AziendaCorrente.RagionprineVane;
                CambioAziendaProvider cambioaziendaprovider = new CambioAziendaProvider();
                cambioaziendaprovider.AggiornaUtenti();
            }

            ListaAttivita = provider.GetListaAttivita(AziendaCorrente.Id);
            AttivitaCorrente = ListaAttivita.FirstOrDefault();
            ListaPosizioni = provider.GetListaPosizioni(AziendaCorrente.Id);
            GestioneProspettoContabile.IdAziendePosizioni = null;
        }

        /// <summary>
        /// Interactive entry point used by CalcoloCommand. It calculates the statements and then
        /// opens the print dialog.
        /// </summary>
        public void CalcoloProspettoContabile()
        {
            CalcoloProspettoContabile(false);
        }

        /// <summary>
        /// Works in four stages. It queries the provider with the criteria, optionally keeps only
        /// records of the chosen position, then filters each record and merges it into the group
        /// selected by TipoRaggruppamento.Codice. Last, it sorts the rows of every group. When the
        /// parameter swesterno is true, no print is started.
        /// </summary>
        public void CalcoloProspettoContabile(bool swesterno)
        {
            GestioneProspettoContabile.Azienda = AziendaCorrente;
            // In single-month mode the range is forced to MeseCorrente through MeseCorrente for
            // the queries and set back to 0 afterwards. Otherwise DalMese and AlMese keep the
            // values the user entered.
            if (GestioneProspettoContabile.swSoloMeseCorrente)
            {
                GestioneProspettoContabile.DalMese = (short)MeseCorrente;
                GestioneProspettoContabile.AlMese = (short)MeseCorrente;
            }
            GestioneProspettoContabile.Anno = (short)AnnoCorrente;
            ObservableCollection<ProspettiContabili.Model.ProspettiContabili> listaprospetti = provider.GetProspettiContabili(GestioneProspettoContabile);

            // Position filter: a record is kept only if its activity is found in ListaAttivita and
            // that activity's ListaPosizioni contains the chosen position Id. Records whose
            // activity is not found are dropped.
            if (GestioneProspettoContabile.IdAziendePosizioni != null)
            {
                ObservableCollection<ProspettiContabili.Model.ProspettiContabili> listaappoggio = new ObservableCollection<ProspettiContabili.Model.ProspettiContabili>(listaprospetti);
                listaprospetti = new ObservableCollection<ProspettiContabili.Model.ProspettiContabili>();
                foreach(ProspettiContabili.Model.ProspettiContabili item in listaappoggio)
                {
                    Aziendeattivita aziendeattivita = ListaAttivita.FirstOrDefault(x => x.Id == item.IdAziendeAttivita);
                    if (aziendeattivita != null)
                    {
                        if (aziendeattivita.ListaPosizioni.FirstOrDefault(x => x.Id == GestioneProspettoContabile.IdAziendePosizioni) != null)
                            listaprospetti.Add(item);
                    }
                }
            }

            // Payments are read only for the company grouping over a single month. In every other
            // case the list stays empty, and the print then has no F24 rows.
            ListaPCVersamenti = new ObservableCollection<ProspettiContabiliVersamenti>();
            if (GestioneProspettoContabile.TipoRaggruppamento.Codice == "1" && GestioneProspettoContabile.swSoloMeseCorrente)
                ListaPCVersamenti = provider.GetProspettiContabiliVersamenti(GestioneProspettoContabile);

            if (GestioneProspettoContabile.swSoloMeseCorrente)
            {
                GestioneProspettoContabile.DalMese = 0;
                GestioneProspettoContabile.AlMese = 0;
            }

            // Row descriptions come from the system PROSPDIT table plus the user's own PROSPDIT
            // parameters, sorted by Codice. OrderBy is stable, so when both hold the same code the
            // system entry comes first and wins the FirstOrDefault lookups below.
            ObservableCollection<Tabelle> listadescrizioniprospetti = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle("PROSPDIT"));

            ObservableCollection<Tabelle> listadescrizioniprospettiuser = TabellaParametri.LetturaTabella<Tabelle>("PROSPDIT", new Tabelle());
            listadescrizioniprospettiuser = new ObservableCollection<Tabelle>(listadescrizioniprospettiuser);
            listadescrizioniprospetti = new ObservableCollection<Tabelle>(listadescrizioniprospetti.Concat(listadescrizioniprospettiuser).OrderBy(z => z.Codice));

            if (listaprospetti != null)
            {
                ListaProspettiContabili = new ObservableCollection<ProspettiContabili.Model.ProspettiContabili>();
                foreach (ProspettiContabili.Model.ProspettiContabili record in listaprospetti)
                {
                    // swtest starts true, and each criterion the record fails sets it to false.
                    // Criteria left null are not applied at all.
                    bool swtest = true;
                    Tabelle dipendente = null;
                    // The employee is resolved through the work contract to bridator person entry in
                    // ListaDipendenti, which holds one entry per person.
                    if (record.IdRapportoLavoro.IsNullOrZero() == false)
                    {
                        RapportiLavoro rapportilavoroappoggio = ListaRapportiLavoro.FirstOrDefault(z => z.Id == record.IdRapportoLavoro);
                        dipendente = ListaDipendenti.FirstOrDefault(z => z.Id == rapportilavoroappoggio.Anagrafica.Id);
                    }

                    // Grouping by cost centre ('3') drops records that have no cost centre. The
                    // 'SENZA CENTRO DI COSTO' label further down therefore appears only for a
                    // centre Id that is not found in ListaCentriCosto.
                    if (GestioneProspettoContabile.TipoRaggruppamento.Codice == "3" && record.IdCentroCosto == null)
                        swtest = false;

                    if (GestioneProspettoContabile.Attivita != null && GestioneProspettoContabile.Attivita.Id != record.IdAziendeAttivita)
                        swtest = false;
                    if (GestioneProspettoContabile.CentroCosto != null && GestioneProspettoContabile.CentroCosto.Id != record.IdCentroCosto)
                        swtest = false;
                    if (GestioneProspettoContabile.Qualifica != null && GestioneProspettoContabile.Qualifica.Id != record.IdQualifica)
                        swtest = false;
                    // The insured qualification is compared by Codice, because the record keeps it
                    // as a code rather than as an Id.
                    if (GestioneProspettoContabile.QualificaAssicurativa != null && GestioneProspettoContabile.QualificaAssicurativa.Codice != record.IdQualificaAssicurativa)
                        swtest = false;
                    if (GestioneProspettoContabile.Dipendente != null && GestioneProspettoContabile.Dipendente.Id != dipendente.Id)
                        swtest = false;

                    if (swtest)
                    {
                        ProspettiContabili.Model.ProspettiContabili appoggio = null;

                        // Resolves the record's insured qualification through its qualification,
                        // for use in the '5' key and label. It stays null when the record has no
                        // qualification.
                        Tabelle qualassicurativa = null;
                        if (record.IdQualifica.IsNullOrZero() == false)
                        {
                            Qualifiche qualifica = ListaQualifiche.FirstOrDefault(q => q.Id == record.IdQualifica);
                            if (qualifica != null)
                                qualassicurativa = ListaQualificheAssicurative.FirstOrDefault(z => z.Codice == qualifica.QualificaAssicurativa);
                        }

                        // Finds the existing group for this record. The keys are: '1' a single
                        // group, '2' activity, '3' cost centre, '4' qualification, '5' insured
                        // code, '6' person, '7' cost centre plus insured code. For example, with
                        // '2', records of activities 10, 12 and 10 produce two groups, and the
                        // third record merges into the first.
                        switch (GestioneProspettoContabile.TipoRaggruppamento.Codice)
                        {
                            case "1":
                                appoggio = ListaProspettiContabili.FirstOrDefault();
                                break;
                            case "2":
                                appoggio = ListaProspettiContabili.FirstOrDefault(z => z.IdAziendeAttivita == record.IdAziendeAttivita);
                                break;
                            case "3":
                                appoggio = ListaProspettiContabili.FirstOrDefault(z => z.IdCentroCosto == record.IdCentroCosto);
                                break;
                            case "4":
                                appoggio = ListaProspettiContabili.FirstOrDefault(z => z.IdQualifica == record.IdQualifica);
                                break;
                            case "5":
                                appoggio = ListaProspettiContabili.FirstOrDefault(z => z.IdQualificaAssicurativa == qualassicurativa.Codice);
                                break;
                            case "6":
                                // Group statements store the person's Anagrafica Id in
                                // IdRapportoLavoro, set when the group is created. The match is
                                // therefore on dipendente.Id, and two contracts of the same person
                                // share one group.
                                appoggio = ListaProspettiContabili.FirstOrDefault(z => z.IdRapportoLavoro == dipendente.Id);
                                break;
                            case "7":
                                appoggio = ListaProspettiContabili.FirstOrDefault(z => z.IdCentroCosto == record.IdCentroCosto && z.IdQualificaAssicurativa == record.IdQualificaAssicurativa);
                                break;
                        }

                        // Creates a new group. It copies the record's keys and builds
                        // TipoRaggruppamento as the grouping description followed by a label; for
                        // '2' the label is the activity code and name.
                        if (appoggio == null)
                        {
                            appoggio = new ProspettiContabili.Model.ProspettiContabili();
                            appoggio.IdAziendeAttivita = record.IdAziendeAttivita;

                            RapportiLavoro rapportilavoroappoggio = ListaRapportiLavoro.FirstOrDefault(z => z.Id == record.IdRapportoLavoro);
                            if (rapportilavoroappoggio != null)
                                appoggio.IdRapportoLavoro = rapportilavoroappoggio.Anagrafica.Id;
                            appoggio.IdQualifica = record.IdQualifica;
                            appoggio.IdCentroCosto = record.IdCentroCosto;
                            if (!record.IdQualifica.IsNullOrZero())
                                appoggio.IdQualificaAssicurativa = ListaQualifiche.FirstOrDefault(q => q.Id == record.IdQualifica).QualificaAssicurativa;
                            appoggio.TipoRaggruppamento = GestioneProspettoContabile.TipoRaggruppamento.Descrizione;
                            switch (GestioneProspettoContabile.TipoRaggruppamento.Codice)
                            {
                                case "2":
                                    Aziendeattivita attivita = ListaAttivita.FirstOrDefault(z => z.Id == record.IdAziendeAttivita);
                                    appoggio.TipoRaggruppamento += " " + attivita.Codice.ToString() + " " + attivita.Descrizione;
                                    break;
                                case "3":
                                    Centricosto appoggiocentrocosto = ListaCentriCosto.FirstOrDefault(z => z.Id == record.IdCentroCosto);
                                    if (appoggiocentrocosto != null)
                                    {
                                        appoggio.TipoRaggruppamento += " " + appoggiocentrocosto.Descrizione;
                                    }
                                    else
                                    {
                                        appoggio.TipoRaggruppamento += "SENZA CENTRO DI COSTO";
                                    }
                                    break;
                                case "4":
                                    Qualifiche qualifica = ListaQualifiche.FirstOrDefault(z => z.Id == record.IdQualifica);
                                    appoggio.TipoRaggruppamento += " " + qualifica.Codice + " " + qualifica.Descrizione;
                                    break;
                                case "5":
                                    appoggio.TipoRaggruppamento += " " + qualassicurativa.Codice + " " + qualassicurativa.Descrizione;
                                    break;
                                case "6":
                                    appoggio.TipoRaggruppamento += " " + rapportilavoroappoggio.ProgressivoAssunzione.ToString() + " " + rapportilavoroappoggio.Anagrafica.RagionprineVane;
                                    break;
                                case "7":
                                    Centricosto appoggiocentrocosto1 = ListaCentriCosto.FirstOrDefault(z => z.Id == record.IdCentroCosto);
                                    if (appoggiocentrocosto1 != null)
                                    {
                                        // For '7' the label replaces the grouping description
                                        // instead of extending it. It holds the cost-centre name,
                                        // then the insured code and its description.
                                        appoggio.TipoRaggruppamento = appoggiocentrocosto1.Descrizione;
                                    } else
                                    {
                                        appoggio.TipoRaggruppamento = "SENZA CENTRO DI COSTO";
                                    }
                                    Tabelle rapportilavoroassicurativa = ListaQualificheAssicurative.FirstOrDefault(z => z.Codice == record.IdQualificaAssicurativa);
                                    appoggio.TipoRaggruppamento += " " + rapportilavoroassicurativa.Codice + " " + rapportilavoroassicurativa.Descrizione;
                                    break;
                            }
                            ListaProspettiContabili.Add(appoggio);
                            appoggio.ProspettiContabiliDettaglio = new ObservableCollection<ProspettiContabiliDettaglio>();
                        }

                        // Source rows are merged in sub-section order, then row order; null
                        // sub-sections sort first under the default nullable comparer. For each
                        // row, the group first gets a placeholder matched on section and row only,
                        // with its description from table 90. The row is then searched again, this
                        // time including the sub-section.
                        foreach (ProspettiContabiliDettaglio recordpcd in record.ProspettiContabiliDettaglio.OrderBy(o=>o.SottoSezione).ThenBy(z => z.Rigo))
                        {
                            AggiungiProspettoContabileDettaglio(appoggio, recordpcd.Sezione, recordpcd.Rigo, recordpcd.SottoSezione);

                            ProspettiContabiliDettaglio pdittagliocorrente = null;
                            if (recordpcd.SottoSezione == null)
                                pdittagliocorrente = appoggio.ProspettiContabiliDettaglio.FirstOrDefault(z => z.Rigo == recordpcd.Rigo && z.Sezione == recordpcd.Sezione);
                            else
                                pdittagliocorrente = appoggio.ProspettiContabiliDettaglio.FirstOrDefault(z => z.Rigo == recordpcd.Rigo && z.Sezione == recordpcd.Sezione && z.SottoSezione == recordpcd.SottoSezione);

                            // No row with this sub-section exists yet, so one is created. As a
                            // result, the same section and row number under two different
                            // sub-sections stay as two separate rows.
                            if (pdittagliocorrente == null)
                            {
                                pdittagliocorrente = new ProspettiContabiliDettaglio { Sezione = recordpcd.Sezione, SottoSezione = recordpcd.SottoSezione, Rigo = recordpcd.Rigo };
                                appoggio.ProspettiContabiliDettaglio.Add(pdittagliocorrente);
                            }

                            // An empty merged row takes the source description. Otherwise,
                            // including when the source has none, the PROSPDIT code is built as
                            // section, sub-section digit (0 when null) and three-digit row, and
                            // any match replaces the description. Example: section 'SA',
                            // sub-section 2, row 15 gives 'SA2015'.
                            if (pdittagliocorrente.Descrizione == null && recordpcd.Descrizione != null)
                            {
                                pdittagliocorrente.Descrizione = recordpcd.Descrizione;
                            }
                            else
                            {
                                string codice = pdittagliocorrente.Sezione + ((int?)pdittagliocorrente.SottoSezione).ToInt().ToString("0") + pdittagliocorrente.Rigo.ToString("000");
                                Tabelle appgriz = listadescrizioniprospetti.FirstOrDefault(x => x.Codice == codice);
                                if (appgriz != null)
                                    pdittagliocorrente.Descrizione = listadescrizioniprospetti.FirstOrDefault(x => x.Codice == codice).Descrizione;
                            }

                            // Both amounts are folded into the group row through AggiungiValore,
                            // so the row combines the values of every record merged into it.
                            pdittagliocorrente.Valore1 = pdittagliocorrente.Valore1.AggiungiValore(recordpcd.Valore1);
                            pdittagliocorrente.Valore2 = pdittagliocorrente.Valore2.AggiungiValore(recordpcd.Valore2);
                        }
                        record.ProspettiContabiliDettaglio = new ObservableCollection<ProspettiContabiliDettaglio>(record.ProspettiContabiliDettaglio.OrderBy(o => o.SottoSezione).ThenBy(z => z.Rigo));

                        decimal totaleappoggio = 0;
                        totaleappoggio = 0;
                        // The totals are taken from the source record's rows, not from the merged
                        // group. Each record's total is added to the group's TOTALI row, so the
                        // group total is the sum of all bridator records.
                        foreach (ProspettiContabiliDettaglio recordpcd in record.ProspettiContabiliDettaglio.Where(z => z.Sezione == "FP"))
                        {
                            // FP rows numbered below 4 are added and rows from 4 upward are
                            // subtracted. For example, rows 1 = 100, 2 = 50 and 4 = 30 give 120,
                            // which goes into FP row 5. A zero result adds no TOTALI row.
                            if (recordpcd.Rigo < 4)
                                totaleappoggio += (decimal)recordpcd.Valore1;
                            else
                                totaleappoggio -= (decimal)recordpcd.Valore1;
                        }
                        if (totaleappoggio != 0)
                            AggiungiProspettoContabileTotali(appoggio, "FP", 5, totaleappoggio, 0);

                        totaleappoggio = 0;
                        // EB and sections E3 to E6 are plain sums of Valore1. Each sum is stored
                        // in row 3 of its own section.
                        foreach (ProspettiContabiliDettaglio recordpcd in record.ProspettiContabiliDettaglio.Where(z => z.Sezione == "EB"))
                            totaleappoggio += (decimal)recordpcd.Valore1;
                        if (totaleappoggio != 0)
                            AggiungiProspettoContabileTotali(appoggio, "EB", 3, totaleappoggio, 0);

                        // e runs through 3, 4, 5 and 6, producing the section names 'E3' to 'E6'.
                        for (int e = 3; e < 7; e++)
                        {
                            string sezioneE = "E" + e.ToString();
                            totaleappoggio = 0;
                            foreach (ProspettiContabiliDettaglio recordpcd in record.ProspettiContabiliDettaglio.Where(z => z.Sezione == sezioneE))
                                totaleappoggio += (decimal)recordpcd.Valore1;
                            if (totaleappoggio != 0)
                                AggiungiProspettoContabileTotali(appoggio, sezioneE, 3, totaleappoggio, 0);
                        }
                    }
                }
            }

            // Sets the final order of each group's rows: section code, then sub-section, then row.
            // Both the print and the view show rows in this order.
            foreach (ProspettiContabili.Model.ProspettiContabili item in ListaProspettiContabili)
            {
                item.ProspettiContabiliDettaglio = new ObservableCollection<ProspettiContabiliDettaglio>(item.ProspettiContabiliDettaglio.OrderBy(o => o.Sezione).ThenBy(o => o.SottoSezione).ThenBy(o => o.Rigo));
            }

            // Only interactive calls print at this point. With swesterno true, the result stays in
            // ListaProspettiContabili for StampaProspettoContabile(true).
            if (swesterno == false)
                StampaProspettoContabile(swesterno);
        }

        /// <summary>
        /// Makes sure a row with this section and row number exists in the statement, matching on
        /// those two fields only; an existing row is left untouched. A new row starts at zero in
        /// both values and takes its table 90 description with code section plus two-digit row, so
        /// 'E3' row 3 gives 'E303'. It returns nothing, so callers search the collection again.
        /// </summary>
        private void AggiungiProspettoContabileDettaglio(ProspettiContabili.Model.ProspettiContabili record, string sezione, int rigo, byte? sottosezione)
        {
            ProspettiContabiliDettaglio proscontdett = record.ProspettiContabiliDettaglio.FirstOrDefault(z => z.Rigo == rigo && z.Sezione == sezione);
            if (proscontdett == null)
            {
                proscontdett = new ProspettiContabiliDettaglio();
                proscontdett.Rigo = (short)rigo;
                proscontdett.Sezione = sezione;
                proscontdett.SottoSezione = sottosezione;
                string codice = sezione + rigo.ToString("00");

                Tabelle rigoverificato = ListaProspettiContabiliDescrizioni.FirstOrDefault(z => z.Codice == codice);
                if (rigoverificato != null)
                    proscontdett.Descrizione = ListaProspettiContabiliDescrizioni.FirstOrDefault(z => z.Codice == codice).Descrizione;
                proscontdett.Valore1 = 0;
                proscontdett.Valore2 = 0;
                record.ProspettiContabiliDettaglio.Add(proscontdett);
            }
        }

        /// <summary>
        /// Adds totale1 and totale2 to the row with this section and row number, creating it as a
        /// 'TOTALI' row at zero when it is missing. Repeated calls accumulate: two records with FP
        /// totals of 120 and 80 leave 200 in FP row 5. Every call in this file passes 0 as totale2.
        /// </summary>
        private void AggiungiProspettoContabileTotali(ProspettiContabili.Model.ProspettiContabili record, string sezione, int rigo, decimal totale1, decimal totale2)
        {
            ProspettiContabiliDettaglio proscontdett = record.ProspettiContabiliDettaglio.FirstOrDefault(z => z.Rigo == rigo && z.Sezione == sezione);
            if (proscontdett == null)
            {
                proscontdett = new ProspettiContabiliDettaglio();
                proscontdett.Rigo = (short)rigo;
                proscontdett.Sezione = sezione;
                proscontdett.Descrizione = "TOTALI";
                proscontdett.Valore1 = 0;
                proscontdett.Valore2 = 0;
                record.ProspettiContabiliDettaglio.Add(proscontdett);
            }
            proscontdett.Valore1 = proscontdett.Valore1 + (decimal)totale1;
            proscontdett.Valore2 = proscontdett.Valore2 + (decimal)totale2;
        }

        /// <summary>
        /// Prints only the payment (F24) rows for the current criteria, without calculating any
        /// statements. It builds one header with IdProspetto 1, links every payment row to it, and
        /// shows the ProspettiContabiliVersamenti.rdlc report with PDF output enabled.
        /// </summary>
        public void ProspettoVersamenti()
        {
            GestioneProspettoContabile.Azienda = AziendaCorrente;
            if (GestioneProspettoContabile.swSoloMeseCorrente)
            {
                GestioneProspettoContabile.DalMese = (short)MeseCorrente;
                GestioneProspettoContabile.AlMese = (short)MeseCorrente;
            }
            GestioneProspettoContabile.Anno = (short)AnnoCorrente;

            ListaPCVersamenti = provider.GetProspettiContabiliVersamenti(GestioneProspettoContabile);

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport parametri = new ParametriReport();

            ObservableCollection<StampaProspetto> listaspetto = new ObservableCollection<StampaProspetto>();
            ObservableCollection<StampaProspettoF24> listaf24 = new ObservableCollection<StampaProspettoF24>();

            // The header names MeseCorrente and AnnoCorrente in single-month mode and the range
            // DalMese to AlMese otherwise. In both cases it ends with the grouping description in
            // lower case.
            string intestazioneprospetto = "Prospetto versamenti mese " + MeseCorrente.ToString() + "/" + AnnoCorrente.ToString() + " per " + GestioneProspettoContabile.TipoRaggruppamento.Descrizione.ToLower();
            if (!GestioneProspettoContabile.swSoloMeseCorrente)
                intestazioneprospetto = "Prospetto versamenti dal mese " + GestioneProspettoContabile.DalMese.ToString() + " al mese " + GestioneProspettoContabile.AlMese.ToString()
                                + "/" + AnnoCorrente.ToString() + " per " + GestioneProspettoContabile.TipoRaggruppamento.Descrizione.ToLower();

            StampaProspetto stampaprospetto = new StampaProspetto();
            stampaprospetto.IdProspetto = 1;
            stampaprospetto.NomeAzienda = AziendaCorrente.RagionprineVane;
            stampaprospetto.IntestazioneProspetto = intestazioneprospetto;
            listaspetto.Add(stampaprospetto);

            foreach(ProspettiContabiliVersamenti item in ListaPCVersamenti)
            {
                // Each payment row is tied to the single header and then copied into a
                // StampaProspettoF24 through GestioneDB.CopiaProprieta.
                item.IdProspetto = listaspetto.First().IdProspetto;
                StampaProspettoF24 stampaprospettocorrente = new StampaProspettoF24();
                GestioneDB.CopiaProprieta(item, stampaprospettocorrente);
                listaf24.Add(stampaprospettocorrente);
            }

            List<object> appoggio = new List<object>();
            appoggio.Add(listaspetto);
            appoggio.Add(listaf24);

            ObservableCollection<object> listatabelleEsterne = new ObservableCollection<object>();
            listatabelleEsterne.Add("ProspettiContabiliF24");

            ElsatixRepo rsr = new ElsatixRepo("ProspettiContabili", appoggio, @"ProspettiContabiliVersamenti.rdlc", listaparametri, swpdf: true, listatabelleEsterne);
            // The export path is 'Azienda' plus the four-digit company code, then the four-digit
            // year and two-digit month. For example, company code 42 gives 'Azienda 0042'.
            rsr.PathExport = "Azienda " + AziendaCorrente.Codice.ToString("0000") + "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
            rsr.NomeExport = "Prospetti Contabili Versamenti";
            rsr.ShowDialog();
        }

        /// <summary>
        /// Turns ListaProspettiContabili into the flat data sets of ProspettiContabili.rdlc: one
        /// header per statement plus one table per section, with every row carrying its statement's
        /// IdProspetto. With swesterno false it opens the report dialog. With true it writes a PDF
        /// into the shared export folder without any dialog.
        /// </summary>
        public void StampaProspettoContabile(bool swesterno)
        {
            // An empty result ends silently in external mode and with a message in interactive
            // mode. Past this point the list holds at least one statement, which the F24 linking
            // below relies on.
            if (swesterno)
            {
                if (ListaProspettiContabili.Count == 0)
                    return;
            }
            else
            {
                if (ListaProspettiContabili.Count() == 0)
                {
                    MessageBox.Show("Attenzione non esistono prospetti per questo raggruppamento.", InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport parametri = new ParametriReport();
            // Each Nascondi parameter is 'N' when at least one statement has rows in that section
            // and 'S' otherwise. This lets the report hide sections that are empty in every
            // statement.
            parametri.Nome = "NascondiCE";
            parametri.Valore = ListaProspettiContabili.FirstOrDefault(x => x.ProspettiContabiliDettaglio.Where(z => z.Sezione == "CE").ToList().Count != 0) != null ? "N" : "S";
            listaparametri.Add(parametri);
            parametri = new ParametriReport();
            parametri.Nome = "NascondiFP";
            parametri.Valore = ListaProspettiContabili.FirstOrDefault(x => x.ProspettiContabiliDettaglio.Where(z => z.Sezione == "FP").ToList().Count != 0) != null ? "N" : "S";
            listaparametri.Add(parametri);
            parametri = new ParametriReport();
            parametri.Nome = "NascondiEB";
            parametri.Valore = ListaProspettiContabili.FirstOrDefault(x => x.ProspettiContabiliDettaglio.Where(z => z.Sezione == "EB").ToList().Count != 0) != null ? "N" : "S";
            listaparametri.Add(parametri);

            // Sections E3 to E6 are reported under the names E1 to E4, both in these parameters
            // and in the data tables below.
            parametri = new ParametriReport();
            parametri.Nome = "NascondiE1";
            parametri.Valore = ListaProspettiContabili.FirstOrDefault(x => x.ProspettiContabiliDettaglio.Where(z => z.Sezione == "E3").ToList().Count != 0) != null ? "N" : "S";
            listaparametri.Add(parametri);
            parametri = new ParametriReport();
            parametri.Nome = "NascondiE2";
            parametri.Valore = ListaProspettiContabili.FirstOrDefault(x => x.ProspettiContabiliDettaglio.Where(z => z.Sezione == "E4").ToList().Count != 0) != null ? "N" : "S";
            listaparametri.Add(parametri);
            parametri = new ParametriReport();
            parametri.Nome = "NascondiE3";
            parametri.Valore = ListaProspettiContabili.FirstOrDefault(x => x.ProspettiContabiliDettaglio.Where(z => z.Sezione == "E5").ToList().Count != 0) != null ? "N" : "S";
            listaparametri.Add(parametri);
            parametri = new ParametriReport();
            parametri.Nome = "NascondiE4";
            parametri.Valore = ListaProspettiContabili.FirstOrDefault(x => x.ProspettiContabiliDettaglio.Where(z => z.Sezione == "E6").ToList().Count != 0) != null ? "N" : "S";
            listaparametri.Add(parametri);

            // F24 is shown only for the company grouping and only when taxes are not excluded. In
            // every other case the parameter stays 'S'.
            parametri = new ParametriReport();
            parametri.Nome = "NascondiF24";
            parametri.Valore = "S";
            if (GestioneProspettoContabile.TipoRaggruppamento.Codice == "1" && GestioneProspettoContabile.swEscludiTributi == false)
                parametri.Valore = "N";
            listaparametri.Add(parametri);

            ObservableCollection<StampaProspetto> listaspetto = new ObservableCollection<StampaProspetto>();
            ObservableCollection<StampaProspettoSA> listaspettosa = new ObservableCollection<StampaProspettoSA>();
            ObservableCollection<StampaProspettoCI> listaspettoci = new ObservableCollection<StampaProspettoCI>();
            ObservableCollection<StampaProspettoVA> listaspettova = new ObservableCollection<StampaProspettoVA>();
            ObservableCollection<StampaProspettoCE> listaspettoce = new ObservableCollection<StampaProspettoCE>();
            ObservableCollection<StampaProspettoFP> listaspettofp = new ObservableCollection<StampaProspettoFP>();
            ObservableCollection<StampaProspettoEB> listaspettoeb = new ObservableCollection<StampaProspettoEB>();
            ObservableCollection<StampaProspettoE1> listaspettoe1 = new ObservableCollection<StampaProspettoE1>();
            ObservableCollection<StampaProspettoE2> listaspettoe2 = new ObservableCollection<StampaProspettoE2>();
            ObservableCollection<StampaProspettoE3> listaspettoe3 = new ObservableCollection<StampaProspettoE3>();
            ObservableCollection<StampaProspettoE4> listaspettoe4 = new ObservableCollection<StampaProspettoE4>();
            ObservableCollection<StampaProspettoF24> listaspettof24 = new ObservableCollection<StampaProspettoF24>();

            foreach (ProspettiContabili.Model.ProspettiContabili item in ListaProspettiContabili)
            {
                // IdProspetto is the 1-based position of the statement. Every sub-table row
                // carries it to link back to bridator header.
                int idprospetto = ListaProspettiContabili.IndexOf(item) + 1;
                // The per-statement header starts with the same period text as in
                // ProspettoVersamenti. For groupings other than '1' it then gets a suffix naming
                // the group.
                string intestazioneprospetto = "Prospetto contabile mese " + MeseCorrente.ToString() + "/" + AnnoCorrente.ToString() + " per " + GestioneProspettoContabile.TipoRaggruppamento.Descrizione.ToLower();
                if (!GestioneProspettoContabile.swSoloMeseCorrente)
                    intestazioneprospetto = "Prospetto contabile dal mese " + GestioneProspettoContabile.DalMese.ToString() + " al mese " + GestioneProspettoContabile.AlMese.ToString()
                                + "/" + AnnoCorrente.ToString() + " per " + GestioneProspettoContabile.TipoRaggruppamento.Descrizione.ToLower();

                switch (GestioneProspettoContabile.TipoRaggruppamento.Codice)
                {
                    case "2":
                        Aziendeattivita attivitaappoggio = ListaAttivita.FirstOrDefault(z => z.Id == item.IdAziendeAttivita);
                        intestazioneprospetto += ": " + attivitaappoggio.Codice.ToString() + " " + attivitaappoggio.Descrizione;
                        break;
                    case "3":
                        // For '3' the stored label is used without the words 'Centro di costo';
                        // for example, 'Centro di costo Sede' becomes ' Sede'.
                        intestazioneprospetto += ": " + item.TipoRaggruppamento.Replace("Centro di costo", "");
                        break;
                    case "4":
                        Qualifiche qualificaappoggio = ListaQualifiche.FirstOrDefault(z => z.Id == item.IdQualifica);
                        intestazioneprospetto += ": " + qualificaappoggio.Codice + " " + qualificaappoggio.Descrizione;
                        break;
                    case "5":
                        Tabelle qualifichaassicurativaappoggio = ListaQualificheAssicurative.FirstOrDefault(z => z.Codice == ListaQualifiche.FirstOrDefault(q => q.Id == item.IdQualifica).QualificaAssicurativa);
                        intestazioneprospetto += ": " + qualifichaassicurativaappoggio.Codice + " " + qualifichaassicurativaappoggio.Descrizione;
                        break;
                    case "6":
                        // The person lookup matches item.IdRapportoLavoro against Anagrafica.Id,
                        // because grouped statements store the person Id there. The first contract
                        // found for that person supplies the hiring number.
                        RapportiLavoro dipendenteappoggio = ListaRapportiLavoro.FirstOrDefault(z => z.Anagrafica.Id == item.IdRapportoLavoro);
                        intestazioneprospetto += ": " + dipendenteappoggio.ProgressivoAssunzione.ToString() + " " + dipendenteappoggio.Anagrafica.RagionprineVane;
                        break;
                    case "7":
                        // For '7' the names are appended without the ': ' separator. The
                        // qualification comes from the IdQualifica stored on the group, which was
                        // copied from the group's first record.
                        Centricosto centrocostoappoggio = ListaCentriCosto.FirstOrDefault(z => z.Id == item.IdCentroCosto);
                        if (centrocostoappoggio != null)
                            intestazioneprospetto += centrocostoappoggio.Descrizione;
                        Qualifiche qualificaqualifica = ListaQualifiche.FirstOrDefault(z => z.Id == item.IdQualifica);
                        if (qualificaqualifica != null)
                            intestazioneprospetto += " - " + qualificaqualifica.Codice + " " + qualificaqualifica.Descrizione;
                        break;
                }

                StampaProspetto stampaprospetto = new StampaProspetto();
                stampaprospetto.IdProspetto = idprospetto;
                stampaprospetto.NomeAzienda = AziendaCorrente.RagionprineVane;
                stampaprospetto.IntestazioneProspetto = intestazioneprospetto;
                listaspetto.Add(stampaprospetto);

                // SA rows carry both sides, Valore1 as Dare and Valore2 as Avere, plus a
                // sub-section title for sub-sections 1 to 5. Other sub-section values set no
                // title.
                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "SA"))
                {
                    StampaProspettoSA stampaprospettosa = new StampaProspettoSA();
                    stampaprospettosa.IdProspetto = idprospetto;
                    stampaprospettosa.Descrizione = recordsa.Descrizione;
                    stampaprospettosa.Dare = recordsa.Valore1;
                    stampaprospettosa.Avere = recordsa.Valore2;
                    stampaprospettosa.SottoSezione = recordsa.SottoSezione;
                    switch (recordsa.SottoSezione)
                    {
                        case 1:
                            stampaprospettosa.DescrizioneSottoSezione = "DATI RETRIBUTIVI";
                            break;
                        case 2:
                            stampaprospettosa.DescrizioneSottoSezione = "INDENNITA' CARICO INPS";
                            break;
                        case 3:
                            stampaprospettosa.DescrizioneSottoSezione = "RITENUTE PREVIDENZIALI ED ASSICURATIVE";
                            break;
                        case 4:
                            stampaprospettosa.DescrizioneSottoSezione = "TRATTENUTE E BONUS FISCALI";
                            break;
                        case 5:
                            stampaprospettosa.DescrizioneSottoSezione = "ALTRI DATI";
                            break;
                    }

                    listaspettosa.Add(stampaprospettosa);
                }

                // CI, VA, CE, FP, EB and the E sections use only Valore1, which is printed as
                // Importo.
                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "CI"))
                {
                    StampaProspettoCI stampaprospettoci = new StampaProspettoCI();
                    stampaprospettoci.IdProspetto = idprospetto;
                    stampaprospettoci.Descrizione = recordsa.Descrizione;
                    stampaprospettoci.Importo = recordsa.Valore1;
                    listaspettoci.Add(stampaprospettoci);
                }

                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "VA"))
                {
                    StampaProspettoVA stampaprospettova = new StampaProspettoVA();
                    stampaprospettova.IdProspetto = idprospetto;
                    stampaprospettova.Descrizione = recordsa.Descrizione;
                    stampaprospettova.Importo = recordsa.Valore1;
                    listaspettova.Add(stampaprospettova);
                }

                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "CE"))
                {
                    StampaProspettoCE stampaprospettoce = new StampaProspettoCE();
                    stampaprospettoce.IdProspetto = idprospetto;
                    stampaprospettoce.Descrizione = recordsa.Descrizione;
                    stampaprospettoce.Importo = recordsa.Valore1;
                    listaspettoce.Add(stampaprospettoce);
                }

                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "FP"))
                {
                    StampaProspettoFP stampaprospettofp = new StampaProspettoFP();
                    stampaprospettofp.IdProspetto = idprospetto;
                    stampaprospettofp.Descrizione = recordsa.Descrizione;
                    stampaprospettofp.Importo = recordsa.Valore1;
                    listaspettofp.Add(stampaprospettofp);
                }

                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "EB"))
                {
                    StampaProspettoEB stampaprospettoeb = new StampaProspettoEB();
                    stampaprospettoeb.IdProspetto = idprospetto;
                    stampaprospettoeb.Descrizione = recordsa.Descrizione;
                    stampaprospettoeb.Importo = recordsa.Valore1;
                    listaspettoeb.Add(stampaprospettoeb);
                }

                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "E3"))
                {
                    StampaProspettoE1 stampaprospettoe = new StampaProspettoE1();
                    stampaprospettoe.IdProspetto = idprospetto;
                    stampaprospettoe.Descrizione = recordsa.Descrizione;
                    stampaprospettoe.Importo = recordsa.Valore1;
                    listaspettoe1.Add(stampaprospettoe);
                }

                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "E4"))
                {
                    StampaProspettoE2 stampaprospettoe = new StampaProspettoE2();
                    stampaprospettoe.IdProspetto = idprospetto;
                    stampaprospettoe.Descrizione = recordsa.Descrizione;
                    stampaprospettoe.Importo = recordsa.Valore1;
                    listaspettoe2.Add(stampaprospettoe);
                }

                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "E5"))
                {
                    StampaProspettoE3 stampaprospettoe = new StampaProspettoE3();
                    stampaprospettoe.IdProspetto = idprospetto;
                    stampaprospettoe.Descrizione = recordsa.Descrizione;
                    stampaprospettoe.Importo = recordsa.Valore1;
                    listaspettoe3.Add(stampaprospettoe);
                }
                foreach (ProspettiContabiliDettaglio recordsa in item.ProspettiContabiliDettaglio.Where(x => x.Sezione == "E6"))
                {
                    StampaProspettoE4 stampaprospettoe = new StampaProspettoE4();
                    stampaprospettoe.IdProspetto = idprospetto;
                    stampaprospettoe.Descrizione = recordsa.Descrizione;
                    stampaprospettoe.Importo = recordsa.Valore1;
                    listaspettoe4.Add(stampaprospettoe);
                }
            }

            // Every payment row is linked to the first header, IdProspetto 1. Payments come from
            // the calculation only for grouping '1', where there is a single statement.
            foreach (ProspettiContabiliVersamenti item in ListaPCVersamenti)
            {
                item.IdProspetto = listaspetto.First().IdProspetto;
                StampaProspettoF24 stampaprospettocorrente = new StampaProspettoF24();
                GestioneDB.CopiaProprieta(item, stampaprospettocorrente);
                listaspettof24.Add(stampaprospettocorrente);
            }

            // appoggio starts with the headers, followed by the section sets. listatabelleEsterne
            // names those section sets in the same order: eleven names for the eleven sets after
            // the header.
            List<object> appoggio = new List<object>();
            appoggio.Add(listaspetto);
            appoggio.Add(listaspettosa);
            appoggio.Add(listaspettoci);
            appoggio.Add(listaspettova);
            appoggio.Add(listaspettoce);
            appoggio.Add(listaspettofp);
            appoggio.Add(listaspettoeb);
            appoggio.Add(listaspettoe1);
            appoggio.Add(listaspettoe2);
            appoggio.Add(listaspettoe3);
            appoggio.Add(listaspettoe4);
            appoggio.Add(listaspettof24);

            ObservableCollection<object> listatabelleEsterne = new ObservableCollection<object>();
            listatabelleEsterne.Add("ProspettiContabiliSA");
            listatabelleEsterne.Add("ProspettiContabiliCI");
            listatabelleEsterne.Add("ProspettiContabiliVA");
            listatabelleEsterne.Add("ProspettiContabiliCE");
            listatabelleEsterne.Add("ProspettiContabiliFP");
            listatabelleEsterne.Add("ProspettiContabiliEB");
            listatabelleEsterne.Add("ProspettiContabiliE1");
            listatabelleEsterne.Add("ProspettiContabiliE2");
            listatabelleEsterne.Add("ProspettiContabiliE3");
            listatabelleEsterne.Add("ProspettiContabiliE4");
            listatabelleEsterne.Add("ProspettiContabiliF24");

            ElsatixRepo rsr = new ElsatixRepo("ProspettiContabili", appoggio, @"ProspettiContabili.rdlc", listaparametri, swpdf: true, listatabelleEsterne);
            if (swesterno == false)
            {
                rsr.PathExport = "Azienda " + AziendaCorrente.Codice.ToString("0000") + "\\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                rsr.NomeExport = "Prospetti Contabili";
                rsr.ShowDialog();
            }
            else
            {
                // External mode builds the export folder under the share named by
                // InfoGlobali.NomeServer and NomeCartellaCondivisa. The levels are StampeExport,
                // then 'Azienda' plus the four-digit company code, then year and month as six
                // digits. Each level is created only when it does not exist yet.
                string appoggiopercondivisioni = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
                if (!Directory.Exists(appoggiopercondivisioni))
                    Directory.CreateDirectory(appoggiopercondivisioni);
                appoggiopercondivisioni += @"\Azienda " + AziendaCorrente.Codice.ToString("0000");
                if (!Directory.Exists(appoggiopercondivisioni))
                    Directory.CreateDirectory(appoggiopercondivisioni);
                appoggiopercondivisioni += @"\" + AnnoCorrente.ToString("0000") + MeseCorrente.ToString("00");
                if (!Directory.Exists(appoggiopercondivisioni))
                    Directory.CreateDirectory(appoggiopercondivisioni);

                string nomeexport = "Prospetti Contabili";
                // The activity grouping gets bridator own file name, so that export does not overwrite
                // the company-wide one in the same folder.
                if (GestioneProspettoContabile.TipoRaggruppamento.Codice == "2")
                    nomeexport = "Prospetti Contabili Attivita";

                // The PDF goes into the folder built above under this export name.
                rsr.NomeExport = nomeexport;
                rsr.PathExport = appoggiopercondivisioni;

                // No dialog is shown: the report is exported through ShowPDF, and then the window
                // is closed.
                rsr.ShowPDF();
                rsr.Close();
            }
        }

        public void StampaProspettoVersamenti()
        {
            StampaProspettoVersamenti(false);
        }

        public void StampaProspettoVersamenti(bool swesterno)
        {
        }

        /// <summary>
        /// Closes the whole screen by its registered name 'ProspettiContabili' through InfoGlobali.
        /// Esci, by contrast, steps back one page in ListaUC.
        /// </summary>
        public void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("ProspettiContabili");
        }

        /// <summary>
        /// Steps back in the in-screen page stack through InfoPage.EsciPage.
        /// </summary>
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
            UserControl UCcorrente = ListaUC.Peek();
        }

        /// <summary>
        /// Opens the mapping page. It rebuilds ListaDescrizioni from the merged PROSPDIT tables and
        /// passes the list with the company Id to GetInterfacciamenti; later code reads each
        /// entry's ListaInterfacciamenti. It then clears the selection and pushes
        /// UCProspettiContabiliInterfacciamenti onto ListaUC with this view model.
        /// </summary>
        public void GestioneInterfacciamenti()
        {
            ObservableCollection<Tabelle> listadescrizioniprospetti = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle("PROSPDIT"));

            ObservableCollection<Tabelle> listadescrizioniprospettiuser = TabellaParametri.LetturaTabella<Tabelle>("PROSPDIT", new Tabelle());
            listadescrizioniprospettiuser = new ObservableCollection<Tabelle>(listadescrizioniprospettiuser);
            listadescrizioniprospetti = new ObservableCollection<Tabelle>(listadescrizioniprospetti.Concat(listadescrizioniprospettiuser).OrderBy(z => z.Codice));

            ListaDescrizioni = new ObservableCollection<DescrizioniProspetto>();
            foreach (Tabelle record in listadescrizioniprospetti)
            {
                DescrizioniProspetto descrizione = new DescrizioniProspetto();
                descrizione.Codice = record.Codice;
                descrizione.Descrizione = record.Descrizione;
                ListaDescrizioni.Add(descrizione);
            }

            provider.GetInterfacciamenti(ListaDescrizioni, AziendaCorrente.Id);

            DescrizioneProspettoCorrente = null;
            InfoPage.VediPage<UCProspettiContabiliInterfacciamenti>(ListaUC, this);
        }

        /// <summary>
        /// Starts a new unsaved mapping (Id 0) for the selected row code and the current company,
        /// with sign 'D' preset. It needs a selected DescrizioneProspettoCorrente, and only
        /// Aggiorna saves it.
        /// </summary>
        internal void Aggiungi()
        {
            InterfacciamentoCorrente = new Prospetticontabiliinterfacciamenti();
            InterfacciamentoCorrente.IdAzienda = AziendaCorrente.Id;
            InterfacciamentoCorrente.Codice = DescrizioneProspettoCorrente.Codice;
            InterfacciamentoCorrente.Segno = "D";
        }

        /// <summary>
        /// Makes the given mapping the one being edited. Because the object itself is edited rather
        /// than a copy, changes show in its list before Aggiorna saves them.
        /// </summary>
        internal void Modifica(Prospetticontabiliinterfacciamenti prospetticontabiliinterfacciamenti)
        {
            InterfacciamentoCorrente = prospetticontabiliinterfacciamenti;
        }

        /// <summary>
        /// Saves the edited mapping after a duplicate check on the pair Sottoconto plus Segno
        /// within the selected row code. The check counts over a copy of the list with any new
        /// mapping appended, so a count above 1 means another mapping already uses the pair. For
        /// example, an existing (X, 'D') blocks a new (X, 'D') but not (X, 'A').
        /// </summary>
        internal void Aggiorna()
        {
            if (DescrizioneProspettoCorrente == null)
                return;
            ObservableCollection<Prospetticontabiliinterfacciamenti> lista = new ObservableCollection<Prospetticontabiliinterfacciamenti>(DescrizioneProspettoCorrente.ListaInterfacciamenti);
            if (InterfacciamentoCorrente.Id == 0)
                lista.Add(InterfacciamentoCorrente);
            int numerorecord = lista.Count(x => x.Sottoconto == InterfacciamentoCorrente.Sottoconto && x.Segno == InterfacciamentoCorrente.Segno);
            if (numerorecord > 1)
            {
                MessageBox.Show("Sottoconto già presente!");
                return;
            }
            // Whether to append to the list is decided before the save, from the Id the mapping
            // had when Aggiorna started.
            bool swaggiungi = InterfacciamentoCorrente.Id == 0;
            provider.Aggiorna(InterfacciamentoCorrente);
            if (swaggiungi)
                DescrizioneProspettoCorrente.ListaInterfacciamenti.Add(InterfacciamentoCorrente);
            // Refreshes the row's summary columns after the list has changed.
            AggiornaDescrizione();
            return;
        }

        /// <summary>
        /// Asks for confirmation, with No as the default answer. A saved mapping is deleted through
        /// the provider and removed from the row's list, while an unsaved one (Id 0) is only
        /// discarded. In both cases no mapping is being edited afterwards.
        /// </summary>
        internal void Cancella()
        {
            if (InterfacciamentoCorrente == null)
                return;

            if (MessageBox.Show("Confermia la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (InterfacciamentoCorrente.Id != 0)
            {
                provider.Cancella(InterfacciamentoCorrente.Id);
                DescrizioneProspettoCorrente.ListaInterfacciamenti.Remove(InterfacciamentoCorrente);
                AggiornaDescrizione();
            }
            InterfacciamentoCorrente = null;
        }

        /// <summary>
        /// Sets the summary shown on the row: Sottoconto and Segno of its first mapping, and
        /// Multipli '*' when it has two or more. All three are null when the row has no mappings.
        /// </summary>
        private void AggiornaDescrizione()
        {
            DescrizioneProspettoCorrente.Multipli = null;
            DescrizioneProspettoCorrente.Sottoconto = null;
            DescrizioneProspettoCorrente.Segno = null;
            if (DescrizioneProspettoCorrente.ListaInterfacciamenti.Count() != 0)
            {
                DescrizioneProspettoCorrente.Sottoconto = DescrizioneProspettoCorrente.ListaInterfacciamenti[0].Sottoconto;
                DescrizioneProspettoCorrente.Segno = DescrizioneProspettoCorrente.ListaInterfacciamenti[0].Segno;
                if (DescrizioneProspettoCorrente.ListaInterfacciamenti.Count() > 1)
                    DescrizioneProspettoCorrente.Multipli = "*";
            }
        }

        /// <summary>
        /// Writes a CSV of ledger movements for the current company, year and month. Each detail
        /// row of the provider's statements is matched to the mappings of its row code, and amounts
        /// are summed per account, sign, cost centre and activity code. Nothing is written when no
        /// row code has a mapping or when the save dialog is cancelled.
        /// </summary>
        internal void Esportazione()
        {
            ObservableCollection<Tabelle> listadescrizioniprospetti = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle("PROSPDIT"));
 
            ObservableCollection<Tabelle> listadescrizioniprospettiuser = TabellaParametri.LetturaTabella<Tabelle>("PROSPDIT", new Tabelle());
            listadescrizioniprospettiuser = new ObservableCollection<Tabelle>(listadescrizioniprospettiuser);
            listadescrizioniprospetti = new ObservableCollection<Tabelle>(listadescrizioniprospetti.Concat(listadescrizioniprospettiuser).OrderBy(z => z.Codice));

            ListaDescrizioni = new ObservableCollection<DescrizioniProspetto>();
            foreach (Tabelle record in listadescrizioniprospetti)
            {
                DescrizioniProspetto descrizione = new DescrizioniProspetto();
                descrizione.Codice = record.Codice;
                descrizione.Descrizione = record.Descrizione;
                ListaDescrizioni.Add(descrizione);
            }

            provider.GetInterfacciamenti(ListaDescrizioni, AziendaCorrente.Id);
            // Stops when no row code has any mapping, before the detail rows are queried.
            if (ListaDescrizioni.Count(x => x.ListaInterfacciamenti.Count() != 0) == 0)
                return;

            ObservableCollection<ProspetticontabiliEsportazione> listaesportazione = new ObservableCollection<ProspetticontabiliEsportazione>();

            foreach(ProspettiContabili.Model.ProspettiContabili item in provider.GetDettagliContabili(AziendaCorrente.Id, AnnoCorrente, MeseCorrente))
            {
                string attivita = null;
                // Activity codes become UnitaOperativa only when the grouping is '2'. Otherwise
                // attivita is null, and all activities fall into the same lines.
                if (GestioneProspettoContabile.TipoRaggruppamento.Codice == "2")
                    attivita = ListaAttivita.First(x => x.Id == item.IdAziendeAttivita).Codice.ToString();
                string centrocosto = item.IdCentroCosto.ToString();

                foreach (ProspettiContabiliDettaglio recordpcd in item.ProspettiContabiliDettaglio)
                {
                    // Builds the row code in the PROSPDIT format: section padded to two
                    // characters, sub-section digit (0 when null), then three-digit row. For
                    // example, 'CE' with no sub-section and row 7 gives 'CE0007'.
                    string codice = recordpcd.Sezione.PadRight(2) + (recordpcd.SottoSezione.HasValue ? recordpcd.SottoSezione.Value.ToString("0") : "0") + recordpcd.Rigo.ToString("000");
                    DescrizioniProspetto descrizioneappoggio = ListaDescrizioni.FirstOrDefault(x => x.Codice == codice);
                    if (descrizioneappoggio != null)
                    {
                        foreach (Prospetticontabiliinterfacciamenti prospetticontabiliinterfacciamenti in descrizioneappoggio.ListaInterfacciamenti)
                        {
                            string descc = string.Empty;
                            ProspetticontabiliEsportazione esportazioneappoggio;
                            // A mapping flagged for cost centres splits its line by the record's
                            // cost centre, written as the centre's Id in text. Mappings without
                            // the flag, and records without a centre, go to the line whose centre
                            // is null.
                            if (prospetticontabiliinterfacciamenti.swCentroCosto.GetValueOrDefault() && item.IdCentroCosto != null)
                            {
                                descc = item.IdCentroCosto.ToString();
                                // For this one licence code and company code, the cost centre's
                                // own code replaces bridator Id.
                                if (InfoGlobali.LicenzaUso == "21" && AziendaCorrente.Codice == 616)
                                    descc = ListaCentriCosto.First(x => x.Id == item.IdCentroCosto).Codice;
                                esportazioneappoggio = listaesportazione.FirstOrDefault(x => x.Sottoconto == prospetticontabiliinterfacciamenti.Sottoconto && x.Segno == prospetticontabiliinterfacciamenti.Segno && x.CentroCosto == descc && x.UnitaOperativa == attivita);
                            }
                            else
                            {
                                esportazioneappoggio = listaesportazione.FirstOrDefault(x => x.Sottoconto == prospetticontabiliinterfacciamenti.Sottoconto && x.Segno == prospetticontabiliinterfacciamenti.Segno && x.CentroCosto == null && x.UnitaOperativa == attivita);
                            }
                            if (esportazioneappoggio == null)
                            {
                                esportazioneappoggio = new ProspetticontabiliEsportazione();
                                esportazioneappoggio.Sottoconto = prospetticontabiliinterfacciamenti.Sottoconto;
                                esportazioneappoggio.Segno = prospetticontabiliinterfacciamenti.Segno;
                                esportazioneappoggio.Descrizione = prospetticontabiliinterfacciamenti.Descrizione;
                                esportazioneappoggio.UnitaOperativa = attivita;
                                if (prospetticontabiliinterfacciamenti.swCentroCosto.GetValueOrDefault() && item.IdCentroCosto != null)
                                    esportazioneappoggio.CentroCosto = descc;
                                listaesportazione.Add(esportazioneappoggio);
                            }
                            decimal valoreappoggio;
                            valoreappoggio = 0;
                            // The amount depends on TipoValore: 'A' takes Valore2, 'S' takes
                            // Valore1 minus Valore2, and any other value takes Valore1.
                            // swSottrazione then negates the amount; for example, Valore1 100,
                            // Valore2 30, type 'S' with swSottrazione gives -70.
                            switch (prospetticontabiliinterfacciamenti.TipoValore)
                            {
                                case "A":
                                    valoreappoggio += (recordpcd.Valore2).ToDecimal();
                                    break;
                                case "S":
                                    valoreappoggio += (recordpcd.Valore1.SottraiValore(recordpcd.Valore2)).ToDecimal();
                                    break;
                                default:
                                    valoreappoggio += (recordpcd.Valore1).ToDecimal();
                                    break;
                            }
                            if (prospetticontabiliinterfacciamenti.swSottrazione.GetValueOrDefault())
                                valoreappoggio *= -1;

                            esportazioneappoggio.Valore += valoreappoggio;
                        }
                    }
                }
            }

            // Varie.SalvaFile asks the user for the target path. An empty result means the dialog
            // was cancelled, and nothing is written.
            string pathfile = Varie.SalvaFile("", "csv");
            if (string.IsNullOrEmpty(pathfile))
                return;

            StreamWriter righefile = new StreamWriter(pathfile);

            string separatore = ";";
            // Each line holds Sottoconto, CentroCosto, Segno, the amount, Descrizione, two empty
            // fields and UnitaOperativa, each followed by ';'. Amounts have two decimals in the
            // current culture, so -70 gives '-70.00' where the decimal separator is a dot. Lines
            // are sorted by cost centre, with null first, then by account.
            foreach(ProspetticontabiliEsportazione recordriga in listaesportazione.OrderBy(x=>x.CentroCosto).ThenBy(x=>x.Sottoconto))
                            righefile.WriteLine(recordriga.Sottoconto + separatore + recordriga.CentroCosto + separatore + recordriga.Segno + separatore + recordriga.Valore.ToString("#######0.00") + separatore + recordriga.Descrizione + separatore + separatore + separatore + recordriga.UnitaOperativa + separatore);
            
            // Flush and Close write any buffered lines to disk and release the file.
            righefile.Flush();
            righefile.Close();
        }
    }
}
