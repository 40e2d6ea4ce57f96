/*
 * Holds the chosen company and the start and end month and year, which default to the global
 * current company and month. The print command is enabled only for a valid range. When run, it
 * fetches the summary rows from the provider, stores them in DatiIstat and opens the report with
 * those rows and three text parameters. The exit command closes the page through the global
 * helper.
 */
using Controlli.Command;
using DatiIstat.DataAccess;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Main;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace DatiIstat.VVModel
{
    using GestioneAnagrafica.Model;
    using System.Collections.Generic;
    using System.Collections.ObjectModel;
    using System.Linq;

    public class DatiIstatVVM: ZENRELORModel
    {
        ObservableCollection<DatiIstat.Model.DatiIstat> datiistat;
        Aziende aziendacorrente;
        int meseinizio, annoinizio;
        int mesefine, annofine;
        DatiIstatProvider provider;
    
        public DelegateCommand StampaDatiIstatCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }

        public ObservableCollection<DatiIstat.Model.DatiIstat> DatiIstat
        {
            get { return datiistat; }
            set { datiistat = value;  OnPropertyChanged("DatiIstat"); }
        }
        public ObservableCollection<Aziende> ListaAziende { get; set; }
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); ; }
        }
        public int MeseInizio
        {
            get { return meseinizio; }
            set { meseinizio = value; OnPropertyChanged("MeseInizio"); }
        }
        public int AnnoInizio
        {
            get { return annoinizio; }
            set { annoinizio = value; OnPropertyChanged("AnnoInizio"); }
        }
        public int MeseFine
        {
            get { return mesefine; }
            set { mesefine = value; OnPropertyChanged("MeseFine"); }
        }
        public int AnnoFine
        {
            get { return annofine; }
            set { annofine = value; OnPropertyChanged("AnnoFine");  }
        }
        /// <summary>
        /// Encodes the period as yyyymm, for example 2024 and 3 give 202403, which is the form the
        /// provider compares against each slip's month.
        /// </summary>
        public int PeriodoInizio
        {
            get { return AnnoInizio * 100 + MeseInizio; }
        }
        public int PeriodoFine
        {
            get { return AnnoFine * 100 + MeseFine; }
        }


        public DatiIstatVVM(DatiIstatProvider provider)
        {
            this.provider = provider;

            ListaAziende = RicercaAziendaProvider.GetAziende();

            // First throws if no company in the list has the global current id.
            AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);

            MeseInizio = InfoGlobali.MeseCorrente;
            AnnoInizio = InfoGlobali.AnnoCorrente;

            MeseFine = InfoGlobali.MeseCorrente;
            AnnoFine = InfoGlobali.AnnoCorrente;

            // The second delegate is the can-execute check, so the print command stays disabled
            // while AbilitaStampaDati returns false.
            StampaDatiIstatCommand = new DelegateCommand(o => StampaDati(), o => AbilitaStampaDati());
            EsciCommand = new DelegateCommand(o => InfoGlobali.ChiudiPagina("DatiIstat"), o => true);
        }

        public void StampaDati()
        {
            // The data is fetched again on every print, and the setter notifies the bound views of
            // the new collection.
            DatiIstat = provider.GetDatiIstat(AziendaCorrente.Id, PeriodoInizio, PeriodoFine);

            List<ParametriReport> parametri = new List<ParametriReport>();

            parametri.Add(new ParametriReport { Nome = "Azienda", Valore = AziendaCorrente.RagionprineVane });
            // Months are not zero-padded, so March 2024 is shown as "3/2024".
            parametri.Add(new ParametriReport { Nome = "PeriodoInizio", Valore = MeseInizio.ToString() + "/" + AnnoInizio.ToString() });
            parametri.Add(new ParametriReport { Nome = "PeriodoFine", Valore = MeseFine.ToString() + "/" + AnnoFine.ToString() });

            // The report is given the collection just loaded, under the name "DatiIstat".
            ElsatixRepo repo = new ElsatixRepo("DatiIstat", DatiIstat, "DatiIstat.rdlc",  parametri);
            repo.ShowDialog();
        }

        public bool AbilitaStampaDati()
        {
            // Example: a start of 12/2023 (202312) and an end of 1/2024 (202401) enable printing.
            // With the two swapped, printing is disabled.
            return AziendaCorrente != null && PeriodoFine >= PeriodoInizio;  
        }
    }

    
}
