/*
 * Drives the holiday and leave print page: the selected company, its activities, the print
 * settings, and the print commands. Setting AziendaCorrente moves the global current company to it
 * when it differs from the one in the settings, then reloads the activity list and selects the
 * first entry. StampaSituazioneFerie runs the work on a new STA thread and chooses the
 * per-employee or per-activity path from swStampaAttivita. Each path clears btnIsEnabled, shows
 * progress text in Riga, fetches rows from the provider, opens a report only for a non-empty list,
 * and then sets btnIsEnabled back to true.
 */
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Threading;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using System.Windows;

namespace SituazioneFerie.VVModel
{
    public class SituazioneFerieVVM : ZENRELORModel
    {
        #region Dichiarazioni

        /// <summary>
        /// Set once by the constructor. It supplies the activity list and the rows for both
        /// reports.
        /// </summary>
        private DataAccess.SituazioneFerieProvider provider;
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }

        GestioneAnagrafica.Model.Aziende aziendacorrente;

        ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;

        ObservableCollection<Model.Aziendeattivita> listaattivita;
        Model.GestioneSituazioneFerie gestionesituazioneferie;
        ObservableCollection<Model.SituazioneFerie> listasituazioneferie;
        ObservableCollection<Tabelle> listaordinestampa;
        string riga;
        bool btnisenabled;

        #endregion
        #region Proprietà

        /// <summary>
        /// The value must not be null, because its Id is read. GestioneSituazioneFerie must already
        /// exist, which the constructor guarantees before any caller can set this.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;

