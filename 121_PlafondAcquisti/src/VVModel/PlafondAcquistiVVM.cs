/*
 * Holds the state of the plafond page and drives its flow: the company, its activities, the
 * selected activity, the fiscal year and that activity's record for the year. Choosing a company
 * reloads the activities and resets the year, and the year is then checked against the activity's
 * yearly records. The Visualizza command passes the result to MovimentiContabili.GetPlafond to
 * fill ListaPlafond. The view registers itself in UCPA so focus can be sent back to the year box
 * after a check.
 */
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using PlafondAcquisti.DataAccess;
using PlafondAcquisti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace PlafondAcquisti.VVModel
{
    public class PlafondAcquistiVVM : System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of user controls hosted by the page; the page pushes the main control onto it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private PlafondAcquistiProvider provider;
        public UCPlafondAcquisti UCPA;

        public PlafondAcquistiVVM(PlafondAcquistiProvider provider)
        {
            this.provider = provider;

            this.AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            this.ListaAziende = RicercaAziendaProvider.GetAziende();
            // Runs the full company setup during construction, so the activities, the year and the
            // yearly record exist before the view binds.
            ImpostaAzienda();
            VisualizzaCommand = new DelegateCommand((o) => CaricaDati(), (o) => AbilitaVisualizzaCommand());
        }
        private int esercizio;
        public int Esercizio 
        { 
            get { return esercizio ; }
            set { esercizio = value; OnPropertyChanged("Esercizio"); } 
        }
        private Aziende aziendacorrente;
        public Aziende AziendaCorrente 
        {
            get { return aziendacorrente; }
            set { aziendacorrente = value; OnPropertyChanged("AziendaCorrente"); }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }
        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }
        private Aziendeattivitadatiannuali datiannuali;
        public Aziendeattivitadatiannuali DatiAnnuali
        {
            get { return datiannuali; }
            set { datiannuali = value; OnPropertyChanged("DatiAnnuali"); }
        }

        private ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set { listaaziende = value; OnPropertyChanged("ListaAziende"); }
        }

        private ObservableCollection<ListaPafond> listaplafond;
        public ObservableCollection<ListaPafond> ListaPlafond
        {
            get { return listaplafond; }
            set { listaplafond = value; OnPropertyChanged("ListaPlafond"); }
        }

        public DelegateCommand VisualizzaCommand { get; private set; }

        #region PropertyChanged
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        #endregion PropertyChanged

        /// <summary>
        /// The order matters, because SceltaAttivita reads both AttivitaCorrente, which
        /// LeggiAttivita sets, and Esercizio.
        /// </summary>
        public void ImpostaAzienda()
        {
            LeggiAttivita();
            this.Esercizio = CalcoloEsercizio();
            SceltaAttivita();
        }

        internal void LeggiAttivita()
        {
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
            // Skips the Id 0 placeholder so the first real activity is selected. The result is
            // null if the company has no activities.
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
        }
        private int CalcoloEsercizio()
        {
            // A null or zero EsercizioCorrente falls back to the current calendar year; any other
            // value is used as it is.
            if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente)) return DateTime.Now.Year;
            else return (int)AziendaCorrente.EsercizioCorrente;
        }
        /// <summary>
        /// With no yearly record for the chosen year, the year is reset to the company default and
        /// DatiAnnuali keeps bridator previous value.
        /// </summary>
        internal void SceltaAttivita()
        {
            // The placeholder or an empty selection takes the else branch, which also avoids
            // reading the placeholder's null ListaEsercizi.
            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
            {
                // For example, if the activity has records for two years and Esercizio is set to a
                // third year, the message is shown and the year goes back to the company default.
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == this.Esercizio).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                    this.Esercizio = CalcoloEsercizio();
                    UCPA?.txtEsercizio.Focus();
                }
                else
                {
                    DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == this.Esercizio);
                }
            }
            else
            {
                // An empty record keeps CaricaDati from reading a null DatiAnnuali in this case.
                DatiAnnuali = new Aziendeattivitadatiannuali();
                this.Esercizio = CalcoloEsercizio();
            }
            UCPA?.txtEsercizio.Focus();
        }
        internal void CaricaDati()
        {
            ListaPlafond = new ObservableCollection<ListaPafond>();
            // When no activity is selected, the id sent to GetPlafond is 0.
            int? idattivita = 0;
            if (AttivitaCorrente != null) idattivita = AttivitaCorrente.Id;
            ListaPlafond = MovimentiContabili.GetPlafond(Esercizio, AziendaCorrente.Id, idattivita.Value, DatiAnnuali.TipoCalcoloPlafond, DatiAnnuali.PlafonAnnuo);
        }
        private bool AbilitaVisualizzaCommand()
        {
            // The command is enabled only when a company is set and the year is 2002 or later; for
            // example, a year of 2001 disables it.
            bool bret = true;
            if (AziendaCorrente == null) bret = false;
            if (Esercizio < 2002) bret = false;
            return bret;
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
                this.PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }
    }
}
