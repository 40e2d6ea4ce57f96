/*
 * Drives the ULA print screen: it keeps the filters, loads companies, activities and cost centres,
 * and on StampaCommand builds the rows and parameters for a report. The constructor sets the
 * provider first, because assigning AziendaCorrente already calls it. StampaDati chooses its path
 * from TipoStampa.Id: 0 prints one month per employee, 3 prints the year by qualification and
 * level, and any other id prints twelve monthly total rows. Each report opens modally through
 * ElsatixRepo.
 */
using Controlli.Command;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.Controlli;
using System.Windows;
using CalcoloULA.DataAccess;
using CalcoloULA.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Main;
using Libreria.GestioneTabelle;

namespace CalcoloULA.VVModel
{
    public class CalcoloULAVVM : ZENRELORModel
    {
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        /// <summary>
        /// The twelve-month path wraps the month only once, so it expects MeseStampa between 1 and
        /// 12.
        /// </summary>
        int mesestampa;
        public int MeseStampa{get {return mesestampa;}set{mesestampa=value;OnPropertyChanged("MeseStampa");}}

        int annostampa;
        public int AnnoStampa { get { return annostampa; } set { annostampa = value; OnPropertyChanged("AnnoStampa"); } }

        public ObservableCollection<Aziende> ListaAziende { get; set; }

        Aziende aziendacorrente;
        /// <summary>
        /// Changing company reloads bridator activities; a null company keeps the previous activity
        /// list.
        /// </summary>
        public Aziende AziendaCorrente { get { return aziendacorrente; } set { 
                aziendacorrente = value;
                if(aziendacorrente!=null)
                    ListaAttivita = provider.CaricaAttivita(aziendacorrente);
                OnPropertyChanged("AziendaCorrente"); } }

        /// <summary>
        /// A null activity is passed to the provider as is, and the reports then show it as
        /// "TUTTE".
        /// </summary>
        Attivita attivitacorrente;
        public Attivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        ObservableCollection<Attivita> listaattivita;
        public ObservableCollection<Attivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        /// <summary>
        /// Only the monthly queries receive the cost centre; the level report (Id 3) does not use
        /// it.
        /// </summary>
        Tabelle centrocostocorrente;
        public Tabelle CentroCostoCorrente { get { return centrocostocorrente; } set { centrocostocorrente = value; OnPropertyChanged("CentroCostoCorrente"); } }

        ObservableCollection<Tabelle> listacentricosto;
        public ObservableCollection<Tabelle> ListaCentriCosto
        {
            get
            {
                return listacentricosto;
            }
            set
            {
                listacentricosto = value;
                OnPropertyChanged("ListaCentriCosto");
            }
        }

        public ObservableCollection<Tabelle> TipiStampa { get; set; }

        Tabelle tipostampa;
        public Tabelle TipoStampa { get { return tipostampa; } set { tipostampa = value; OnPropertyChanged("TipoStampa"); } }

        /// <summary>
        /// The twelve-month path overwrites this for each month, so after printing it holds the
        /// last month's rows.
        /// </summary>
        ObservableCollection<Model.CalcoloULA> dati;
        public ObservableCollection<Model.CalcoloULA> Dati
        {
            get
            {
                return dati;
            }
            set
            {
                dati = value;
                OnPropertyChanged("Dati");
            }
        }

        CalcoloULAProvider provider;


        bool swescluditd;
        public bool swEscludiTD { get { return swescluditd; } set { swescluditd = value; OnPropertyChanged("swEscludiTD"); } }

        /// <summary>
        /// This switch starts true, while the other two start false.
        /// </summary>
        bool swescludisost = true;
        public bool swEscludiSOST { get { return swescludisost; } set { swescludisost = value; OnPropertyChanged("swEscludiSOST"); } }

        bool swincludiapprendisti;
        public bool swIncludiApprendisti { get { return swincludiapprendisti; } set { swincludiapprendisti = value; OnPropertyChanged("swIncludiApprendisti"); } }

        public CalcoloULAVVM(CalcoloULAProvider provider)
        {
            this.provider = provider;
            MeseStampa = InfoGlobali.MeseCorrente;
            AnnoStampa = InfoGlobali.AnnoCorrente;
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // FirstOrDefault gives null when no company has the global id, so no activities load
            // and ListaAttivita stays null.
            AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
            ListaCentriCosto = this.provider.CaricaCentriCosto();
            // StampaDati branches on these ids; 1 and 2 share the twelve-month path.
            TipiStampa = new ObservableCollection<Tabelle>();
            TipiStampa.Add(new Tabelle { Id = 0, Descrizione = "Mensile" });
            TipiStampa.Add(new Tabelle { Id = 1, Descrizione = "Annuale" });
            TipiStampa.Add(new Tabelle { Id = 2, Descrizione = "Annuale dal mese" });
            TipiStampa.Add(new Tabelle { Id = 3, Descrizione = "Annuale per qual./livello" });
            // The command can always run; the check for a missing company is inside StampaDati.
            StampaCommand = new DelegateCommand(o => StampaDati(), o => true);
            // Starting on the first entry gives StampaDati Id 0 (monthly) by default.
            TipoStampa = TipiStampa.First();
            EsciCommand = new DelegateCommand(o => InfoGlobali.ChiudiPagina("CalcoloULA"), o => true);
        }

