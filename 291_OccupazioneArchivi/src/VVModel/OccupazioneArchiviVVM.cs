/*
 * Drives the print screen. The constructor seeds month and year from InfoGlobali, loads companies
 * and office entries, builds three fixed print types, and wires the Stampa and Esci commands.
 * Bound controls set MeseStampa, AnnoStampa, AziendaCorrente, TipoStampa and StudioFiltro.
 * StampaCommand then calls StampaDati, which loads rows from the provider into Dati and opens an
 * ElsatixRepo with a layout and parameters chosen by TipoStampa.Id.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Controlli.Command;
using Libreria.GestioneTabelle;
using Main;
using OccupazioneArchivi.DataAccess;
using OccupazioneArchivi.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace OccupazioneArchivi.VVModel
{
    public class OccupazioneArchiviVVM : ZENRELORModel
    {
        /// <summary>
        /// Both commands use a can-execute predicate that always returns true, so they are never
        /// disabled.
        /// </summary>
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        private int mesestampa;
        public int MeseStampa
        {
            get { return mesestampa; }
            set
            {
                mesestampa = value;
                OnPropertyChanged("MeseStampa");
            }
        }
        private int annostampa;
        public int AnnoStampa
        {
            get { return annostampa; }
            set
            {
                annostampa = value;
                OnPropertyChanged("AnnoStampa");
            }
        }
        public ObservableCollection<Aziende> ListaAziende { get; set; }
        private Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }
        public ObservableCollection<Tabelle> TipiStampa { get; set; }
        private Tabelle tipostampa;
        public Tabelle TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }
        private ObservableCollection<OccupazioneArchivi.Model.OccupazioneArchivi> dati;
        public ObservableCollection<OccupazioneArchivi.Model.OccupazioneArchivi> Dati
        {
            get { return dati; }
            set
            {
                dati = value;
                OnPropertyChanged("Dati");
            }
        }
        private ObservableCollection<OccupazioneArchivi.Model.Studio> listastudi;
        public ObservableCollection<OccupazioneArchivi.Model.Studio> ListaStudi
        {
            get { return listastudi; }
            set
            {
                listastudi = value;
                OnPropertyChanged("ListaStudi");
            }
        }
        private OccupazioneArchivi.Model.Studio studiofiltro;
        public OccupazioneArchivi.Model.Studio StudioFiltro
        {
            get { return studiofiltro; }
            set
            {
                studiofiltro = value;
                OnPropertyChanged("StudioFiltro");
            }
        }

        OccupazioneArchiviProvider provider;

        public OccupazioneArchiviVVM(OccupazioneArchiviProvider provider)
        {
            this.provider = provider;

            MeseStampa = InfoGlobali.MeseCorrente;
            AnnoStampa = InfoGlobali.AnnoCorrente;

            ListaAziende = RicercaAziendaProvider.GetAziende();
            // No company is chosen at start, and this null is passed unchanged to GetDatiStampa.
            AziendaCorrente = null;

            // StampaDati branches on the Ids 0, 1 and 2 set here, so changing an Id changes which
            // layout and parameters a print uses.
            TipiStampa = new ObservableCollection<Tabelle>();
            TipiStampa.Add(new Tabelle() { Id = 0, Descrizione = "Cedolini del mese" });
            TipiStampa.Add(new Tabelle() { Id = 1, Descrizione = "Cedolini dell'anno" });
            TipiStampa.Add(new Tabelle() { Id = 2, Descrizione = "Cedolini dell'anno con totali mese" });

            StampaCommand = new DelegateCommand(o => StampaDati(), o => true);
            // Selects Id 0 by default, so a print right after opening uses OccupazioneArchivi.rdlc
            // with the month parameters.
            TipoStampa = TipiStampa.First();
            EsciCommand = new DelegateCommand(o => InfoGlobali.ChiudiPagina("OccupazioneArchivi"), o => true);

            ListaStudi = provider.GetStudio();
            // GetStudio must return at least one entry; an empty list makes this index throw
            // ArgumentOutOfRangeException while the view model is being built.
            StudioFiltro = ListaStudi[0];
        }

        public void StampaDati()
        {
            // StudioFiltro.Id is read without a check, so StudioFiltro must be non-null here. The
            // new collection replaces Dati and notifies bindings before the report is created.
            Dati = provider.GetDatiStampa(AziendaCorrente, TipoStampa, MeseStampa, AnnoStampa, StudioFiltro.Id);

            List<ParametriReport> par = new List<ParametriReport>();
            ElsatixRepo repo;
            // Id 2 uses the totals layout with a single Anno parameter that holds only the year
            // number as text.
            if (TipoStampa.Id == 2)
            {
                par.Add(new ParametriReport() { Nome = "Anno", Valore = AnnoStampa.ToString() });

                repo = new ElsatixRepo("OccupazioneArchivi", Dati, "OccupazioneArchiviTotali.rdlc", par);
                repo.ShowDialog();
            }
            else
            {
                // Ids 0 and 1 share OccupazioneArchivi.rdlc and differ only in their Tipo and Anno
                // values. Any Id other than 0 or 2 takes the year branch.
                if (TipoStampa.Id == 0)
                {
                    par.Add(new ParametriReport() { Nome = "Tipo", Valore = "del mese" });
                    // Joins the month name from InfoGlobali.DescrizioneMese and the year with a
                    // single space.
                    par.Add(new ParametriReport() { Nome = "Anno", Valore = InfoGlobali.DescrizioneMese(MeseStampa) + " " + AnnoStampa.ToString() });
                }
                else
                {
                    par.Add(new ParametriReport() { Nome = "Tipo", Valore = "dell'anno" });
                    par.Add(new ParametriReport() { Nome = "Anno", Valore = "Anno " + AnnoStampa.ToString() });
                }
                repo = new ElsatixRepo("OccupazioneArchivi", Dati, "OccupazioneArchivi.rdlc", par);
                repo.ShowDialog();
            }
        }
    }
}
