/*
 * Drives the report page. The constructor reads the current month and year, loads the company
 * list, and builds one filter object dated to that month with all switches on. The close and print
 * commands are always executable. Printing runs on a new STA thread. That thread copies the period
 * and company into the filter and asks the provider for rows, then opens the report dialog only
 * when rows come back.
 */
using GPDifferenzeTimbrature.DataAccess;
using GPDifferenzeTimbrature.Model;
using Controlli.Command;
using Libreria;
using GestioneAnagrafica;
using System.Collections.ObjectModel;
using System;
using System.Linq;
using System.Threading;
using Main;
using System.Collections.Generic;

namespace GPDifferenzeTimbrature.VVModel
{
    public class GPDifferenzeTimbratureVVM : ZENRELORModel
    {
        private GPDifferenzeTimbratureProvider provider;
        private int mesecorrente;
        private int annocorrente;
        private Aziende aziendacorrente;
        private ObservableCollection<Aziende> laziende;
        private Model.GPDifferenzeTimbrature gpdifferenzetimbraturecorrente;
        private bool btnisenabled;

        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }

        public int MeseCorrente
        {
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
            get { return mesecorrente; }

        }
        public int AnnoCorrente
        {
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
            get { return annocorrente; }

        }
        public Aziende AziendaCorrente
        {
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
                // Needs GPDifferenzeTimbratureCorrente to be non-null; the constructor never sets
                // this property, so the filter always exists before the first assignment.
                this.GPDifferenzeTimbratureCorrente.Azienda = value;
            }
            get { return aziendacorrente; }
        }
        public ObservableCollection<Aziende> LAziende
        {
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
            get { return laziende; }
        }
        public Model.GPDifferenzeTimbrature GPDifferenzeTimbratureCorrente
        {
            set
            {
                gpdifferenzetimbraturecorrente = value;
                OnPropertyChanged("GPDifferenzeTimbratureCorrente");
            }
            get { return gpdifferenzetimbraturecorrente; }
        }
        public bool btnIsEnabled
        {
            set
            {
                btnisenabled = value;
                OnPropertyChanged("btnIsEnabled");
            }
            get
            {
                return btnisenabled;
            }
        }
        public GPDifferenzeTimbratureVVM(GPDifferenzeTimbratureProvider provider)
        {
            this.provider = provider;

            int iMeseCorrente, iAnnoCorrente;
            // Supplies the month and year that every default below is based on.
            InfoGlobali.MeseAnnoCorrente(out iMeseCorrente, out iAnnoCorrente, true);
            MeseCorrente = iMeseCorrente;
            AnnoCorrente = iAnnoCorrente;

            LAziende = this.provider.CaricaAziende();

            GPDifferenzeTimbratureCorrente = new Model.GPDifferenzeTimbrature();
            GPDifferenzeTimbratureCorrente.DallaData = new DateTime(AnnoCorrente, MeseCorrente, 1);
            // Adding one month and then subtracting one day gives the month's last day; for month
            // 2 of a leap year the range runs from day 1 to day 29.
            GPDifferenzeTimbratureCorrente.AllaData = GPDifferenzeTimbratureCorrente.DallaData.AddMonths(1).AddDays(-1);
            GPDifferenzeTimbratureCorrente.swOrdineDipendenti = true;
            GPDifferenzeTimbratureCorrente.swDifetto = true;
            GPDifferenzeTimbratureCorrente.swEccesso = true;

            this.ChiudiCommand = new DelegateCommand(o => this.ChiudiPage(), o => true);
            this.StampaCommand = new DelegateCommand(o => this.Stampa(), o => true);

            btnIsEnabled = true;

        }

        /// <summary>
        /// Opens the company search dialog and returns with no change if it is cancelled (null).
        /// </summary>
        public void RicercaAziende()
        {
            WPFRicercaAzienda ricerca = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende az = ricerca.ShowDialog();

            if (az == null)
                return;

            // Only the global state is written here, narrowed to short, the type CaricaAzienda
            // takes; this view model's AziendaCorrente is not assigned by this method.
            Libreria.InfoGlobali.IdAziendaCorrente = (short)az.Id;
            Libreria.InfoGlobali.AziendaCorrente = az.RagionprineVane;
        }

        public void CaricaAzienda(short idAzienda)
        {
            // FirstOrDefault gives null when the id is not in LAziende, which leaves no current
            // company and makes Page1 close the page.
            this.AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }

        /// <summary>
        /// Runs the work off the calling thread; STA is required because the report dialog is a WPF
        /// window opened on this thread.
        /// </summary>
        private void Stampa()
        {
            Thread nThread = new Thread(new ThreadStart(delegate()
            {
                CaricaStampaGPDifferenzeTimbrature();

            }));

            nThread.SetApartmentState(ApartmentState.STA);
            nThread.Start();
        }

        private void CaricaStampaGPDifferenzeTimbrature()
        {
           
            // Disabled only while the provider call runs and re-enabled before the report is
            // shown.
            btnIsEnabled = false;
          
            // The provider receives only the filter object, so the period and company must be
            // copied into it first.
            GPDifferenzeTimbratureCorrente.AnnoCorrente = this.AnnoCorrente;
            GPDifferenzeTimbratureCorrente.MeseCorrente = this.MeseCorrente;
            GPDifferenzeTimbratureCorrente.Azienda = this.AziendaCorrente;
            var itemsSource = this.provider.CaricaDatiStampa(this.GPDifferenzeTimbratureCorrente);

            btnIsEnabled = true;

            // With no rows, nothing is shown and no message is given.
            if (itemsSource.Count() == 0)
                return;

           List<ParametriReport> param = new List<ParametriReport>();

           ParametriReport par1 = new ParametriReport();
           par1.Nome = "Intestazione";
           par1.Valore = "Differenze timbrature";
           param.Add(par1);

          // Pairs the rows with the report definition file and the heading parameter, then blocks
          // this worker thread until the dialog closes.
          var report = new ElsatixRepo("GPDifferenzeTimbrature", itemsSource, "DifferenzeTimbrature.rdlc", param);
          report.ShowDialog();
        }

        private void ChiudiPage()
        {
            // Uses the same page name as Page1 uses to close itself.
            InfoGlobali.ChiudiPagina("GPDifferenzeTimbrature");
        }
    }
}