        public void StampaDati()
        {
            // Without a company nothing is printed; every report header needs bridator code and name.
            if (AziendaCorrente == null)
                return;
            if(TipoStampa.Id == 0)
            {
                Dati = provider.GetDatiMensili(AziendaCorrente, AttivitaCorrente, CentroCostoCorrente, MeseStampa, AnnoStampa, swEscludiTD,swIncludiApprendisti,swEscludiSOST);
                List<ParametriReport> parms = new List<ParametriReport>();
                parms.Add(new ParametriReport { Nome = "Periodo", Valore = InfoGlobali.DescrizioneMese(MeseStampa) + " " + AnnoStampa.ToString("0000") });
                // With the "####.00" format, 0.5 prints as ".50" and 1234.5 as "1234.50", because
                // '#' drops leading zeros.
                parms.Add(new ParametriReport { Nome = "TotaleDonne", Valore = Dati.Where(x => x.swDonna).Sum(x => x.ValoreULA).ToString("####.00")});
                parms.Add(new ParametriReport { Nome = "TotaleMinori29", Valore = Dati.Where(x => x.swMinore29Anni).Sum(x => x.ValoreULA).ToString("####.00") });
                // With the "####" format, a code of 0 prints as an empty string.
                parms.Add(new ParametriReport { Nome = "Azienda", Valore = AziendaCorrente.Codice.ToString("####") + " " + AziendaCorrente.RagionprineVane });
                parms.Add(new ParametriReport { Nome = "Attivita", Valore = AttivitaCorrente == null ? "TUTTE" : AttivitaCorrente.Codice.ToString("##") + " " + AttivitaCorrente.Descrizione });
                ElsatixRepo rep = new ElsatixRepo("CalcoloULA", Dati, "CalcoloULA.rdlc", parms);
                rep.ShowDialog();
            }
            else if(TipoStampa.Id == 3)
            {
                // This path uses only the year; MeseStampa and the cost centre play no part. The
                // local dati hides the field, so Dati is left unchanged.
                ObservableCollection<CalcoloULALivello> dati = provider.GetDatiLivello(AziendaCorrente, AttivitaCorrente, AnnoStampa, swEscludiTD, swIncludiApprendisti, swEscludiSOST);
                List<ParametriReport> parms = new List<ParametriReport>();
                parms.Add(new ParametriReport { Nome = "Periodo", Valore = AnnoStampa.ToString("0000") });
                parms.Add(new ParametriReport { Nome = "Azienda", Valore = AziendaCorrente.Codice.ToString("####") + " " + AziendaCorrente.RagionprineVane });
                parms.Add(new ParametriReport { Nome = "Attivita", Valore = AttivitaCorrente == null ? "TUTTE" : AttivitaCorrente.Codice.ToString("##") + " " + AttivitaCorrente.Descrizione });
                ElsatixRepo rep = new ElsatixRepo("CalcoloULA", dati, "CalcoloULALivello.rdlc", parms);
                rep.ShowDialog();
            }
            else
            {
                // Ids 1 and 2, and any id other than 0 and 3, build one total row per month for
                // twelve months.
                ObservableCollection<Model.CalcoloULA> totali = new ObservableCollection<Model.CalcoloULA>();
                for(int k=1; k<= 12; k++)
                {
                    // For Id 2 with MeseStampa 10, k=1..3 give months 10 to 12 of AnnoStampa, and
                    // k=4 gives 13, which wraps to month 1 of the next year. Id 1 always uses
                    // months 1 to 12 of AnnoStampa.
                    int mese = MeseStampa + k-1;
                    if (TipoStampa.Id == 1)
                        mese = k;
                    int anno = AnnoStampa;
                    if (mese > 12)
                    {
                        mese -= 12;
                        anno++;
                    }
                    // This makes one provider query per month, twelve in all, each replacing Dati.
                    Dati = provider.GetDatiMensili(AziendaCorrente, AttivitaCorrente, CentroCostoCorrente, mese, anno, swEscludiTD, swIncludiApprendisti, swEscludiSOST);
                    Model.CalcoloULA riga = new Model.CalcoloULA();
                    riga.NomeDipendente = InfoGlobali.DescrizioneMese(mese);
                    // Only Id 2 can cross into the next year, so only its labels carry the year.
                    if(TipoStampa.Id==2)
                        riga.NomeDipendente = riga.NomeDipendente + " " + anno.ToString("0000");
                    // A month with no rows sums to 0, so every month still gets a row.
                    riga.ValoreULA = Dati.Sum(x => x.ValoreULA);
                    riga.ValoreULATI = Dati.Sum(x =>x.ValoreULATI);
                    riga.ValoreULATD = Dati.Sum(x => x.ValoreULATD);
                    riga.ValoreDonne = Dati.Where(x => x.swDonna).Sum(x => x.ValoreULA);
                    riga.ValoreMinori29 = Dati.Where(x => x.swMinore29Anni).Sum(x => x.ValoreULA);
                    totali.Add(riga);
                }
                List<ParametriReport> parms = new List<ParametriReport>();
                // The header year is AnnoStampa even when the months run into the next year.
                parms.Add(new ParametriReport { Nome = "Anno", Valore = AnnoStampa.ToString("0000")});
                parms.Add(new ParametriReport { Nome = "Azienda", Valore = AziendaCorrente.Codice.ToString("####") + " " + AziendaCorrente.RagionprineVane });
                parms.Add(new ParametriReport { Nome = "Attivita", Valore = AttivitaCorrente == null ? "TUTTE" : AttivitaCorrente.Codice.ToString("##") + " " + AttivitaCorrente.Descrizione });
                // The total rows reuse Model.CalcoloULA, with NomeDipendente holding the month
                // label.
                ElsatixRepo rep = new ElsatixRepo("CalcoloULA", totali, "CalcoloULATotali.rdlc", parms);
                rep.ShowDialog();
            }
        }
    }
}
