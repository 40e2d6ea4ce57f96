/*
 * Backs the page that prints the StampaMalattie records: it holds the selected company, month and
 * year, starting from InfoGlobali, and three commands for the view to bind. The print command
 * loads records for those filters from the provider and shows them in an ElsatixXPS dialog laid
 * out with UCStampaMalattie. The list command loads GetMalattieAlMese results and hands them, with
 * two header parameters, to ElsatixRepo for ElencoMalattie.rdlc. The close command asks
 * InfoGlobali to close the page by name.
 */
namespace StampaMalattie.VVModel
{
    using GestioneAnagrafica.DataAccess;
    using Model;
    using System.Windows.Controls;
    using System.Collections.ObjectModel;
    using System.Linq;
    using Libreria;
    using GestioneAnagrafica.Model;
    using System.Windows;
    using Main;
    using System.Printing;
    using System.Collections.Generic;
    using System.Diagnostics.Eventing.Reader;
    using DataAccess;
    using Controlli.Command;

    public class StampaMalattieVVM : Libreria.ZENRELORModel
    {
        private int mesecorrente;

        private int annocorrente;

        public int MeseCorrente
        {
            get
            {
                return mesecorrente;
            }
            set
            {
                mesecorrente = value;
                this.OnPropertyChanged("MeseCorrente");
            }
        }

        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                this.OnPropertyChanged("AnnoCorrente");
            }
        }

        /// <summary>
        /// Filled once in the constructor and not reloaded anywhere here.
        /// </summary>
        public ObservableCollection<Aziende> ListaAziende { get; set; }

        private Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get
            {
                return aziendacorrente;
            }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }

        /// <summary>
        /// Supplied by the caller and used by both print methods to load records.
        /// </summary>
        private SampaMalattieProvider provider;


        /// <summary>
        /// Comando per la stampa
        /// </summary>
        public DelegateCommand? StampaCommand { get; private set; }

        /// <summary>
        /// Comando per la stampa dell'elenco
        /// </summary>
        public DelegateCommand? ElencoCommand { get; private set; }

        /// <summary>
        /// Comando per la chiusura pagina
        /// </summary>
        public DelegateCommand? ChiudiMalattieCommand { get; private set; }

        /// <summary>
        /// The company list must be loaded before the First lookup; First throws
        /// InvalidOperationException if no company matches InfoGlobali.IdAziendaCorrente, so
        /// construction fails. Each command's can-execute predicate returns true, so this view
        /// model never disables them.
        /// </summary>
        public StampaMalattieVVM(SampaMalattieProvider provider) 
        {
            this.provider = provider;
            ListaAziende = RicercaAziendaProvider.GetAziende();
            AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
            MeseCorrente = InfoGlobali.MeseCorrente;
            AnnoCorrente = InfoGlobali.AnnoCorrente;
            StampaCommand = new DelegateCommand((o) => StampaMalattie(), (o) => true);
            ElencoCommand = new DelegateCommand((o) => StampaElencoMalattie(), (o) => true);
            ChiudiMalattieCommand = new DelegateCommand((o) => InfoGlobali.ChiudiPagina("StampaMalattie"), (o) => true);
        }

        /// <summary>
        /// Esegue la stampa delle malattie
        /// </summary>
        private void StampaMalattie()
        {
            // Reads the filters when the command runs, so the latest company, year and month
            // selections are used.
            ObservableCollection<Model.StampaMalattie> l = provider.GetMalattie(AziendaCorrente, AnnoCorrente, MeseCorrente);
            if (l.Count == 0)
                MessageBox.Show("Nessun evento per i filtri indicati!");
            else
            {
                // A new UCStampaMalattie is created for each print, and ShowDialog blocks until
                // the dialog closes.
                ElsatixXPS x = new ElsatixXPS(l, new UCStampaMalattie());
                x.ShowDialog();
            }
        }

        /// <summary>
        /// Esegue la stampa dell'elenco delle malattie
        /// </summary>
        private void StampaElencoMalattie()
        {
            // Unlike the print command, the list command checks for a missing company first and
            // stops with a message.
            if (AziendaCorrente == null)
            {
                MessageBox.Show("Impostare l'azienda!");
                return;

            }

            ObservableCollection<Model.StampaMalattie> l = provider.GetMalattieAlMese(AziendaCorrente, AnnoCorrente, MeseCorrente);
            if (l.Count == 0)
                MessageBox.Show("Nessun evento per i filtri indicati!");
            else
            {
                // Two named parameters, Intestazione1 and Intestazione2, carry the header text:
                // one built from the month description and year, one from the company's
                // RagionprineVane.
                List<ParametriReport> list = new List<ParametriReport>();

                ParametriReport p1 = new ParametriReport();
                p1.Nome = "Intestazione1";
                p1.Valore = "Elenco malattie al mese di " + InfoGlobali.DescrizioneMese(MeseCorrente) + " " + AnnoCorrente.ToString();
                list.Add(p1);
                ParametriReport p2 = new ParametriReport();
                p2.Nome = "Intestazione2";
                p2.Valore = "Azienda " + AziendaCorrente.RagionprineVane;
                list.Add(p2);
                // The report file name and the parameter list go to ElsatixRepo together with the
                // records; ShowDialog blocks until the report window closes.
                Main.ElsatixRepo d = new Main.ElsatixRepo(l, "ElencoMalattie.rdlc", list);
                d.ShowDialog();
            }
        }
    }
}
