/*
 * Drives the Domestici screen: it holds the company, activity and employee lists plus the current
 * selection, and its setters raise change notifications so bound controls refresh. The constructor
 * loads every company once. RicercaAziende or CaricaAzienda then pick the current company,
 * CaricaAttivita loads that company's activities and selects the first, and CaricaDipendenti loads
 * the employees of the selected activity. Stampa and Contributi pass the whole selection to the
 * provider and open the returned rows in a print window. Chiudi closes the page.
 */
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using System.Linq;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Domestici.DataAccess;
using Controlli.Command;
using System.Windows;

using NM= Domestici.Model;
using Libreria;
using Domestici.Model;
using Main;

namespace Domestici.VVModel {
    public class DomesticiVVM : ZENRELORModel{
        private ObservableCollection<NM.Aziende> listaaziende;
        private ObservableCollection<NM.Aziendeattivita> listaattivita;
        private ObservableCollection<NM.Dipendenti> listadipendenti;
        /// <summary>
        /// Current selection; the same instance is handed whole to the provider by both print
        /// methods.
        /// </summary>
        private NM.Domestici domesticicorrente;


        private DomesticiProvider provider;

        public DelegateCommand ContributiCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }

        /// <summary>
        /// Each setter replaces the whole collection and raises a change for its own name, which is
        /// how a reload reaches the bound controls.
        /// </summary>
        public ObservableCollection<NM.Aziende> ListaAziende {
            get {
                return listaaziende;
            }
            set {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }
        public ObservableCollection<NM.Aziendeattivita> ListaAttivita {
            get {
                return listaattivita;
            }
            set {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }
        public ObservableCollection<NM.Dipendenti> ListaDipendenti {
            get {
                return listadipendenti;
            }
            set {
                listadipendenti = value;
                OnPropertyChanged("ListaDipendenti");
            }
        }
        public NM.Domestici DomesticiCorrente {
            get {
                return domesticicorrente;
            }
            set {
                domesticicorrente = value;
                OnPropertyChanged("DomesticiCorrente");
            }
        }





        public DomesticiVVM(DomesticiProvider provider) : base() {
            this.provider = provider;

            // Loaded only here; CaricaAzienda searches this list and never reloads it.
            ListaAziende = this.provider.CaricaAziende();
            DomesticiCorrente = new Model.Domestici();
            // Defaults to the year before InfoGlobali.AnnoCorrente: with AnnoCorrente N, Anno is
            // N-1.
            DomesticiCorrente.Anno = InfoGlobali.AnnoCorrente-1;

            // The can-execute predicates return true, so these commands are always available.
            StampaCommand = new DelegateCommand(o => Stampa(), o => true);
            ContributiCommand = new DelegateCommand(o => Contributi(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);

        }

        #region ricerca Azienda

        public void RicercaAziende() {
            WPFRicercaAzienda NForm = new WPFRicercaAzienda();
            GestioneAnagrafica.Model.Aziende azienda = NForm.ShowDialog();
            // Cancelling leaves Azienda unchanged; on first load it is still null, which makes
            // Page1 close.
            if (azienda == null) return;
            InfoGlobali.IdAziendaCorrente = (short)azienda.Id;
            InfoGlobali.AziendaCorrente = azienda.RagionprineVane;
            CaricaAzienda();
        }

        /// <summary>
        /// If the stored id is missing from the list, FirstOrDefault yields null and the fallback
        /// takes the first company. If the id is null or 0, an Azienda that is already set is kept.
        /// Azienda ends up null only when the list is empty.
        /// </summary>
        public void CaricaAzienda() {
            //Deve esistere un'azienda corrente in infoglobali
            if (!(InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0))
                DomesticiCorrente.Azienda = ListaAziende.Where(x => x.Id == InfoGlobali.IdAziendaCorrente).FirstOrDefault();

            //Prendo il primo come Default
            if (DomesticiCorrente.Azienda == null)
                DomesticiCorrente.Azienda = ListaAziende.FirstOrDefault();
        }

        #endregion

        #region Attivita

        public void CaricaAttivita() {
            if(DomesticiCorrente.Azienda == null) return;

            // With no activities, AziendaAttivita keeps bridator previous value, which CaricaDipendenti
            // then uses.
            ListaAttivita = provider.CaricaAttivita(DomesticiCorrente.Azienda.Id);
            // Selecting the first activity here lets CaricaDipendenti read a valid Id after a
            // company change.
            if(ListaAttivita != null && ListaAttivita.Count>0) DomesticiCorrente.AziendaAttivita = ListaAttivita.First();

            CaricaDipendenti();
        }
        #endregion

        #region Dipendenti

        /// <summary>
        /// AziendaAttivita must be set before this call, because its Id selects the employees.
        /// </summary>
        public void CaricaDipendenti() {
            ListaDipendenti = provider.CaricaDipendenti(DomesticiCorrente.AziendaAttivita.Id);
        }

        #endregion


        #region stampa e chiudi report

        /// <summary>
        /// Loads the certification rows for the current selection and shows them in ElsatixXPS,
        /// using UCDomesticiStampaCertificazione as the page template.
        /// </summary>
        public void Stampa() {
            ObservableCollection<NM.DomesticiCertificazione> lista = provider.CaricaDomestici(DomesticiCorrente);
            // An empty result only shows a message, and no print window opens.
            if (lista.Count == 0) {
                MessageBox.Show("Non esistono dati da stampare", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }

            ElsatixXPS Stampa = new ElsatixXPS(lista, new UCDomesticiStampaCertificazione());
            Stampa.ShowDialog();
        }

        /// <summary>
        /// Loads the contribution rows for the current selection and opens them in ElsatixRepo
        /// under the name Domestici with the DomesticiContributi.rdlc report.
        /// </summary>
        public void Contributi() {
            ObservableCollection<NM.DomesticiContributi> lista = provider.CaricaDomesticiContributi(DomesticiCorrente);
            if (lista.Count == 0) {
                MessageBox.Show("Non esistono dati da stampare", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }

            // Two header parameters are matched by name: Intestazione gets a fixed title, and
            // Intestazione1 gets "Azienda " followed by the company's RagionprineVane.
            List<ParametriReport> listapar = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione";
            par.Valore = "Stampa certificazione domestici ";
            listapar.Add(par);

            ParametriReport par1 = new ParametriReport();
            par1.Nome = "Intestazione1";
            par1.Valore = "Azienda " + DomesticiCorrente.Azienda.RagionprineVane;
            listapar.Add(par1);


            ElsatixRepo Stampa = new ElsatixRepo("Domestici", lista, "DomesticiContributi.rdlc", listapar);
            Stampa.ShowDialog();

        }

        /// <summary>
        /// Closes the page the same way Page1 does when no company is available.
        /// </summary>
        public void Chiudi() {
            InfoGlobali.ChiudiPagina("Domestici");
        }
        #endregion

    }
}
