/*
 * Drives the card-printing screen: it loads companies, cost centres and the current period at
 * construction, then cascades selections so choosing a company loads its activities and choosing
 * an activity reloads the employee list. Each selection is mirrored onto
 * GPStampaCartellinoCorrente, the request object the provider receives. Printing copies the period
 * and selections onto that object, asks the provider for tampone card rows and, when any exist,
 * opens the Cartellino.rdlc report in a modal dialog. The hosting page picks the company after
 * construction through RicercaAziende or CaricaAzienda.
 */
using Controlli.Command;
using GPStampaCartellino.DataAccess;
using GPStampaCartellino.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace GPStampaCartellino.VVModel
{
    public class GPStampaCartellinoVVM : ZENRELORModel
    {
        #region Variabili

        /// <summary>
        /// Single data source for every load, supplied by the page and kept for the model's
        /// lifetime.
        /// </summary>
        GPStampaCartellinoProvider provider;

        #endregion

        #region Proprieta

        #region Comandi

        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        #endregion

        public int MeseCorrente
        {
            get => mesecorrente; set
            {
                mesecorrente = value; OnPropertyChanged(nameof(MeseCorrente));
            }
        }

        public int AnnoCorrente
        {
            get => annocorrente; set
            {
                annocorrente = value; OnPropertyChanged(nameof(AnnoCorrente));
            }
        }

        public Aziende AziendaCorrente
        {
            get => aziendacorrente; set
            {
                // Keeping the old value lets the activity list reload only on a change to a
                // non-null company; assigning null or the same instance leaves LAttivita as it
                // was.
                Aziende old = aziendacorrente;
                aziendacorrente = value;

                if (aziendacorrente != old && aziendacorrente != null)
                    LAttivita = provider.CaricaAttivita(aziendacorrente.Id);

                aziendacorrente = value;

                OnPropertyChanged(nameof(AziendaCorrente));
                // Writes through to the request object, which therefore has to exist before any
                // company is assigned; the constructor creates it first.
                GPStampaCartellinoCorrente.Azienda = value;
            }
        }

        public ObservableCollection<Aziende> LAziende
        {
            get => laziende; set
            {
                laziende = value; OnPropertyChanged(nameof(LAziende));
            }
        }

        public AziendeAttivita AttivitaCorrente
        {
            get => attivitacorrente; set
            {
                AziendeAttivita old = attivitacorrente;
                attivitacorrente = value;

                // Only a new non-null activity updates the request and reloads employees; clearing
                // the selection keeps the previous employee list.
                if (attivitacorrente != old && attivitacorrente != null)
                {
                    GPStampaCartellinoCorrente.AziendeAttivita = value;
                    ListaDipendenti = provider.CaricaDipendentiLista(GPStampaCartellinoCorrente);
                }

                OnPropertyChanged(nameof(AttivitaCorrente));
            }
        }

        public ObservableCollection<AziendeAttivita> LAttivita
        {
            get => lattivita; set
            {
                lattivita = value; OnPropertyChanged(nameof(LAttivita));
            }
        }

        public GPStampaCartellino.Model.GPStampaCartellino GPStampaCartellinoCorrente
        {
            get => gpstampacertellinocorrente; set
            {
                gpstampacertellinocorrente = value; OnPropertyChanged(nameof(GPStampaCartellinoCorrente));
            }
        }

        public ObservableCollection<Tabelle> ListaCentriCosto
        {
            get => listacentricosto; set
            {
                listacentricosto = value; OnPropertyChanged(nameof(ListaCentriCosto));
            }
        }
        public bool btnIsEnabled
        {
            get => btnisenabled;
            set
            {
                btnisenabled = value;
                OnPropertyChanged(nameof(btnIsEnabled));
            }
        }

        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get => listadipendenti; set
            {
                listadipendenti = value; OnPropertyChanged(nameof(ListaDipendenti));
            }
        }
        #endregion

        #region Costruttori

        public GPStampaCartellinoVVM(GPStampaCartellinoProvider provider)
        {
            this.provider = provider;

            // The period comes back through out parameters and is stored before anything else, so
            // later loads see it.
            InfoGlobali.MeseAnnoCorrente(out int meseCorrente, out int annoCorrente, true);
            MeseCorrente = meseCorrente;
            AnnoCorrente = annoCorrente;

            LAziende = this.provider.CaricaAziende();

            // Created before any selection can be made, because the AziendaCorrente and
            // AttivitaCorrente setters write into it.
            GPStampaCartellinoCorrente = new Model.GPStampaCartellino();
            GPStampaCartellinoCorrente.Azienda = AziendaCorrente;

            // Both commands are always executable; the print button is throttled through
            // btnIsEnabled instead.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            StampaCommand = new DelegateCommand(o => Stampa(), o => true);
            ListaCentriCosto = this.provider.CaricaCentriCosto();
            btnIsEnabled = true;
        }
        #endregion

        #region Metodi

        private void Stampa()
        {
            CaricaStampaGPStampaCartellinoCorrente();
        }

        private void CaricaStampaGPStampaCartellinoCorrente()
        {
            // Disabled while the provider query runs and re-enabled on both the empty and the
            // non-empty path, before the report opens.
            btnIsEnabled = false;

            // The request is refreshed from the current selections right before loading, so the
            // period and selections as they stand now are what the provider sees.
            GPStampaCartellinoCorrente.AnnoCorrente = AnnoCorrente;
            GPStampaCartellinoCorrente.MeseCorrente = MeseCorrente;
            GPStampaCartellinoCorrente.Azienda = AziendaCorrente;
            GPStampaCartellinoCorrente.AziendeAttivita = AttivitaCorrente;

            ObservableCollection<GPStampaCartellino.Model.CartellinoTampone> cartellini = provider.CaricaCartellinoTampone(GPStampaCartellinoCorrente);

            // No rows means no report: the method returns without opening the viewer.
            if (cartellini.Count() == 0)
            {
                btnIsEnabled = true;
                return;
            }

            btnIsEnabled = true;

            Main.ElsatixRepo rpt = new Main.ElsatixRepo(
                                    assembly: "GPStampaCartellino",
                                    dati: cartellini,
                                    nomereport: "Cartellino.rdlc");

            // Modal, so this call returns only after the report window is closed.
            rpt.ShowDialog();
        }

        public void RicercaAziende()
        {
            GestioneAnagrafica.WPFRicercaAzienda ricercaaziende = new GestioneAnagrafica.WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende aziendaRicerca = ricercaaziende.ShowDialog();

            // A cancelled search returns null and leaves the global company untouched.
            if (aziendaRicerca == null)
                return;

            // The chosen company is recorded only in InfoGlobali; this method does not set
            // AziendaCorrente.
            InfoGlobali.IdAziendaCorrente = (short)aziendaRicerca.Id;
            InfoGlobali.AziendaCorrente = aziendaRicerca.RagionprineVane;
        }

        public void CaricaAzienda(short idAzienda)
        {
            // FirstOrDefault yields null for an id not in LAziende, which skips the activity load
            // and leaves AziendaCorrente null for the page's check; for example id 7 with
            // companies 3 and 5 loaded gives null.
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
            GPStampaCartellinoCorrente.Azienda = AziendaCorrente;
            GPStampaCartellinoCorrente.AnnoCorrente = AnnoCorrente;
            GPStampaCartellinoCorrente.MeseCorrente = MeseCorrente;
            // Employees are loaded for the company and period before any activity is chosen;
            // selecting an activity reloads them.
            ListaDipendenti = provider.CaricaDipendentiLista(GPStampaCartellinoCorrente);
        }

        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("GPStampaCartellino");
        }
        #endregion

        #region Variabili mappatura
        private int mesecorrente;
        private int annocorrente;
        private Aziende aziendacorrente;
        private ObservableCollection<Aziende> laziende;

        private AziendeAttivita attivitacorrente;
        private ObservableCollection<AziendeAttivita> lattivita;
        private GPStampaCartellino.Model.GPStampaCartellino gpstampacertellinocorrente;
        private ObservableCollection<Tabelle> listacentricosto;
        private bool btnisenabled;

        ObservableCollection<Dipendenti> listadipendenti;
        #endregion
    }
}