                // Only a change from the company in the settings rewrites InfoGlobali, calls
                // AggiornaUtenti and stores the company in the settings. Setting the same company
                // again skips this block.
                if (AziendaCorrente != GestioneSituazioneFerie.Azienda)
                {
                    InfoGlobali.IdAziendaCorrente = (short?)AziendaCorrente.Id;
                    InfoGlobali.AziendaCorrente = AziendaCorrente.RagionprineVane;
                    var cmbaz = new Main.DataAccess.CambioAziendaProvider();
                    cmbaz.AggiornaUtenti();
                    GestioneSituazioneFerie.Azienda = AziendaCorrente;

                }
                OnPropertyChanged("AziendaCorrente");
                // Runs on every set, even for the same company, and replaces the whole collection
                // object.
                ListaAttivita = provider.GetListaAttivita(AziendaCorrente.Id);
                // Left null when the company has no activities; the activity print reads bridator
                // Descrizione.
                GestioneSituazioneFerie.AttivitaCorrente = ListaAttivita.FirstOrDefault();

            }
        }

        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }
        public ObservableCollection<Model.Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }
        public Model.GestioneSituazioneFerie GestioneSituazioneFerie
        {
            get { return gestionesituazioneferie; }
            set
            {
                gestionesituazioneferie = value;
                OnPropertyChanged("GestioneSituazioneFerie");
            }
        }
        public ObservableCollection<Model.SituazioneFerie> ListaSituazioneFerie
        {
            get { return listasituazioneferie; }
            set
            {
                listasituazioneferie = value;
                OnPropertyChanged("ListaSituazioneFerie");
            }
        }

        public ObservableCollection<Tabelle> ListaOrdineStampa
        {
            get { return listaordinestampa; }
            set
            {
                listaordinestampa = value;
                OnPropertyChanged("ListaOrdineStampa");
            }
        }
        public string Riga
        {
            get { return riga; }
            set
            {
                riga = value;
                OnPropertyChanged("Riga");
            }
        }

        public bool btnIsEnabled
        {
            get { return btnisenabled; }
            set
            {
                btnisenabled = value;
                OnPropertyChanged("btnIsEnabled");
            }
        }

        #endregion

        #region Costruttori

        /// <summary>
        /// The settings object is created before anything can set AziendaCorrente, whose setter
        /// depends on it. ListaAziende is loaded only once, here.
        /// </summary>
        public SituazioneFerieVVM(DataAccess.SituazioneFerieProvider provider)
        {
            this.provider = provider;

            InfoGlobali.MeseAnnoCorrente(out int mesecorrente, out int annocorrente, true);

            ListaAziende = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAziende();

            // Both commands pass a predicate that always returns true, so they are never disabled
            // through CanExecute.
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            StampaCommand = new DelegateCommand(o => StampaSituazioneFerie(), o => true);

            GestioneSituazioneFerie = new Model.GestioneSituazioneFerie();

            GestioneSituazioneFerie.MeseCorrente = mesecorrente;
            GestioneSituazioneFerie.AnnoCorrente = annocorrente;
            GestioneSituazioneFerie.AlMeseDi = mesecorrente;
            GestioneSituazioneFerie.swAncheRapportiChiusi = false;
            // These two fixed entries are the only print orders offered, and the first one, "A",
            // is selected by default.
            ListaOrdineStampa = new ObservableCollection<Tabelle>();
            ListaOrdineStampa.Add(new Tabelle { Codice = "A", Descrizione = "Alfabetica" });
            ListaOrdineStampa.Add(new Tabelle { Codice = "P", Descrizione = "Progressivo assunzione" });
            GestioneSituazioneFerie.OrdineStampa = ListaOrdineStampa.First();

            btnIsEnabled = true;
        }


        #endregion

        #region Eventi
        #endregion

        #region Metodi

        /// <summary>
        /// Opens the company search as a modal dialog. A null result returns with nothing changed.
        /// Otherwise the chosen company's Id and RagionprineVane are written to InfoGlobali, and
        /// AggiornaUtenti is called.
        /// </summary>
        public void RicercaAziende()
        {
            var cmbaz = new GestioneAnagrafica.WPFRicercaAzienda();
            var azseleziona = cmbaz.ShowDialog();
            if (azseleziona == null)
                return;
            InfoGlobali.IdAziendaCorrente = (short?)azseleziona.Id;
            InfoGlobali.AziendaCorrente = azseleziona.RagionprineVane;

            var cmbAz = new Main.DataAccess.CambioAziendaProvider();
            cmbAz.AggiornaUtenti();

        }

        /// <summary>
        /// Returns immediately and does not wait for the worker thread. The STA apartment lets the
        /// worker open the report window with ShowDialog. swStampaAttivita is read on that thread
        /// when it starts.
        /// </summary>
        internal void StampaSituazioneFerie()
        {
            var t = new Thread(() =>
            {
                if (!GestioneSituazioneFerie.swStampaAttivita)
                    CaricaStampaSituazioneFerie();
                else
                    CaricaStampaSituazioneAttivita();
            });
            t.SetApartmentState(ApartmentState.STA);
            t.Start();
        }

        private void CaricaStampaSituazioneFerie()
        {
            btnIsEnabled = false;
            // For example, an AlMeseDi of 13 or -1 is replaced with 12 before the provider reads
            // the settings.
            if (GestioneSituazioneFerie.AlMeseDi < 0 || GestioneSituazioneFerie.AlMeseDi > 12)
                GestioneSituazioneFerie.AlMeseDi = 12;
            Riga = "Inizio calcolo";
            // The provider receives both the settings and this view model. Riga shows "Inizio
            // calcolo" during the call and is cleared afterwards.
            ListaSituazioneFerie = provider.GetSituazioneFerie(GestioneSituazioneFerie, this);
            Riga = string.Empty;

            // An empty list opens no window. The method only sets btnIsEnabled back to true.
            if (ListaSituazioneFerie.Count > 0)
            {
                List<Main.ParametriReport> param = new List<Main.ParametriReport>();
                Main.ParametriReport pr = new Main.ParametriReport();
                pr.Nome = "Intestazione";
                // The header month and year come from MeseCorrente and AnnoCorrente, with
                // DescrizioneMese turning the month number into text.
                pr.Valore = "Situazione ferie e permessi al mese di " + InfoGlobali.DescrizioneMese(GestioneSituazioneFerie.MeseCorrente) + " " + GestioneSituazioneFerie.AnnoCorrente;
                param.Add(pr);
                Main.ParametriReport pr1 = new Main.ParametriReport();
                pr1.Nome = "Intestazione1";
                pr1.Valore = "Azienda " + GestioneSituazioneFerie.Azienda.RagionprineVane;
                param.Add(pr1);
                Main.ElsatixRepo dr = new Main.ElsatixRepo(ListaSituazioneFerie, "SituazioneFerie.rdlc", param);
                // ShowDialog blocks this worker thread until the report window closes, so
                // btnIsEnabled stays false until then.
                dr.ShowDialog();
            }

            btnIsEnabled = true;
        }

        private void CaricaStampaSituazioneAttivita()
        {
            btnIsEnabled = false;
            if (GestioneSituazioneFerie.AlMeseDi < 0 || GestioneSituazioneFerie.AlMeseDi > 12)
                GestioneSituazioneFerie.AlMeseDi = 12;
            Riga = "Inizio calcolo";
            // Here the provider receives only this view model and reads the settings through it.
            var ListaSituazioneAttivita = provider.GetSituazioneAttivita(this);
            Riga = string.Empty;
            if (ListaSituazioneAttivita.Count > 0)
            {
                List<Main.ParametriReport> param = new List<Main.ParametriReport>();
                Main.ParametriReport pr = new Main.ParametriReport();
                pr.Nome = "Intestazione";
                pr.Valore = "Situazione ferie e permessi al mese di " + InfoGlobali.DescrizioneMese(GestioneSituazioneFerie.MeseCorrente) + " " + GestioneSituazioneFerie.AnnoCorrente;
                param.Add(pr);
                Main.ParametriReport pr1 = new Main.ParametriReport();
                pr1.Nome = "Intestazione1";
                // Reads AttivitaCorrente.Descrizione, so this header needs a current activity to
                // be set.
                pr1.Valore = "Azienda: " + GestioneSituazioneFerie.Azienda.RagionprineVane + "   Attività: " + GestioneSituazioneFerie.AttivitaCorrente.Descrizione;
                param.Add(pr1);
                // Uses the constructor overload that takes "SituazioneFerie" as its first
                // argument, together with SituazioneAttivita.rdlc.
                Main.ElsatixRepo dr = new Main.ElsatixRepo("SituazioneFerie", ListaSituazioneAttivita, "SituazioneAttivita.rdlc", param);
                dr.ShowDialog();
            }
            btnIsEnabled = true;
        }


        /// <summary>
        /// Closes the page using the same name that Page1 passes when no company is available.
        /// </summary>
        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("SituazioneFerie");
        }
        #endregion

    }
}
