/*
 * Holds the state behind the event-print screen: the company list, the selected company and
 * activity, the date range and event table 69. The constructor loads the companies and sets a
 * default range. Page1 then selects a company through CaricaAzienda or RicercaAziende, and the
 * control calls CaricaAttivita when the selection changes. Stampa copies the selections into
 * StampaEventiCorrente, fetches the rows from the provider and shows them in a report with two
 * heading parameters. Chiudi closes the page by its name.
 */
using Controlli;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using StampaEventi.DataAccess;
using StampaEventi.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace StampaEventi.VVModel
{
    public class StampaEventiVVM : ZENRELORModel
    {
        #region Proprietà
        ObservableCollection<Aziende> listaaziende;
        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        Aziende aziendacorrente;
        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }

        Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        StampaEventi.Model.StampaEventi stampaeventicorrente;
        public StampaEventi.Model.StampaEventi StampaEventiCorrente
        {
            get { return stampaeventicorrente; }
            set
            {
                stampaeventicorrente = value;
                OnPropertyChanged("StampaEventiCorrente");
            }
        }

        StampaEventiProvider provider;

        /// <summary>
        /// Passed to the provider along with the filter when the report rows are fetched.
        /// </summary>
        ObservableCollection<Tabelle> listaeventi;
        public ObservableCollection<Tabelle> ListaEventi
        {
            get { return listaeventi; }
            set
            {
                listaeventi = value;
                OnPropertyChanged("ListaEventi");
            }
        }
        #endregion

        #region Command
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        #endregion

        public StampaEventiVVM(StampaEventiProvider provider)
        {
            this.provider = provider;
            ListaAziende = this.provider.CaricaAziende();
            AnnoCorrente = InfoGlobali.AnnoCorrente;
            StampaEventiCorrente = new StampaEventi.Model.StampaEventi();
            // With AnnoCorrente equal to Y, the range runs from 1 January of Y-3 to 31 December of
            // Y-1, which covers the three whole years before the current one.
            StampaEventiCorrente.DallaData = new DateTime(AnnoCorrente - 3, 1, 1);
            StampaEventiCorrente.AllaData = new DateTime(AnnoCorrente - 1, 12, 31);
            // Both commands can always execute, because their predicates return true.
            StampaCommand = new DelegateCommand(o => Stampa(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);
            ListaEventi = GestoreTabelle.GetTabellaTampone(69);
        }

        public void RicercaAziende()
        {
            GestioneAnagrafica.WPFRicercaAzienda ricercaAzienda = new GestioneAnagrafica.WPFRicercaAzienda();
            var risultato = ricercaAzienda.ShowDialog();
            // A null result means no company was picked, so AziendaCorrente keeps its previous
            // value and global state is left unchanged.
            if (risultato == null)
                return;

            // The choice is stored in InfoGlobali so that other pages see the same current
            // company. The id is narrowed to short, as CaricaAzienda expects.
            InfoGlobali.IdAziendaCorrente = (short)risultato.Id;
            InfoGlobali.AziendaCorrente = risultato.RagionprineVane;
            CaricaAzienda((short)InfoGlobali.IdAziendaCorrente);
        }

        public void CaricaAzienda(short idAzienda)
        {
            // FirstOrDefault gives null when the id is not in ListaAziende. Page1 closes the page
            // in that case.
            AziendaCorrente = ListaAziende.FirstOrDefault(z => z.Id == idAzienda);
        }

        public void CaricaAttivita()
        {
            if (AziendaCorrente == null)
                return;

            // Each call replaces the whole list, so the activities of the previously selected
            // company are dropped.
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
            // With no activities AttivitaCorrente keeps bridator previous value rather than being
            // cleared.
            if (ListaAttivita != null && ListaAttivita.Count > 0)
                AttivitaCorrente = ListaAttivita.First();
        }

        public void Stampa()
        {
            StampaEventiCorrente.IdAzienda = AziendaCorrente.Id;
            // IdAttivita is 0 whenever no activity is selected.
            StampaEventiCorrente.IdAttivita = 0;
            if (AttivitaCorrente != null)
                StampaEventiCorrente.IdAttivita = AttivitaCorrente.Id;

            // The filter carries the company, the activity and the date range. The event table
            // loaded in the constructor goes with it.
            var listaeventi = provider.CaricaEventiperStampa(StampaEventiCorrente, ListaEventi);
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione";
            // The heading uses ToShortDateString, so the date format follows the current culture.
            par.Valore = "Stampa eventi dal " + StampaEventiCorrente.DallaData.ToShortDateString() + " alla data " + StampaEventiCorrente.AllaData.ToShortDateString();
            listaparametri.Add(par);
            ParametriReport par1 = new ParametriReport();
            par1.Nome = "Intestazione1";
            par1.Valore = "Azienda " + AziendaCorrente.RagionprineVane;
            listaparametri.Add(par1);
            // The data source name, the rdlc file and the parameter names Intestazione and
            // Intestazione1 must match the report definition. ShowDialog blocks until the report
            // window closes.
            ElsatixRepo stampaBilancio = new ElsatixRepo("StampaEventi", listaeventi, "StampaEventi.rdlc", listaparametri);
            stampaBilancio.ShowDialog();
        }

        public void Chiudi()
        {
            // Uses the same page name that Page1 passes when it closes the page itself.
            InfoGlobali.ChiudiPagina("StampaEventi");
        }
    }
}
