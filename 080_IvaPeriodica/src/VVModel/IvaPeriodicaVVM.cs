/*
 * View model behind the periodic VAT pages. It loads the companies, the first activity of the
 * current company and that activity's row for the chosen year, then the year's settlement records,
 * and lets the pages edit, validate, save, delete, print and export them. Most methods work on the
 * shared LiquidazioneIva record or on the ListaLiquidazioniIva list that CaricaLiquidazioni
 * refills, and pages are opened and closed on the ListaUC stack through Libreria.InfoPage. The
 * batch actions (print, XML file, commitment report, unlock) walk each company whose Codice lies
 * between AziendaIniziale and AziendaFinale, switching AziendaCorrente and the global company id
 * and reloading activity and settlements before touching the months that TrimestreStampa selects.
 * The month-14 path builds a PDF and a fixed-width IVC text file, while the quarterly path builds
 * a PDF and a serialized XML supply whose months are stamped with a send number.
 */
using Controlli;
using GestioneAnagrafica.Model;
using IvaPeriodica.DataAccess;
using Libreria.GestioneTabelle;
using LibreriaContabilita.Model;
using Main;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace IvaPeriodica.VVModel
{
    /// <summary>
    /// Each bound setter raises PropertyChanged with its own name so WPF bindings refresh. The
    /// plain auto-properties, such as the Lista* tables and swAggiorna, raise nothing, so assigning
    /// a new collection to them after the view has bound is not seen by the view.
    /// </summary>
    public class IvaPeriodicaVVM : System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack passed to every Libreria.InfoPage call in this class. The host must
        /// assign it before any page is opened, because VediPage and EsciPage receive it on every
        /// navigation.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Data access for studies, activities and the legal representative. It is set once by the
        /// constructor and used by the batch loops for each company in turn.
        /// </summary>
        private IvaPeriodicaProvider provider;
        /// <summary>
        /// ControlloDatiEsercizio touches this page's year box and buttons only when the field is
        /// not null, so the year checks also run before the page is attached.
        /// </summary>
        public UCIvaPeriodica UCLI;
        public UCIvaPeriodicaLiquidazioni UCLILI;
        public UCIvaPeriodicaLiquidazioniIvp UCLIIVP;
        public UCIvaPeriodicaLiquidazioniIvp2015 UCLIIVP2015;
        public UCIvaPeriodicaLiquidazioniCI UCLILICI;
        private Dgcontabilita dgcontabilita;
        /// <summary>
        /// Filled once in the constructor from ArchiviProvider.GetDgContabilita and not reloaded
        /// afterwards.
        /// </summary>
        public Dgcontabilita DgContabilita { get { return dgcontabilita; } set { dgcontabilita = value; } }
        private int stampaesercizio;
        /// <summary>
        /// The year every lookup uses. It is matched against Anno in the activity's ListaEsercizi,
        /// passed to GetLiquidazioneIva, placed in PDF and file names, and drives the
        /// year-dependent branches of the print and file code.
        /// </summary>
        public int StampaEsercizio
        {
            get { return stampaesercizio; }
            set
            {
                stampaesercizio = value;
                OnPropertyChanged("StampaEsercizio");
            }
        }
        /// <summary>
        /// Result of ctrIvaPeriodica. Aggiorna reads it right after calling the check, so its value
        /// is only meaningful straight after a validation pass.
        /// </summary>
        public bool swAggiorna { get; set; }
        private Aziende aziendacorrente;
        /// <summary>
        /// Set from the global company id in the constructor and reassigned for each company by the
        /// batch loops. CalcoloEsercizio and every path and file-name builder read it, so after a
        /// batch it points at the last company processed.
        /// </summary>
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        private ObservableCollection<Model.Aziendeattivita> listaattivita;
        /// <summary>
        /// Refilled by provider.CaricaAttivita for the company in the global id. Only the entry
        /// with the lowest Codice becomes AttivitaCorrente.
        /// </summary>
        public ObservableCollection<Model.Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        private Model.Aziendeattivita attivitacorrente;
        public Model.Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        private Model.Aziendeattivitadatiannuali attivitadatiannuali;
        /// <summary>
        /// Row of AttivitaCorrente for StampaEsercizio. Its PeriodicitaIva and
        /// VersamentoIVTrimestre values select which settlement records CaricaLiquidazioni loads,
        /// so it must be set before that call.
        /// </summary>
        public Model.Aziendeattivitadatiannuali AttivitaDatiAnnuali
        {
            get { return attivitadatiannuali; }
            set
            {
                attivitadatiannuali = value;
                OnPropertyChanged("AttivitaDatiAnnuali");
            }
        }

        /// <summary>
        /// Lookups by IdStudio use First, which throws InvalidOperationException when no study
        /// carries the id.
        /// </summary>
        public ObservableCollection<Model.Studio> ListaStudi { get; set; }
        public ObservableCollection<Tabelle> ListaTipoInvioTelematico { get; set; }
        public ObservableCollection<Tabelle> ListaPeriodoMensile { get; set; }
        public ObservableCollection<Tabelle> ListaPeriodoTrimestrale { get; set; }
        public ObservableCollection<Tabelle> ListaMetodoAcconto { get; set; }
        public ObservableCollection<Tabelle> ListaPeriodiIVP { get; set; }
        public ObservableCollection<Tabelle> ListaTipoFornitore { get; set; }

        private ObservableCollection<Liquidazioneiva> listaliquidazioniiva;
        /// <summary>
        /// Settlement records of the year, looked up by Mese. Months 1 to 12 hold the periods, Mese
        /// 13 is the record ComunicazioneIVA copies from, and Mese 14 is the communication record.
        /// Lookups use FirstOrDefault, so if two records share a month only the first one is used.
        /// </summary>
        public ObservableCollection<Liquidazioneiva> ListaLiquidazioniIva
        {
            get { return listaliquidazioniiva; }
            set
            {
                listaliquidazioniiva = value;
                OnPropertyChanged("ListaLiquidazioniIva");
            }
        }

        private Liquidazioneiva liquidazioneiva;
        /// <summary>
        /// The record being edited. ctrIvaPeriodica, Aggiorna, Cancella and the CI print,
        /// recalculation and telematic methods all work on it, and ComunicazioneIVA replaces it
        /// with the month-14 record.
        /// </summary>
        public Liquidazioneiva LiquidazioneIva
        {
            get { return liquidazioneiva; }
            set
            {
                liquidazioneiva = value;
                OnPropertyChanged("LiquidazioneIva");
            }
        }

        private string nomepdf;
        /// <summary>
        /// Full path returned by Libreria.Varie.SalvaFile. A null value stops both print methods
        /// before any file is touched.
        /// </summary>
        public string NomePdf
        {
            get { return nomepdf; }
            set
            {
                nomepdf = value;
                OnPropertyChanged("NomePdf");
            }
        }

        /// <summary>
        /// Merge target for the print methods. Each print run creates a new one; pages are added in
        /// order and written to NomePdf by MergeDocs.
        /// </summary>
        public LibreriaPDF.MergePdf PdfCi;

        private string resoconto;
        /// <summary>
        /// Text of the control report shown by the telematic dialog. TelematicoCI clears it before
        /// each check and appends the report file when one is returned.
        /// </summary>
        public string Resoconto
        {
            get { return resoconto; }
            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }

        private Aziende aziendainiziale;
        /// <summary>
        /// AziendaIniziale and AziendaFinale bound the batch runs, inclusive, by Codice: with 3 and
        /// 7 the companies with Codice 3 to 7 are processed in Codice order. When both have the
        /// same Codice the run counts as single-company, which opens the PDF or shows the save
        /// dialog and file control.
        /// </summary>
        public Aziende AziendaIniziale
        {
            get { return aziendainiziale; }
            set
            {
                aziendainiziale = value;
                OnPropertyChanged("AziendaIniziale");
            }
        }
        private Aziende aziendafinale;
        public Aziende AziendaFinale
        {
            get { return aziendafinale; }
            set
            {
                aziendafinale = value;
                OnPropertyChanged("AziendaFinale");
            }
        }
        private int trimestrestampa;
        /// <summary>
        /// Quarter chosen for the batch runs, 1 to 5. Calcolomesi turns it into a month range,
        /// treating 5 like 4, and CambioTrimestre reads the month at the end of the quarter, 12 for
        /// 5.
        /// </summary>
        public int TrimestreStampa
        {
            get { return trimestrestampa; }
            set
            {
                trimestrestampa = value;
                OnPropertyChanged("TrimestreStampa");
            }
        }
        private int idstudio;
        /// <summary>
        /// Id of the intermediary study; 0 means none. The print and file methods copy it into each
        /// month they process, and lookups into ListaStudi use it only when it is not null or zero.
        /// </summary>
        public int IdStudio
        {
            get { return idstudio; }
            set
            {
                idstudio = value;
                OnPropertyChanged("IdStudio");
            }
        }
        private string impegnotrasmettere;
        /// <summary>
        /// Holds "C" or "S", the codes of ListaTipoInvioTelematico. The PDF writes 1 for "C" and 2
        /// for "S", the XML writes the same digits into ImpegnoPresentazione, and the CI PDF and
        /// IVC file mark "C" and "S" in separate places.
        /// </summary>
        public string ImpegnoTrasmettere
        {
            get { return impegnotrasmettere; }
            set
            {
                impegnotrasmettere = value;
                OnPropertyChanged("ImpegnoTrasmettere");
            }
        }
        private DateTime dataimpegno;
        /// <summary>
        /// Date of the commitment. It is checked with IsNullOrZero before being printed or written,
        /// and copied into each month processed by the print and file methods.
        /// </summary>
        public DateTime DataImpegno
        {
            get { return dataimpegno; }
            set
            {
                dataimpegno = value;
                OnPropertyChanged("DataImpegno");
            }
        }

        private string tipofornitore;
        /// <summary>
        /// Holds "01" or "10", the codes of ListaTipoFornitore. Only "10" fills the intermediary
        /// part of the XML and of the commitment report, and makes the XML file name use the
        /// study's tax code.
        /// </summary>
        public string TipoFornitore
        {
            get { return tipofornitore; }
            set
            {
                tipofornitore = value;
                OnPropertyChanged("TipoFornitore");
            }
        }

        private bool swsenzamovimenti;
        /// <summary>
        /// When false, months whose amounts are all null or zero (see ctrMeseVuoto) are left out of
        /// the quarterly PDF and XML; when true they are included.
        /// </summary>
        public bool swSenzaMovimenti
        {
            get { return swsenzamovimenti; }
            set
            {
                swsenzamovimenti = value;
                OnPropertyChanged("swSenzaMovimenti");
            }
        }

        private bool swimpegnodaivaperiodica;
        /// <summary>
        /// Decides in StampaImpegno whether the commitment data is read from the month records
        /// (true) or taken from the page values and written back into the months (false).
        /// CambioTrimestre sets it to true when the quarter has no record.
        /// </summary>
        public bool swImpegnoDaIvaPeriodica
        {
            get
            {
                return swimpegnodaivaperiodica;
            }
            set
            {
                swimpegnodaivaperiodica = value;
                OnPropertyChanged("swImpegnoDaIvaPeriodica");
            }
        }

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// The order matters: AziendaCorrente must be set before ImpostaAzienda, because
        /// CalcoloEsercizio reads its EsercizioCorrente, and ListaStudi must be loaded before any
        /// study lookup.
        /// </summary>
        public IvaPeriodicaVVM(IvaPeriodicaProvider provider)
        {
            this.provider = provider;

            DgContabilita = LibreriaContabilita.DataAccess.ArchiviProvider.GetDgContabilita();
            ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();
            AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);

            ListaStudi = this.provider.LeggiStudi();

            ListaPeriodoMensile = new ObservableCollection<Tabelle>();
            // Id 0 with a null Descrizione gives the combo an empty first choice. The quarterly
            // list below starts the same way, while ListaPeriodiIVP has no empty entry.
            ListaPeriodoMensile.Add(new Tabelle { Id = 0, Descrizione = null });
            ListaPeriodoMensile.Add(new Tabelle { Id = 1, Descrizione = "Gennaio" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 2, Descrizione = "Febbraio" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 3, Descrizione = "Marzo" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 4, Descrizione = "Aprile" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 5, Descrizione = "Maggio" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 6, Descrizione = "Giugno" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 7, Descrizione = "Luglio" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 8, Descrizione = "Agosto" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 9, Descrizione = "Settembre" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 10, Descrizione = "Ottobre" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 11, Descrizione = "Novembre" });
            ListaPeriodoMensile.Add(new Tabelle { Id = 12, Descrizione = "Dicembre" });

            ListaPeriodoTrimestrale = new ObservableCollection<Tabelle>();
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 0, Descrizione = null });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 1, Descrizione = "I   Trimestre" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 2, Descrizione = "II  Trimestre" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 3, Descrizione = "III Trimestre" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 4, Descrizione = "IV  Trimestre" });
            ListaPeriodoTrimestrale.Add(new Tabelle { Id = 5, Descrizione = "V  Trimestre" });

            ListaPeriodiIVP = new ObservableCollection<Tabelle>();
            ListaPeriodiIVP.Add(new Tabelle { Id = 1, Descrizione = "I   Trimestre" });
            ListaPeriodiIVP.Add(new Tabelle { Id = 2, Descrizione = "II  Trimestre" });
            ListaPeriodiIVP.Add(new Tabelle { Id = 3, Descrizione = "III Trimestre" });
            ListaPeriodiIVP.Add(new Tabelle { Id = 4, Descrizione = "IV  Trimestre" });
            ListaPeriodiIVP.Add(new Tabelle { Id = 5, Descrizione = "V   Trimestre" });

            ListaTipoInvioTelematico = new ObservableCollection<Tabelle>();
            // The entry with an empty Codice stands for no choice; the "S" and "C" codes are what
            // ImpegnoTrasmettere stores and the print and file methods test.
            ListaTipoInvioTelematico.Add(new Tabelle { Codice = "", Descrizione = "" });
            ListaTipoInvioTelematico.Add(new Tabelle { Codice = "S", Descrizione = "Predisposta dal soggetto" });
            ListaTipoInvioTelematico.Add(new Tabelle { Codice = "C", Descrizione = "Predisposta dal contribuente" });

            ListaTipoFornitore = new ObservableCollection<Tabelle>();
            // These codes are what TipoFornitore stores; the file and report code only tests for
            // "10".
            ListaTipoFornitore.Add(new Tabelle { Codice = "01", Descrizione = "Soggetto che invia la propria comunicazione" });
            ListaTipoFornitore.Add(new Tabelle { Codice = "10", Descrizione = "Intermediari" });

            ListaMetodoAcconto = new ObservableCollection<Tabelle>();
            // The Id values are the ones MetodoAcconto stores; the PDF prints that number and the
            // XML writes it into Metodo.
            ListaMetodoAcconto.Add(new Tabelle { Id = 0, Descrizione = "Nessun acconto" });
            ListaMetodoAcconto.Add(new Tabelle { Id = 1, Descrizione = "Storico" });
            ListaMetodoAcconto.Add(new Tabelle { Id = 2, Descrizione = "Previsionale" });
            ListaMetodoAcconto.Add(new Tabelle { Id = 3, Descrizione = "Analitico" });
            ListaMetodoAcconto.Add(new Tabelle { Id = 4, Descrizione = "Soggetti particolari" });

            // Runs last so that the company, studies and tables above are in place before the year
            // and activities are loaded.
            ImpostaAzienda();
        }

        /// <summary>
        /// Recomputes the year from the current company, then reloads bridator activities and
        /// settlements.
        /// </summary>
        public void ImpostaAzienda()
        {
            // The year must be set before LeggiAttivita, because ControlloDatiEsercizio matches
            // the activity's yearly rows against it.
            StampaEsercizio = CalcoloEsercizio();
            LeggiAttivita();
        }

        /// <summary>
        /// Loads the current company's activities, makes the one with the lowest Codice current,
        /// then checks that the year has data. First throws InvalidOperationException when the
        /// company has no activity.
        /// </summary>
        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita();
            AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).First();
            ControlloDatiEsercizio();
        }

        /// <summary>
        /// Selects the activity's row for StampaEsercizio and loads its settlements, or reports the
        /// missing year and resets it; it then enables the page buttons by year.
        /// </summary>
        internal void ControlloDatiEsercizio()
        {
            // Count is checked first so FirstOrDefault below finds a row; if several rows share
            // the year, the first one is used.
            if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() > 0) // ci sono dati
            {
                AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).FirstOrDefault();
                CaricaLiquidazioni();
            }
            else
            {
                // On a missing year the user is told, the year goes back to the company's default
                // and the year box gets focus. AttivitaDatiAnnuali and ListaLiquidazioniIva keep
                // their previous values.
                MessageBox.Show("Mancano dati esercizio contabile", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                StampaEsercizio = CalcoloEsercizio();
                if (UCLI != null)
                    UCLI.txtEsercizio.Focus();
            }

            // Button rules by year: 2015 enables only the communication, 2016 disables both, and
            // 2018 enables only the settlement.
            if (UCLI != null)
            {
                if (StampaEsercizio == 2016)
                {
                    UCLI.btnComunicazioneIVA.IsEnabled = false;
                    UCLI.btnLiquidazioneIVA.IsEnabled = false;
                }
                if (StampaEsercizio > 2016)
                {
                    UCLI.btnComunicazioneIVA.IsEnabled = false;
                    UCLI.btnLiquidazioneIVA.IsEnabled = true;
                }
                if (StampaEsercizio < 2016)
                {
                    UCLI.btnComunicazioneIVA.IsEnabled = true;
                    UCLI.btnLiquidazioneIVA.IsEnabled = false;
                }
            }
        }

        /// <summary>
        /// A null or zero EsercizioCorrente falls back to the year of the system clock; otherwise
        /// the stored year is used.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (Libreria.FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente))
                return DateTime.Now.Year;
            else
                return AziendaCorrente.EsercizioCorrente.Value;
        }

        /// <summary>
        /// Reloads the settlements for StampaEsercizio using the yearly row's periodicity and
        /// quarterly payment flag. AttivitaDatiAnnuali must not be null, so callers run it only
        /// after finding the year's row.
        /// </summary>
        private void CaricaLiquidazioni()
        {
            ListaLiquidazioniIva = new ObservableCollection<Liquidazioneiva>();
            ListaLiquidazioniIva = LibreriaContabilita.LiquidazioneIva.GetLiquidazioneIva(StampaEsercizio, AttivitaDatiAnnuali.PeriodicitaIva, AttivitaDatiAnnuali.VersamentoIVTrimestre);
        }

        /// <summary>
        /// Raises PropertyChanged with the given name when a handler is attached; setters pass
        /// their own property name.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null) PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// The selected row becomes the current record, and VediPageGestione routes it by month.
        /// </summary>
        internal void ModificaIvaPeriodica(Liquidazioneiva liquidazioneiva)
        {
            LiquidazioneIva = liquidazioneiva;
            VediPageGestione();
        }

        public void VediPageGestione()
        {
            // Month 14 is the annual VAT communication record and opens bridator own page. Every other
            // month opens the normal settlement editor.
            if (LiquidazioneIva.Mese != 14)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioni>(ListaUC, this);
            else
                ComunicazioneIVA();
        }

        /// <summary>
        /// Reloads the list before leaving, so the page below shows records as saved or deleted.
        /// </summary>
        public void EsciPageGestione()
        {
            CaricaLiquidazioni();
            Libreria.InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Validates and derives totals, then saves and leaves the page. If validation fails the
        /// user gets one summary message; if the save returns false the page stays open with no
        /// reload.
        /// </summary>
        public void Aggiorna()
        {
            // Besides validating, this call rewrites VP6, VP14 and, for quarter 5, clears some
            // fields on the record, so the values saved next are the derived ones.
            ctrIvaPeriodica();
            if (!swAggiorna)
                MessageBox.Show("Errori di imputazione. Correggere gli errori", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            else
            {
                if (!LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(LiquidazioneIva))
                    return;
                EsciPageGestione();
            }
        }

        /// <summary>
        /// Deletes the current record after confirmation, then reloads and leaves the page. Yes is
        /// the default button, and only an explicit No cancels.
        /// </summary>
        internal void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione ?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;
            LibreriaContabilita.LiquidazioneIva.Cancella(LiquidazioneIva);
            EsciPageGestione();
        }

        /// <summary>
        /// Each year from 2017 has bridator own page for the year's form layout. Years up to 2015 share
        /// one page, and 2016 opens none.
        /// </summary>
        public void IvaPeriodica()
        {
            if (LiquidazioneIva.Esercizio < 2016)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2015>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2017)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2017>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2018)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2018>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2019)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2019>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2020)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2020>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2021)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2021>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2022)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2022>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2023)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2023>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2024)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2024>(ListaUC, this);
            if (LiquidazioneIva.Esercizio == 2025)
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp2025>(ListaUC, this);
        }

        /// <summary>
        /// Validates the settlement and recomputes bridator derived totals. Every check runs, even after
        /// one fails, so all errors are shown in one pass; swAggiorna ends false if any check
        /// failed.
        /// </summary>
        public void ctrIvaPeriodica()
        {
            // Starts as true; each failing check below sets it to false while the remaining checks
            // still run.
            swAggiorna = true;
            // operazione attive
            if (Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.MeseLiquidazione) && Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.Trimestre))
            {
                MessageBox.Show("Impostare il mese e/o trimestre", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                swAggiorna = false;
            }

            // Up to 2021 a set value must be 1 or 9; from 2022 the value 2 is also accepted. For
            // example 2 is rejected for 2021 and accepted for 2022, while 0 or null passes in any
            // year.
            if (LiquidazioneIva.Esercizio <= 2021)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.EventiEccezionali) && (LiquidazioneIva.EventiEccezionali != 1) && (LiquidazioneIva.EventiEccezionali != 9))
                {
                    MessageBox.Show("Eventi eccezionali accetta solo valori 1 e 9", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swAggiorna = false;
                }
            }
            else
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.EventiEccezionali) && (LiquidazioneIva.EventiEccezionali != 1) && (LiquidazioneIva.EventiEccezionali != 2) && (LiquidazioneIva.EventiEccezionali != 9))
                {
                    MessageBox.Show("Eventi eccezionali accetta solo valori 1 e 9", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    swAggiorna = false;
                }
            }

            // comunicazione delle liquidazioni iva periodiche
            // punto 5 iva a debito
            if (Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.VP4IvaEsigibile) > Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.VP5IvaDetratta))
            {
                // liquidazioneiva is the backing field of LiquidazioneIva, so this writes to the
                // same record.
                liquidazioneiva.VP6IvaDovuta = Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.VP4IvaEsigibile) - Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.VP5IvaDetratta);
                liquidazioneiva.VP6IvaCredito = null;
            }
            else
            {
                liquidazioneiva.VP6IvaDovuta = null;
                liquidazioneiva.VP6IvaCredito = Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.VP5IvaDetratta) - Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.VP4IvaEsigibile);
            }


            // The limit is 25.82 up to 2023 and 100 from 2024. A VP7 of 50 is cleared with a
            // message for 2023 and kept for 2024. Clearing does not set swAggiorna to false, so
            // the save goes on without that amount.
            decimal nRif = (decimal)25.82;
            if (LiquidazioneIva.Esercizio >= 2024)
                nRif = 100;

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.VP7DebitoPeriodoPrecedente) && Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.VP7DebitoPeriodoPrecedente) > nRif)
            {
                MessageBox.Show("Debito periodo precedente superiore a " + nRif + " euro", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                LiquidazioneIva.VP7DebitoPeriodoPrecedente = null;
            }

            // punto 14
            Nullable<decimal> parziale = null;
            parziale = Libreria.FunzioniNumeriche.AggiungiValore(parziale, LiquidazioneIva.VP6IvaDovuta);
            parziale = Libreria.FunzioniNumeriche.SottraiValore(parziale, LiquidazioneIva.VP6IvaCredito);
            parziale = Libreria.FunzioniNumeriche.AggiungiValore(parziale, LiquidazioneIva.VP7DebitoPeriodoPrecedente);
            parziale = Libreria.FunzioniNumeriche.AggiungiValore(parziale, LiquidazioneIva.VP12InteressiTrimestrali);
            parziale = Libreria.FunzioniNumeriche.SottraiValore(parziale, LiquidazioneIva.VP11CreditiImposta);
            parziale = Libreria.FunzioniNumeriche.SottraiValore(parziale, LiquidazioneIva.VP8CreditoPeriodoPrecedente);
            parziale = Libreria.FunzioniNumeriche.SottraiValore(parziale, LiquidazioneIva.VP9CreditoAnnoPrecedente);
            parziale = Libreria.FunzioniNumeriche.SottraiValore(parziale, LiquidazioneIva.VP10VersamentiAutoUE);
            parziale = Libreria.FunzioniNumeriche.SottraiValore(parziale, LiquidazioneIva.VP13AccontoDovuto);
            // Only a positive result is money to pay. Zero, a negative value or null (a lifted
            // comparison with null is false) take the credit branch: −150 becomes VP14IvaACredito
            // 150 and zero becomes a credit of 0.
            if (parziale > 0) // iva da versare
            {
                LiquidazioneIva.VP14IvaDaVersare = parziale;
                LiquidazioneIva.VP14IvaACredito = null;
            }
            else // iva a credito
            {
                LiquidazioneIva.VP14IvaDaVersare = null;
                LiquidazioneIva.VP14IvaACredito = Math.Abs(Libreria.FunzioniNumeriche.ToDecimal(parziale));
            }

            // comunicazione delle liquidazioni periodiche
            // versamento finale
            if (LiquidazioneIva.Trimestre == 5)
            {
                LiquidazioneIva.VP11CreditiImposta = null;
                LiquidazioneIva.VP12InteressiTrimestrali = null;
                LiquidazioneIva.VP14IvaACredito = null;
                LiquidazioneIva.VP14IvaDaVersare = null;
            }
        }

        /// <summary>
        /// Opens the month-14 record for years up to 2015, creating it from month 13 when needed.
        /// From 2016 it returns with no message, matching the year rules that disable the
        /// communication button.
        /// </summary>
        internal void ComunicazioneIVA()
        {
            if (StampaEsercizio > 2015)
                return;
            else
            {
                // An existing month-14 record is reused as it stands.
                LiquidazioneIva = ListaLiquidazioniIva.Where(x => x.Mese == 14).FirstOrDefault();
                if (LiquidazioneIva == null)
                {
                    // Without month 13 there is nothing to copy, so the user is asked to do the
                    // final settlement first and no page opens.
                    Liquidazioneiva _liquidazioneIva = ListaLiquidazioniIva.Where(x => x.Mese == 13).FirstOrDefault();
                    if (_liquidazioneIva == null)
                    {
                        MessageBox.Show("Effettuare la liquidazione finale", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        return;
                    }

                    // The copy gets Mese 14 and Id 0 so it is stored as a new record and month 13
                    // stays unchanged. It is saved at once, so the page edits a stored record.
                    LiquidazioneIva = new Liquidazioneiva();
                    Libreria.GestioneDB.CopiaProprieta<Liquidazioneiva, Liquidazioneiva>(_liquidazioneIva, LiquidazioneIva);
                    LiquidazioneIva.Mese = 14;
                    LiquidazioneIva.Id = 0;
                    LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(LiquidazioneIva);
                }
                Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniCI>(ListaUC, this);
            }
        }

        /// <summary>
        /// Builds the communication PDF for the current record: an optional information page, then
        /// the data page filled from the company, activity, representative, study and record
        /// amounts, then it merges and opens the file.
        /// </summary>
        internal void StampaCI()
        {
            // Target folder: for company Codice 12 and year 2015 it ends in StampeExport\Azienda
            // 0012\2015, and the suggested name is CI2015.
            string szFileName = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            szFileName = szFileName + @"\Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\" + LiquidazioneIva.Esercizio.ToString("0000");
            NomePdf = Libreria.Varie.SalvaFile(szFileName, "CI" + LiquidazioneIva.Esercizio.ToString("0000"), "PDF");

            if (NomePdf == null)
                return;

            // An existing file is deleted first; if it is locked by another program the
            // IOException stops the print with a message.
            if (System.IO.File.Exists(NomePdf)) // cancello il file se è gia presente
            {
                try
                {
                    System.IO.File.Delete(NomePdf);
                }
                catch (System.IO.IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            PdfCi = new LibreriaPDF.MergePdf(NomePdf);
            // No is the default answer, so the information page is added only on an explicit Yes.
            if (MessageBox.Show("Stampo informativa trattamento dati personali?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // cloniamo la pagine iniziali
                LibreriaPDF.ClonePdf clone1 = new LibreriaPDF.ClonePdf("COMUNICAZIONEIVA01");
                PdfCi.AggiungiPdf(clone1.StreamPdf());
            }

            // prima pagina
            LibreriaPDF.ClonePdf clone = new LibreriaPDF.ClonePdf("COMUNICAZIONEIVA02");
            // The coordinates and offsets passed to AggiuntiTesto belong to the COMUNICAZIONEIVA02
            // template layout; StringaAlternata is applied to the codes and the year before they
            // are placed.
            clone.AggiuntiTesto(33, 7, AziendaCorrente.RagionprineVane, 0, 3);
            clone.AggiuntiTesto(33, 10, Libreria.FunzioniStringhe.StringaAlternata(AziendaCorrente.CodiceFiscale), 0, 3);
            clone.AggiuntiTesto(22, 13, Libreria.FunzioniStringhe.StringaAlternata(LiquidazioneIva.Esercizio.ToString("0000")), 0, 3);
            clone.AggiuntiTesto(20, 16, Libreria.FunzioniStringhe.StringaAlternata(AziendaCorrente.PartitaIva), 0, 3);
            // Years after 2024 print Atecofin2025; earlier years print Atecofin2007.
            if (LiquidazioneIva.Esercizio > 2024)
                clone.AggiuntiTesto(60, 16, Libreria.FunzioniStringhe.StringaAlternata(AttivitaCorrente.Atecofin2025), 3, 3);
            else
                clone.AggiuntiTesto(60, 16, Libreria.FunzioniStringhe.StringaAlternata(AttivitaCorrente.Atecofin2007), 3, 3);
            if (LiquidazioneIva.swContabilitaSeparata == true)
                clone.AggiuntiTesto(23, 18, "X", -3, 1);
            if (LiquidazioneIva.swAderenteGruppo == true)
                clone.AggiuntiTesto(53, 18, "X", -3, 1);
            if (LiquidazioneIva.swEventiEccezionali == true)
                clone.AggiuntiTesto(69, 18, "X", 3, 1);
            // The representative is optional; without one the tax code and role are left empty.
            Model.Aziendecarichprinevani rapp = provider.LeggiRappresentante();
            if (rapp != null)
            {
                clone.AggiuntiTesto(25, 21, Libreria.FunzioniStringhe.StringaAlternata(rapp.AnagraficaRappresentante.CodiceFiscale), -3, 3);
                clone.AggiuntiTesto(70, 21, Libreria.FunzioniStringhe.StringaAlternata(rapp.Carica.ToString("0")), -3, 3);
            }
            // The "##########" format prints whole numbers with no grouping and an empty string
            // for zero, so zero amounts leave the cell blank; 1234.56 prints as 1235.
            clone.AggiuntiTesto(52, 26, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd11OperazioniAttive).ToString("##########"), -3, 0, true);
            clone.AggiuntiTesto(70, 27, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd12OperazioniAttiveNonImponibili).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(70, 28, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd13OperazioniAttiveEsenti).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(70, 29, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd14OperazioniAttiveCessioniIntra).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(52, 30, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali).ToString("##########"), -3, 0, true);
            clone.AggiuntiTesto(52, 33, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd21OperazioniPassive).ToString("##########"), -3, 0, true);
            clone.AggiuntiTesto(70, 34, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd22OperazioniPassiveNonImponibili).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(70, 35, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd23OperazioniPassiveEsenti).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(70, 36, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(52, 37, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali).ToString("##########"), -3, 0, true);
            clone.AggiuntiTesto(52, 40, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd31OroArgentoImponibile).ToString("##########"), -3, 0, true);
            clone.AggiuntiTesto(70, 40, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd32OroArgentoImposta).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(52, 41, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd33RottamiImponibile).ToString("##########"), -3, 0, true);
            clone.AggiuntiTesto(70, 41, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd34RottamiImposta).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(52, 43, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd4IvaEsigibile).ToString("##########"), -3, 0, true);
            clone.AggiuntiTesto(70, 45, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd5IvaDovuta).ToString("##########"), -4, 0, true);
            clone.AggiuntiTesto(52, 47, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.Cd6Debito).ToString("##########"), -3, 0, true);
            clone.AggiuntiTesto(70, 47, Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.Cd6Credito).ToString("##########"), -4, 0, true);
            // The study's tax code is printed only when the record has a study; First throws if
            // the id is not in ListaStudi.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.IdStudio))
            {
                Model.Studio _studio = ListaStudi.First(x => x.Id == LiquidazioneIva.IdStudio);
                clone.AggiuntiTesto(28, 52, Libreria.FunzioniStringhe.StringaAlternata(_studio.CodiceFiscale), 0, 3);
            }
            if (LiquidazioneIva.ImpegnoTrasmettere == "C")
                clone.AggiuntiTesto(70, 54, "X", -3, 5);
            if (LiquidazioneIva.ImpegnoTrasmettere == "S")
                clone.AggiuntiTesto(70, 56, "X", -3, 5);
            // The short date text has its slashes replaced by spaces before it is placed.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.DataImpegno))
                clone.AggiuntiTesto(23, 59, LiquidazioneIva.DataImpegno.Value.ToShortDateString().Replace('/', ' '));
            // The data page is added after the optional information page; MergeDocs writes
            // NomePdf, which is then opened.
            PdfCi.AggiungiPdf(clone.StreamPdf());
            PdfCi.MergeDocs();
            Libreria.Varie.ProcessStart(NomePdf);
        }

        /// <summary>
        /// Rebuilds the record's sixteen cd totals from the monthly records after confirmation.
        /// Each total is zeroed first, so a second run gives the same sums; nothing is saved here.
        /// </summary>
        internal void RicalcoloCI()
        {
            if (MessageBox.Show("Confermi il ricalcolo?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;
            LiquidazioneIva.cd11OperazioniAttive = 0;
            LiquidazioneIva.cd12OperazioniAttiveNonImponibili = 0;
            LiquidazioneIva.cd13OperazioniAttiveEsenti = 0;
            LiquidazioneIva.cd14OperazioniAttiveCessioniIntra = 0;
            LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali = 0;
            LiquidazioneIva.cd21OperazioniPassive = 0;
            LiquidazioneIva.cd22OperazioniPassiveNonImponibili = 0;
            LiquidazioneIva.cd23OperazioniPassiveEsenti = 0;
            LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra = 0;
            LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali = 0;
            LiquidazioneIva.cd31OroArgentoImponibile = 0;
            LiquidazioneIva.cd32OroArgentoImposta = 0;
            LiquidazioneIva.cd33RottamiImponibile = 0;
            LiquidazioneIva.cd34RottamiImposta = 0;
            LiquidazioneIva.cd4IvaEsigibile = 0;
            LiquidazioneIva.cd5IvaDovuta = 0;

            // Only months 1 to 12 are summed, a month's empty amount adding nothing. Records 13 and
            // 14 are left out, so the annual record is never added into itself.
            foreach (Liquidazioneiva _liquidIva in ListaLiquidazioniIva.Where(x => x.Mese <= 12))
            {
                LiquidazioneIva.cd11OperazioniAttive = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd11OperazioniAttive, _liquidIva.cd11OperazioniAttive);
                LiquidazioneIva.cd12OperazioniAttiveNonImponibili = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd12OperazioniAttiveNonImponibili, _liquidIva.cd12OperazioniAttiveNonImponibili);
                LiquidazioneIva.cd13OperazioniAttiveEsenti = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd13OperazioniAttiveEsenti, _liquidIva.cd13OperazioniAttiveEsenti);
                LiquidazioneIva.cd14OperazioniAttiveCessioniIntra = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd14OperazioniAttiveCessioniIntra, _liquidIva.cd14OperazioniAttiveCessioniIntra);
                LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali, _liquidIva.cd15OperazioniAttiveBeniStrumentali);
                LiquidazioneIva.cd21OperazioniPassive = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd21OperazioniPassive, _liquidIva.cd21OperazioniPassive);
                LiquidazioneIva.cd22OperazioniPassiveNonImponibili = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd22OperazioniPassiveNonImponibili, _liquidIva.cd22OperazioniPassiveNonImponibili);
                LiquidazioneIva.cd23OperazioniPassiveEsenti = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd23OperazioniPassiveEsenti, _liquidIva.cd23OperazioniPassiveEsenti);
                LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra, _liquidIva.cd24OperazioniPassiveAcquistiIntra);
                LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali, _liquidIva.cd25OperazioniPassiveBeniStrumentali);
                LiquidazioneIva.cd31OroArgentoImponibile = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd31OroArgentoImponibile, _liquidIva.cd31OroArgentoImponibile);
                LiquidazioneIva.cd32OroArgentoImposta = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd32OroArgentoImposta, _liquidIva.cd32OroArgentoImposta);
                LiquidazioneIva.cd33RottamiImponibile = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd33RottamiImponibile, _liquidIva.cd33RottamiImponibile);
                LiquidazioneIva.cd34RottamiImposta = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd34RottamiImposta, _liquidIva.cd34RottamiImposta);
                LiquidazioneIva.cd4IvaEsigibile = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd4IvaEsigibile, _liquidIva.cd4IvaEsigibile);
                LiquidazioneIva.cd5IvaDovuta = Libreria.FunzioniNumeriche.AggiungiValore(LiquidazioneIva.cd5IvaDovuta, _liquidIva.cd5IvaDovuta);
            }

            MessageBox.Show("Ricalcolo terminato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Writes the IVC text file for the current record as three fixed-width records A, B and Z,
        /// stamps the first send date, runs the platform control and shows the result in a dialog.
        /// </summary>
        internal void TelematicoCI()
        {
            // Folder for company Codice 12 ends in ComunicazioneIVA\Azienda0012, with no space,
            // unlike the PDF folder; the suggested name is CI plus the record's year.
            string szFileName = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\ComunicazioneIVA" +
                                @"\Azienda" + AziendaCorrente.Codice.ToString("0000");
            string szNomeFilePw = "CI" + LiquidazioneIva.Esercizio.ToString("0000");
            string szFile = Libreria.Varie.SalvaFile(szFileName, szNomeFilePw, "IVC");

            // The study is looked up before the file is opened; First throws if the record's
            // IdStudio matches no study.
            Model.Studio _studio = ListaStudi.First(x => x.Id == LiquidazioneIva.IdStudio);

            if (System.IO.File.Exists(szFile)) // cancello il file se è gia presente
            {
                try
                {
                    System.IO.File.Delete(szFile);
                }
                catch (System.IO.IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
            }

            string szLinea = string.Empty;
            System.IO.StreamWriter _streamWriter = null;
            _streamWriter = new System.IO.StreamWriter(szFile);

            // The A record's widths add up to 1898: 1 + 14 + 5 + 2 + 16 + 483 + 4 + 4 + 100 + 1068
            // + 200 + 1.
            szLinea = "A";  // prima linea
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 14);
            szLinea = szLinea + "IVC10";
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.IdStudio))
                szLinea = szLinea + "01";
            else
                szLinea = szLinea + "10";
            szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(_studio.CodiceFiscale, 16);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 483);
            szLinea = szLinea + "0000";
            szLinea = szLinea + "0000";
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 100);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 1068);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 200);
            szLinea = szLinea + "A"; // fine record
            _streamWriter.WriteLine(Libreria.FunzioniStringhe.PadRight(szLinea, 1898));

            szLinea = string.Empty;   // azzero la variabile
            // The B record carries the company, the representative, the eighteen amounts and the
            // study block; its field widths also add up to 1898.
            szLinea = "B"; // seconda linea
            szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(AziendaCorrente.CodiceFiscale, 16);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 8);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 3);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 25);
            // The current database name followed by the four-digit company Codice, padded to 20.
            szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(Libreria.InfoGlobali.DatabaseCorrente.Trim() + AziendaCorrente.Codice.ToString("0000"), 20); // cognome, quando mettiamo il contribuente come invio telematico
            szLinea = szLinea + Libreria.FunzioniStringhe.PadRight("00000000000     ", 16); // codice software 
            szLinea = szLinea + "0";
            Anagrafica _anagtel = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            // A natural person gets 60 blank characters then surname (24) and first name (20); any
            // other subject gets the company name in the 60 characters and blanks in the other
            // two.
            if (GestioneAnagrafica.Varie.PersonaFisica(_anagtel.TipoSoggetto))
            {
                szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 60);
                szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(_anagtel.Cognome, 24);
                szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(_anagtel.Nome, 20);
            }
            else
            {
                szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(AziendaCorrente.RagionprineVane, 60);
                szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 24);
                szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 20);
            }
            // Year, VAT number and the Atecofin2007 code follow; this file uses the 2007 code for
            // every year.
            szLinea = szLinea + LiquidazioneIva.Esercizio.ToString("0000");
            szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(AziendaCorrente.PartitaIva, 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(AttivitaCorrente.Atecofin2007, 6);
            // Each of the three flags is written as 1 when true and 0 otherwise, including null.
            if (LiquidazioneIva.swContabilitaSeparata == true)
                szLinea = szLinea + "1";
            else
                szLinea = szLinea + "0";
            if (LiquidazioneIva.swAderenteGruppo == true)
                szLinea = szLinea + "1";
            else
                szLinea = szLinea + "0";
            if (LiquidazioneIva.swEventiEccezionali == true)
                szLinea = szLinea + "1";
            else
                szLinea = szLinea + "0";

            Model.Aziendecarichprinevani rapp = provider.LeggiRappresentante();
            // Without a representative, 16 blanks and role "00" are written; with one, the tax
            // code and the role as two digits.
            if (rapp == null)
            {
                szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 16);
                szLinea = szLinea + "00";
            }
            else
            {
                szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(rapp.AnagraficaRappresentante.CodiceFiscale, 16);
                szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(rapp.Carica.ToString("00"), 2);
            }
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft("00000000000", 11);


            // Eighteen amounts follow, each formatted "###########" and padded left to 11; a zero
            // amount formats as an empty string and becomes padding only.
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd11OperazioniAttive).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd12OperazioniAttiveNonImponibili).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd13OperazioniAttiveEsenti).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd14OperazioniAttiveCessioniIntra).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd15OperazioniAttiveBeniStrumentali).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd21OperazioniPassive).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd22OperazioniPassiveNonImponibili).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd23OperazioniPassiveEsenti).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd24OperazioniPassiveAcquistiIntra).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd25OperazioniPassiveBeniStrumentali).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd31OroArgentoImponibile).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd32OroArgentoImposta).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd33RottamiImponibile).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd34RottamiImposta).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd4IvaEsigibile).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.cd5IvaDovuta).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.Cd6Debito).ToString("###########"), 11);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(Libreria.FunzioniNumeriche.ToDecimal(LiquidazioneIva.Cd6Credito).ToString("###########"), 11);

            szLinea = szLinea + "1";
            // Both branches write 32 characters: 16 + 5 + 1 + 1 + 8 + 1, blank without a study and
            // filled with the study's data otherwise.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.IdStudio))
            {
                szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 16);
                szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 5);
                szLinea = szLinea + " ";
                szLinea = szLinea + " ";
                szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 8);
                szLinea = szLinea + " ";
            }
            else
            {
                szLinea = szLinea + Libreria.FunzioniStringhe.PadRight(_studio.CodiceFiscale, 16);
                szLinea = szLinea + "00000"; // visto di conformità
                if (LiquidazioneIva.ImpegnoTrasmettere == "C")
                    szLinea = szLinea + "1";
                else
                    szLinea = szLinea + "0";
                if (LiquidazioneIva.ImpegnoTrasmettere == "S")
                    szLinea = szLinea + "1";
                else
                    szLinea = szLinea + "0";
                // The commitment date is written as ddMMyyyy; a missing date becomes "00000000".
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.DataImpegno))
                    szLinea = szLinea + LiquidazioneIva.DataImpegno.Value.Day.ToString("00") + LiquidazioneIva.DataImpegno.Value.Month.ToString("00") + LiquidazioneIva.DataImpegno.Value.Year.ToString("0000");
                else
                    szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft("00000000", 8);
                szLinea = szLinea + "1"; // firma visto
            }
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 1365);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 20); // telefono
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 8); // data carica
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 8); // data fine carica
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 1);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 17);
            szLinea = szLinea + "A"; // fine record
            _streamWriter.WriteLine(Libreria.FunzioniStringhe.PadLeft(szLinea, 1898));

            szLinea = string.Empty;   // azzero la variabile 
            // The Z record closes the file; its widths add up to 1898 as well: 1 + 14 + 9 + 1873 +
            // 1.
            szLinea = "Z"; // ultima linea
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 14);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft("000000001", 9);
            szLinea = szLinea + Libreria.FunzioniStringhe.PadLeft(string.Empty, 1873);
            szLinea = szLinea + "A"; // fine record
            _streamWriter.WriteLine(Libreria.FunzioniStringhe.PadLeft(szLinea, 1898));
            _streamWriter.Close();

            // Only the first generation stamps and saves DataInvio; later runs keep the original
            // date.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(LiquidazioneIva.DataInvio))
            {
                LiquidazioneIva.DataInvio = DateTime.Now;
                LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(LiquidazioneIva);
            }

            Resoconto = string.Empty;
            // The file is passed to the platform's control routine for IVC. Bridator report, when one
            // is produced, is shown in Resoconto.
            string esito = Libreria.Entratel.Controllo("IVC", LiquidazioneIva.Esercizio, szFile);
            // A null result means no report is shown; otherwise the whole report file is appended
            // to Resoconto.
            if (esito != null)
            {
                // apri il file di testo e lo leggo tutto!!!!
                using (System.IO.StreamReader _sr = new System.IO.StreamReader(esito))
                {
                    string contenitoremain = _sr.ReadToEnd();
                    Resoconto = Resoconto + contenitoremain + Environment.NewLine;
                }
            }

            // The dialog gets this view model and shows Resoconto; ShowDialog blocks until it is
            // closed.
            WPFIvaPeriodicaTelematico _wpfIVPT = new WPFIvaPeriodicaTelematico(this);
            _wpfIVPT.ShowDialog();
        }

        /// <summary>
        /// Prepares the quarterly page: both company bounds are set to the current company, the
        /// quarter and year are preset, and empty months are left out by default. First throws if
        /// the global id is not in ListaAziende.
        /// </summary>
        public void GestioneLiquidazioneIva()
        {
            AziendaIniziale = ListaAziende.First(x => x.Id == (int)Libreria.InfoGlobali.IdAziendaCorrente);
            AziendaFinale = ListaAziende.First(x => x.Id == (int)Libreria.InfoGlobali.IdAziendaCorrente);

            // aggiorno la data iniziale e finale con il trimestre precedente
            switch (DateTime.Now.Month)
            {
                case 1:
                case 2:
                case 3:
                    TrimestreStampa = 4;
                    StampaEsercizio--;
                    break;
                case 4:
                case 5:
                case 6:
                    TrimestreStampa = 1;
                    break;
                case 7:
                case 8:
                case 9:
                    TrimestreStampa = 2;
                    break;
                case 10:
                case 11:
                case 12:
                    TrimestreStampa = 3;
                    break;
            }
            TrimestreStampa = 1;
            // Empty months are skipped until the user chooses otherwise.
            swSenzaMovimenti = false;

            Libreria.InfoPage.VediPage<UCIvaPeriodicaLiquidazioniIvp>(ListaUC, this);
        }

        /// <summary>
        /// Presets the intermediary fields from the record at the end of the chosen quarter:
        /// quarter 2 reads month 6, quarter 5 reads month 12. When that record exists, only its
        /// non-empty values replace the page values; when it is missing, the defaults below are
        /// used.
        /// </summary>
        internal void CambioTrimestre()
        {
            int trimestre = TrimestreStampa * 3;
            if (TrimestreStampa == 5) trimestre = 12;
            Liquidazioneiva _liquidazioneiva = ListaLiquidazioniIva.Where(x => x.Mese == trimestre).FirstOrDefault();
            if (_liquidazioneiva != null)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.IdStudio))
                    IdStudio = _liquidazioneiva.IdStudio;
                if (!string.IsNullOrEmpty(_liquidazioneiva.ImpegnoTrasmettere))
                    ImpegnoTrasmettere = _liquidazioneiva.ImpegnoTrasmettere;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.DataImpegno))
                    DataImpegno = _liquidazioneiva.DataImpegno.Value;
            }
            else
            {
                // Default study is the first one with a non-zero Id; First throws if there is
                // none.
                IdStudio = ListaStudi.First(x => x.Id != 0).Id;
                ImpegnoTrasmettere = "S"; // predisposta dal soggetto
                DataImpegno = DateTime.Today; // predisposta dal soggetto
                TipoFornitore = "10";   // intermediario
                swImpegnoDaIvaPeriodica = true;
            }
        }

        /// <summary>
        /// Prints the quarterly PDF for each company in the range that has a row for
        /// StampaEsercizio. The information-page question is asked once for the whole run, and
        /// companies without data are skipped with no message.
        /// </summary>
        public void StampaLiquidazioneIva()
        {
            int meseinizio = 0;
            int mesefine = 0;
            Calcolomesi(ref meseinizio, ref mesefine);

            // azzerare i dati
            bool swinformatica = false;
            if (MessageBox.Show("Stampo informativa trattamento dati personali?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                swinformatica = true;

            bool swvistapdf = true;
            // With more than one company the PDFs are written but not opened.
            if (AziendaIniziale.Codice != AziendaFinale.Codice)
                swvistapdf = false;

            foreach (Aziende azienda in ListaAziende.Where(x => x.Codice >= AziendaIniziale.Codice && x.Codice <= AziendaFinale.Codice).OrderBy(o => o.Codice))
            {
                // AziendaCorrente and the global id are switched for each company and left on the
                // last one when the loop ends.
                AziendaCorrente = ListaAziende.First(x => x.Id == azienda.Id);
                Libreria.InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
                ListaAttivita = provider.CaricaAttivita();
                AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).First();
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() > 0) // ci sono dati
                {
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).FirstOrDefault();
                    CaricaLiquidazioni();
                    StampaLiquidazioneIva(meseinizio, mesefine, swinformatica, swvistapdf);
                }
            }
        }
        /// <summary>
        /// Quarter 1 gives months 1 to 3, 2 gives 4 to 6, 3 gives 7 to 9, and 4 or 5 give 10 to 12.
        /// Any other value leaves both at 0, so the month loops only look for month 0.
        /// </summary>
        void Calcolomesi(ref int meseinizio, ref int mesefine)
        {
            // inizio e fine stampa
            switch (TrimestreStampa)
            {
                case 1:
                    meseinizio = 1;
                    mesefine = 3;
                    break;
                case 2:
                    meseinizio = 4;
                    mesefine = 6;
                    break;
                case 3:
                    meseinizio = 7;
                    mesefine = 9;
                    break;
                case 4:
                case 5:
                    meseinizio = 10;
                    mesefine = 12;
                    break;
            }
        }

        /// <summary>
        /// Builds one company's quarterly PDF: optional information page, common data page, then
        /// one page per included month, then merges and optionally opens the file.
        /// </summary>
        public void StampaLiquidazioneIva(int meseinizio, int mesefine, bool swinformatica, bool swvistapdf)
        {
            string szFileName = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
            szFileName = szFileName + @"\Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\" + StampaEsercizio.ToString("0000");
            // Suggested name is LI, the year, a dash and the quarter, for example LI2019-2.
            NomePdf = Libreria.Varie.SalvaFile(szFileName, "LI" + StampaEsercizio.ToString("0000") + "-" + TrimestreStampa.ToString("0"), "PDF");

            if (NomePdf == null)
                return;

            if (System.IO.File.Exists(NomePdf)) // cancello il file se è gia presente
            {
                try
                {
                    System.IO.File.Delete(NomePdf);
                }
                catch (System.IO.IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            PdfCi = new LibreriaPDF.MergePdf(NomePdf);

            // Template names are year specific: LIQUIDAZIONEIVA2019 followed by 01, 02 or 03 for
            // the three page kinds.
            string nomeclone = "LIQUIDAZIONEIVA" + StampaEsercizio.ToString("0000");

            if (swinformatica)
            {
                // cloniamo la pagine iniziali
                LibreriaPDF.ClonePdf clone1 = new LibreriaPDF.ClonePdf(nomeclone + "01");
                PdfCi.AggiungiPdf(clone1.StreamPdf());
            }

            // pagina dati comuni
            LibreriaPDF.ClonePdf clone2 = new LibreriaPDF.ClonePdf(nomeclone + "02");
            clone2.AggiuntiTesto(33, 11, AziendaCorrente.RagionprineVane, 0, 3);
            clone2.AggiuntiTesto(33, 6, Libreria.FunzioniStringhe.StringaAlternata(AziendaCorrente.CodiceFiscale), 0, 3);
            // The year printed is StampaEsercizio, not the record's own Esercizio.
            clone2.AggiuntiTesto(22, 13, Libreria.FunzioniStringhe.StringaAlternata(StampaEsercizio.ToString("0000")), 5, 3);
            clone2.AggiuntiTesto(27, 16, Libreria.FunzioniStringhe.StringaAlternata(AziendaCorrente.PartitaIva), 0, 3);
            Model.Aziendecarichprinevani rapp = provider.LeggiRappresentante();
            if (rapp != null)
            {
                clone2.AggiuntiTesto(25, 21, Libreria.FunzioniStringhe.StringaAlternata(rapp.AnagraficaRappresentante.CodiceFiscale), -3, 3);
                clone2.AggiuntiTesto(70, 21, Libreria.FunzioniStringhe.StringaAlternata(rapp.Carica.ToString("0")), -3, 3);
            }
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(IdStudio))
            {
                Model.Studio _studio = ListaStudi.First(x => x.Id == IdStudio);
                clone2.AggiuntiTesto(28, 28, Libreria.FunzioniStringhe.StringaAlternata(_studio.CodiceFiscale), 0, 3);
            }
            // "C" prints 1 and "S" prints 2 in the same cell.
            if (ImpegnoTrasmettere == "C")
                clone2.AggiuntiTesto(26, 30, "1", 3, 0);
            if (ImpegnoTrasmettere == "S")
                clone2.AggiuntiTesto(26, 30, "2", 3, 0);

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(DataImpegno))
                clone2.AggiuntiTesto(23, 34, DataImpegno.ToShortDateString().Replace('/', ' '));
            PdfCi.AggiungiPdf(clone2.StreamPdf());

            // dati mensili
            int posizione = 0;
            for (int i = meseinizio; i <= mesefine; i++)
            {
                Liquidazioneiva _liquidazioneiva = ListaLiquidazioniIva.Where(x => x.Mese == i).FirstOrDefault();
                bool swstampa = true;
                // A month with no record is never printed; a record with all amounts empty is
                // printed only when swSenzaMovimenti is true.
                if (_liquidazioneiva != null && !swSenzaMovimenti && ctrMeseVuoto(_liquidazioneiva))
                    swstampa = false;
                if (_liquidazioneiva != null && swstampa)
                {
                    posizione++;

                    // Printing also writes the page's study and commitment values into each
                    // printed month and saves it.
                    _liquidazioneiva.IdStudio = IdStudio;
                    _liquidazioneiva.ImpegnoTrasmettere = ImpegnoTrasmettere;
                    _liquidazioneiva.DataImpegno = DataImpegno;
                    LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(_liquidazioneiva);

                    LibreriaPDF.ClonePdf clone3 = new LibreriaPDF.ClonePdf(nomeclone + "03");
                    clone3.AggiuntiTesto(33, 6, Libreria.FunzioniStringhe.StringaAlternata(AziendaCorrente.CodiceFiscale), 0, 3);
                    clone3.AggiuntiTesto(59, 10, Libreria.FunzioniStringhe.StringaAlternata(posizione.ToString("00")), -3, 3);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.MeseLiquidazione))
                        clone3.AggiuntiTesto(20, 14, Libreria.FunzioniStringhe.StringaAlternata(_liquidazioneiva.MeseLiquidazione.Value.ToString("00")), 2, 3);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.Trimestre))
                        clone3.AggiuntiTesto(31, 14, _liquidazioneiva.Trimestre.Value.ToString("0"), 0, 3);
                    if (_liquidazioneiva.swSubforniture == true)
                        clone3.AggiuntiTesto(44, 14, "X", 3, 3);
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.EventiEccezionali))
                        clone3.AggiuntiTesto(60, 14, _liquidazioneiva.EventiEccezionali.Value.ToString("0"), -2, 3);
                    // From 2018 the extraordinary-operations mark and, below, the advance method
                    // are added to the page.
                    if (StampaEsercizio >= 2018)
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.swOperazioniStraordinarie))
                            clone3.AggiuntiTesto(69, 14, "X", 6, 3);
                    // The "##########.00" format keeps two decimals, so 1234.5 prints as 1234.50
                    // and zero prints as .00.
                    clone3.AggiuntiTesto(53, 16, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP2OperazioniAttive).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 18, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP3OperazioniPassive).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(53, 20, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP4IvaEsigibile).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 22, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP5IvaDetratta).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(53, 24, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP6IvaDovuta).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 24, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP6IvaCredito).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(53, 26, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP7DebitoPeriodoPrecedente).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 28, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP8CreditoPeriodoPrecedente).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 30, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP9CreditoAnnoPrecedente).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 32, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP10VersamentiAutoUE).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 34, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP11CreditiImposta).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(53, 36, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP12InteressiTrimestrali).ToString("##########.00"), -3, 0, true);
                    if (StampaEsercizio >= 2018)
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.MetodoAcconto))
                            clone3.AggiuntiTesto(53, 38, _liquidazioneiva.MetodoAcconto.Value.ToString("0"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 38, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP13AccontoDovuto).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(53, 40, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP14IvaDaVersare).ToString("##########.00"), -3, 0, true);
                    clone3.AggiuntiTesto(71, 40, Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP14IvaACredito).ToString("##########.00"), -3, 0, true);
                    PdfCi.AggiungiPdf(clone3.StreamPdf());
                }
            }
            PdfCi.MergeDocs();
            // Only single-company runs open the merged PDF.
            if (swvistapdf)
                Libreria.Varie.ProcessStart(NomePdf);
        }

        /// <summary>
        /// True when the record is null or when all fifteen VP amounts are null or zero; one
        /// non-zero amount, in any of them, makes it false.
        /// </summary>
        bool ctrMeseVuoto(Liquidazioneiva liquiva)
        {
            bool sw = true;
            if (liquiva == null)
                return true;

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP2OperazioniAttive))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP3OperazioniPassive))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP4IvaEsigibile))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP5IvaDetratta))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP6IvaCredito))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP6IvaDovuta))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP7DebitoPeriodoPrecedente))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP8CreditoPeriodoPrecedente))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP9CreditoAnnoPrecedente))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP10VersamentiAutoUE))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP11CreditiImposta))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP12InteressiTrimestrali))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP13AccontoDovuto))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP14IvaACredito))
                sw = false;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(liquiva.VP14IvaDaVersare))
                sw = false;
            return sw;
        }

        /// <summary>
        /// Writes the quarterly XML file for each company in the range that has data for
        /// StampaEsercizio. For 2017 it refuses to run after the cutoff date fixed in the code.
        /// </summary>
        public void FileLiquidazioneIVA()
        {
            if (StampaEsercizio == 2017 && DateTime.Now.Date > new DateTime(2018, 4, 30))
            {
                MessageBox.Show("Per l'anno 2017 è possibile rettificare solo tramite quadro VH della dichiarazione IVA Annuale", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            int meseinizio = 0;
            int mesefine = 0;
            Calcolomesi(ref meseinizio, ref mesefine);

            // A single-company run shows the save dialog and runs the file control; a
            // multi-company run writes each file to the default path and shows one message at the
            // end.
            bool swctrfile = true;
            if(AziendaIniziale.Codice != AziendaFinale.Codice)
                swctrfile = false;

            foreach (Aziende azienda in ListaAziende.Where(x => x.Codice >= AziendaIniziale.Codice && x.Codice <= AziendaFinale.Codice).OrderBy(o => o.Codice))
            {
                AziendaCorrente = ListaAziende.First(x => x.Id == azienda.Id);
                Libreria.InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
                ListaAttivita = provider.CaricaAttivita();
                AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).First();
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() > 0) // ci sono dati
                {
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).FirstOrDefault();
                    CaricaLiquidazioni();

                    FileLiquidazioneIva(meseinizio, mesefine, swctrfile);
                }
            }
            if(!swctrfile)
                MessageBox.Show("Fine creazione file ", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Builds the Fornitura object for the current company and quarter, stamps each included
        /// month with the send number and today's date, serializes the object to XML and, for
        /// single-company runs, checks the file.
        /// </summary>
        public void FileLiquidazioneIva(int meseinizio, int mesefine, bool swctrfile)
        {
            Model.Aziendecarichprinevani _rappresentante = provider.LeggiRappresentante();
            Model.Studio _studio = null;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(IdStudio))
                _studio = ListaStudi.First(x => x.Id == IdStudio);

            // numero invio dei primi dati mensili
            int numerofornitura = 0;
            for (int i = meseinizio; i <= mesefine; i++)
            {
                Liquidazioneiva _liquidazioneiva = ListaLiquidazioniIva.Where(x => x.Mese == i).FirstOrDefault();
                if (_liquidazioneiva != null)
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.NumeroInvio))
                        numerofornitura = _liquidazioneiva.NumeroInvio.Value;
            }
            // With no stamped month, a new number is drawn from the "LI" numbering.
            if (numerofornitura == 0)   // non ci sono invii
                numerofornitura = Libreria.Varie.GetNumerazione("LI", 0, 0, 0, 0, "", true);

            // riempio classe principale
            Model.Fornitura _fornitura = new Model.Fornitura();
            _fornitura.Intestazione = new Model.Intestazione_IVP_Type();
            _fornitura.Comunicazione = new Model.Comunicazione_IVP_Type();
            _fornitura.Comunicazione.Frontespizio = new Model.Frontespizio_IVP_Type();
            _fornitura.Comunicazione.DatiContabili = new List<Model.DatiContabili_IVP_TypeModulo>();

            // riempio intestazione
            switch (StampaEsercizio)
            {
                case 2017:
                    _fornitura.Intestazione.CodiceFornitura = Model.Intestazione_IVP_TypeCodiceFornitura.IVP17;
                    break;
                case 2018:
                case 2019:
                case 2020:
                case 2021:
                    _fornitura.Intestazione.CodiceFornitura = Model.Intestazione_IVP_TypeCodiceFornitura.IVP18;
                    break;
                case 2022:
                case 2023:
                case 2024:
                case 2025:
                    _fornitura.Intestazione.CodiceFornitura = Model.Intestazione_IVP_TypeCodiceFornitura.IVP18;
                    break;
            }

            // Without a representative the declarant's tax code and role stay null, and the copies
            // below into the front page are null too.
            if (_rappresentante != null)
            {
                _fornitura.Intestazione.CodiceFiscaleDichiarante = _rappresentante.AnagraficaRappresentante.CodiceFiscale;
                _fornitura.Intestazione.CodiceCarica = _rappresentante.Carica.ToString();
            }
            // riempio frontespizio
            _fornitura.Comunicazione.identificativo = "00001";
            _fornitura.Comunicazione.Frontespizio.CodiceFiscale = AziendaCorrente.CodiceFiscale;
            _fornitura.Comunicazione.Frontespizio.AnnoImposta = StampaEsercizio.ToString("0000");
            _fornitura.Comunicazione.Frontespizio.PartitaIVA = AziendaCorrente.PartitaIva;
            _fornitura.Comunicazione.Frontespizio.CFDichiarante = _fornitura.Intestazione.CodiceFiscaleDichiarante;
            _fornitura.Comunicazione.Frontespizio.CodiceCaricaDichiarante = _fornitura.Intestazione.CodiceCarica;
            _fornitura.Comunicazione.Frontespizio.FirmaDichiarazione = 1;

            // uso dell'intermediario
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(IdStudio) && TipoFornitore == "10")
            {
                _fornitura.Comunicazione.Frontespizio.CFIntermediario = _studio.CodiceFiscale;
                if (ImpegnoTrasmettere == "C")
                    _fornitura.Comunicazione.Frontespizio.ImpegnoPresentazione = "1";
                if (ImpegnoTrasmettere == "S")
                    _fornitura.Comunicazione.Frontespizio.ImpegnoPresentazione = "2";
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(DataImpegno))
                    _fornitura.Comunicazione.Frontespizio.DataImpegno = DataImpegno.Day.ToString("00") + DataImpegno.Month.ToString("00") + DataImpegno.Year.ToString("0000");
                _fornitura.Comunicazione.Frontespizio.FirmaIntermediario = 1;
            }

            _fornitura.Comunicazione.Frontespizio.FlagConferma = 0;
            // Fixed software identifier written into every file.
            _fornitura.Comunicazione.Frontespizio.IdentificativoProdSoftware = "00000000000";

            // riempio dati contribuente
            int numeromodulo = 0;
            for (int i = meseinizio; i <= mesefine; i++)
            {
                Liquidazioneiva _liquidazioneiva = ListaLiquidazioniIva.Where(x => x.Mese == i).FirstOrDefault();
                bool swinvio = true;
                if (_liquidazioneiva != null && !swSenzaMovimenti && ctrMeseVuoto(_liquidazioneiva))
                    swinvio = false;
                if (_liquidazioneiva != null && swinvio)
                {
                    numeromodulo++;

                    Model.DatiContabili_IVP_TypeModulo _modulo = new Model.DatiContabili_IVP_TypeModulo();
                    _modulo.NumeroModulo = null;
                    if (StampaEsercizio > 2017)
                        _modulo.NumeroModulo = numeromodulo.ToString("0");
                    // The page values and the send stamp are saved into each included month before
                    // the XML is written; Sblocco clears NumeroInvio and DataInvio again.
                    _liquidazioneiva.IdStudio = IdStudio;
                    _liquidazioneiva.ImpegnoTrasmettere = ImpegnoTrasmettere;
                    _liquidazioneiva.DataImpegno = DataImpegno;
                    _liquidazioneiva.NumeroInvio = numerofornitura;
                    _liquidazioneiva.DataInvio = DateTime.Today;
                    LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(_liquidazioneiva);

                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.MeseLiquidazione))
                        _modulo.Mese = _liquidazioneiva.MeseLiquidazione.ToString();
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.Trimestre))
                        _modulo.Trimestre = _liquidazioneiva.Trimestre.ToString();
                    if (_liquidazioneiva.swSubforniture == true)
                        _modulo.Subfornitura = "1";
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.EventiEccezionali))
                        _modulo.EventiEccezionali = _liquidazioneiva.EventiEccezionali.ToString();
                    _modulo.OperazioniStraordinarie = null;
                    if (_liquidazioneiva.swOperazioniStraordinarie == true && StampaEsercizio > 2017)
                        _modulo.OperazioniStraordinarie = "1";
                    // The total of active operations is always set, "0,00" when empty; the other
                    // amounts are set only when non-zero. The format keeps two decimals and the
                    // dot is replaced with a comma, so 1234.5 becomes 1234,50.
                    _modulo.TotaleOperazioniAttive = Libreria.FunzioniNumeriche.ToDecimal(_liquidazioneiva.VP2OperazioniAttive).ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP3OperazioniPassive))
                        _modulo.TotaleOperazioniPassive = _liquidazioneiva.VP3OperazioniPassive.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP4IvaEsigibile))
                        _modulo.IvaEsigibile = _liquidazioneiva.VP4IvaEsigibile.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP5IvaDetratta))
                        _modulo.IvaDetratta = _liquidazioneiva.VP5IvaDetratta.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP6IvaDovuta))
                        _modulo.IvaDovuta = _liquidazioneiva.VP6IvaDovuta.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP6IvaCredito))
                        _modulo.IvaCredito = _liquidazioneiva.VP6IvaCredito.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP7DebitoPeriodoPrecedente))
                        _modulo.DebitoPrecedente = _liquidazioneiva.VP7DebitoPeriodoPrecedente.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP8CreditoPeriodoPrecedente))
                        _modulo.CreditoPeriodoPrecedente = _liquidazioneiva.VP8CreditoPeriodoPrecedente.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP9CreditoAnnoPrecedente))
                        _modulo.CreditoAnnoPrecedente = _liquidazioneiva.VP9CreditoAnnoPrecedente.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP10VersamentiAutoUE))
                        _modulo.VersamentiAutoUE = _liquidazioneiva.VP10VersamentiAutoUE.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP11CreditiImposta))
                        _modulo.CreditiImposta = _liquidazioneiva.VP11CreditiImposta.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP12InteressiTrimestrali))
                        _modulo.InteressiDovuti = _liquidazioneiva.VP12InteressiTrimestrali.Value.ToString("#########0.00").Replace(".", ",");
                    _modulo.Metodo = null;
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP13AccontoDovuto))
                    {
                        // The advance method goes with the advance amount only after 2017. A null
                        // method is written as bridator integer value.
                        if (StampaEsercizio > 2017)
                            _modulo.Metodo = Libreria.FunzioniNumeriche.ToInt(_liquidazioneiva.MetodoAcconto).ToString("0");
                        _modulo.Acconto = _liquidazioneiva.VP13AccontoDovuto.Value.ToString("#########0.00").Replace(".", ",");
                    }
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP14IvaDaVersare))
                        _modulo.ImportoDaVersare = _liquidazioneiva.VP14IvaDaVersare.Value.ToString("#########0.00").Replace(".", ",");
                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.VP14IvaACredito))
                        _modulo.ImportoACredito = _liquidazioneiva.VP14IvaACredito.Value.ToString("#########0.00").Replace(".", ",");
                    _fornitura.Comunicazione.DatiContabili.Add(_modulo);
                }
            }

            // Files go under Telematici, then the current database name, then LiquidazioneIVA.
            string szFileName = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\" + Libreria.InfoGlobali.DatabaseCorrente + @"\LiquidazioneIVA";
            string szCF = AziendaCorrente.CodiceFiscale;
            // With TipoFornitore "10" the name uses the study's tax code, otherwise the company's;
            // for send number 42 it ends in _LI_00042.
            if (TipoFornitore == "10")
                szCF = _studio.CodiceFiscale;

            string szNomeFile = "IT" + szCF.Trim() + "_LI_" + numerofornitura.ToString("00000");
            string szFile = string.Empty;
            // A single-company run asks for the path; a batch run writes straight to the default
            // path, and StreamWriter replaces any file already there.
            if (swctrfile)
                szFile = Libreria.Varie.SalvaFile(szFileName, szNomeFile, "XML");
            else
                szFile = szFileName + "\\" + szNomeFile + ".XML";

            // The folder is created when missing so the batch path can be written.
            if (!System.IO.Directory.Exists(szFileName))
                System.IO.Directory.CreateDirectory(szFileName);

            // erializziamo nel file selezionato
            System.Xml.Serialization.XmlSerializer mySerializer = new System.Xml.Serialization.XmlSerializer(_fornitura.GetType());
            System.IO.StreamWriter myWriter = new System.IO.StreamWriter(szFile);
            mySerializer.Serialize(myWriter, _fornitura);
            myWriter.Close();


            if(swctrfile)
            { 
                // Years after 2018 are checked with the 2018 control, so 2017 uses IVP17 and 2019
                // uses IVP18; Substring takes the last two digits of the four-digit year.
                int esercizio = StampaEsercizio;
                if (StampaEsercizio > 2018)
                    esercizio = 2018;
                ControlliTelematici.VVModel.ControlliTelematiciVVM _vm = new ControlliTelematici.VVModel.ControlliTelematiciVVM();
                _vm.ControllaFile("IVP"+ esercizio.ToString("0000").Substring(2, 2), szFile, AziendaCorrente.Id, StampaEsercizio, false);
            }    
        }


        /// <summary>
        /// Builds one commitment entry for each company in the range that has at least one
        /// non-empty month in the quarter, then shows them in a single report. Depending on
        /// swImpegnoDaIvaPeriodica the commitment data comes from the months or is written into
        /// them.
        /// </summary>
        public void StampaImpegno()
        {
            int meseinizio = 0;
            int mesefine = 0;
            Calcolomesi(ref meseinizio, ref mesefine);

            ObservableCollection<Model.Impegno> _listaimpegno = new ObservableCollection<Model.Impegno>();
        
            // Replaced with a new entry for each company that gets a page.
            Model.Impegno _impegno = new Model.Impegno();

            foreach (Aziende azienda in ListaAziende.Where(x => x.Codice >= AziendaIniziale.Codice && x.Codice <= AziendaFinale.Codice).OrderBy(o => o.Codice))
            {
                AziendaCorrente = ListaAziende.First(x => x.Id == azienda.Id);
                Libreria.InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
                ListaAttivita = provider.CaricaAttivita();
                AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).First();
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() > 0) // ci sono dati
                {
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).FirstOrDefault();
                    CaricaLiquidazioni();

                    Model.Aziendecarichprinevani _rappresentante = provider.LeggiRappresentante();

                    // uso dell'intermediario
                    int _idstudioimpegno = IdStudio;
                    string _impegnotrasmettere = ImpegnoTrasmettere;
                    DateTime _dataimpegno = DataImpegno;

                    bool swtrovato = false;
                    // Only non-empty months count. When reading from the months, later months
                    // override earlier ones, and only their non-empty values replace the page
                    // values.
                    for (int i = meseinizio; i <= mesefine; i++)
                    {
                        Liquidazioneiva _liquidazioneiva = ListaLiquidazioniIva.Where(x => x.Mese == i).FirstOrDefault();
                        if (_liquidazioneiva != null)
                        {
                            if (!ctrMeseVuoto(_liquidazioneiva))
                            {
                                swtrovato = true;
                                if (swImpegnoDaIvaPeriodica)
                                {
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.IdStudio))
                                        _idstudioimpegno = _liquidazioneiva.IdStudio;
                                    if (!string.IsNullOrEmpty(_liquidazioneiva.ImpegnoTrasmettere))
                                        _impegnotrasmettere = _liquidazioneiva.ImpegnoTrasmettere;
                                    if (!Libreria.FunzioniNumeriche.IsNullOrZero(_liquidazioneiva.DataImpegno))
                                        _dataimpegno = _liquidazioneiva.DataImpegno.Value;
                                }
                            }
                        }
                    }

                    // A company whose quarter has only empty or missing months gets no entry.
                    if(swtrovato)
                    {
                        Model.Studio _studio = null;
                        AnagraficaStampe _anagempstudio = null;
                        AnagraficaStampe _anagcli = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(_idstudioimpegno))
                        {
                            _studio = ListaStudi.First(x => x.Id == _idstudioimpegno);  // cosi prendo il cf dello studio
                            _anagempstudio = GestioneAnagrafica.Varie.GetAnagrafica(_studio.IdAnagrafica);
                        }

                        _impegno = new Model.Impegno();
                        // The intermediary part is filled only with a study and TipoFornitore
                        // "10"; the contributor and intermediary marks follow the page's
                        // ImpegnoTrasmettere.
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(_idstudioimpegno) && TipoFornitore == "10")
                        {
                            _impegno.IntermediarioRagionprineVane = _studio.RagionprineVane;
                            _impegno.IntermediarioIndirizzo = _anagempstudio.Indirizzo;
                            _impegno.IntermediarioLocalita = _anagempstudio.Localita;
                            _impegno.IntermediarioCodiceFiscale = _studio.CodiceFiscale;
                            _impegno.IntermediarioPartitaIva = _anagempstudio.PartitaIva;
                            if (ImpegnoTrasmettere == "C")
                                _impegno.Contribuente = "X";
                            if (ImpegnoTrasmettere == "S")
                                _impegno.Intermediario = "X";
                        }
                        _impegno.ContribuenteRagionprineVane = AziendaCorrente.RagionprineVane;
                        _impegno.ContribuenteIndirizzo = _anagcli.Indirizzo;
                        _impegno.ContribuenteLocalita = _anagcli.Localita;
                        _impegno.ContribuenteCodiceFiscale = AziendaCorrente.CodiceFiscale;
                        _impegno.ContribuentePartitaIva = AziendaCorrente.PartitaIva;
                        if (_rappresentante != null)
                        {
                            _impegno.DichiaranteRagionprineVane = _rappresentante.AnagraficaRappresentante.RagionprineVane;
                            _impegno.DichiaranteCodiceFiscale = _rappresentante.AnagraficaRappresentante.CodiceFiscale;
                        }
                        _impegno.DescrizioneImpegno = "COMUNICAZIONE DELLE LIQUIDAZIONI IVA PERIODICHE (";
                        // The quarter text follows the last month of the range: 3, 6, 9 or 12. Any
                        // other value leaves the description with only its opening text.
                        switch (mesefine)
                        {
                            case 3:
                                _impegno.DescrizioneImpegno = _impegno.DescrizioneImpegno + "I TRIMESTRE)";
                                break;
                            case 6:
                                _impegno.DescrizioneImpegno = _impegno.DescrizioneImpegno + "II TRIMESTRE)";
                                break;
                            case 9:
                                _impegno.DescrizioneImpegno = _impegno.DescrizioneImpegno + "III TRIMESTRE)";
                                break;
                            case 12:
                                _impegno.DescrizioneImpegno = _impegno.DescrizioneImpegno + "IV TRIMESTRE)";
                                break;
                        }
                        _impegno.DataImpegno = DataImpegno;
                        _listaimpegno.Add(_impegno);

                        // aggiornamento impegno
                        if (!swImpegnoDaIvaPeriodica)
                        {
                            for (int i = meseinizio; i <= mesefine; i++)
                            {
                                Liquidazioneiva _liquidazioneiva = ListaLiquidazioniIva.Where(x => x.Mese == i).FirstOrDefault();
                                if (_liquidazioneiva != null)
                                {
                                    if (!ctrMeseVuoto(_liquidazioneiva))
                                    {
                                        _liquidazioneiva.IdStudio = _idstudioimpegno;
                                        _liquidazioneiva.ImpegnoTrasmettere = _impegnotrasmettere;
                                        _liquidazioneiva.DataImpegno = _dataimpegno;
                                        LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(_liquidazioneiva);
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // All collected entries go to the IvaPeriodicaImpegno.rdlc report, shown modally; with
            // no entries the list passed is empty.
            Main.ElsatixRepo _drVM = new Main.ElsatixRepo("IvaPeriodica", _listaimpegno, "IvaPeriodicaImpegno.rdlc");
            _drVM.ShowDialog();
        }
    
    
        /// <summary>
        /// Clears NumeroInvio and DataInvio on every month record of the quarter for each company
        /// in the range that has data for the year, with no confirmation. The next
        /// FileLiquidazioneIva run for those months then draws a new send number.
        /// </summary>
        public void Sblocco()
        {
            int meseinizio = 0;
            int mesefine = 0;
            Calcolomesi(ref meseinizio, ref mesefine);

            foreach (Aziende azienda in ListaAziende.Where(x => x.Codice >= AziendaIniziale.Codice && x.Codice <= AziendaFinale.Codice).OrderBy(o => o.Codice))
            {
                AziendaCorrente = ListaAziende.First(x => x.Id == azienda.Id);
                Libreria.InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
                ListaAttivita = provider.CaricaAttivita();
                AttivitaCorrente = ListaAttivita.OrderBy(o => o.Codice).First();
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).Count() > 0) // ci sono dati
                {
                    AttivitaDatiAnnuali = AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == StampaEsercizio).FirstOrDefault();
                    CaricaLiquidazioni();

                    for (int i = meseinizio; i <= mesefine; i++)
                    {
                        Liquidazioneiva _liquidazioneiva = ListaLiquidazioniIva.Where(x => x.Mese == i).FirstOrDefault();
                        if (_liquidazioneiva != null)
                        {
                            _liquidazioneiva.NumeroInvio = null;
                            _liquidazioneiva.DataInvio = null;
                            LibreriaContabilita.LiquidazioneIva.AggiornaLiquidazioneIva(_liquidazioneiva);
                        }
                    }
                }
            }
            MessageBox.Show("Sblocco terminato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}
