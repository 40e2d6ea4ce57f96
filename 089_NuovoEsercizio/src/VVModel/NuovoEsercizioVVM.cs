/*
 * Holds the state behind the new-fiscal-year screen: it loads the company list, preselects the
 * current company as both start and end of the range, and proposes the year to create. Each
 * property setter raises PropertyChanged so bound controls refresh. CreaCommand calls the provider
 * to create the year, then shows a completion message, and it can run only while the enablement
 * check passes. The constructor reads the global current company id, so that id must already be
 * set and present in the loaded list.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using GestioneAnagrafica.Model;
using System.ComponentModel;
using System.Windows.Controls;
using System.Windows;
using NuovoEsercizio.DataAccess;
using Controlli.Command;
using Libreria;
using GestioneAnagrafica.DataAccess;
using System.Collections.ObjectModel;

namespace NuovoEsercizio.VVModel
{
    public class NuovoEsercizioVVM : INotifyPropertyChanged
    {
        // Viene gestita una stack x poter creare il comportamento di REINDIETRO, 
        // sulla schermata corrente mi tengo lo spazio x poter creare tale rip
        public Stack<UserControl> ListaUC;

        // Dati Gestionali
        private NuovoEsercizioProvider provider = null;

        private int nuovoesercizio;
        private Aziende aziendainiziale;
        private Aziende aziendafinale;
        private ObservableCollection<Aziende> listaaziende;


        public DelegateCommand CreaCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;

        public int NuovoEsercizio
        {
            get { return nuovoesercizio; }
            set
            {
                nuovoesercizio = value;
                OnPropertyChanged("NuovoEsercizio");
            }
        }

        public Aziende AziendaIniziale
        {
            get { return aziendainiziale; }
            set
            {
                aziendainiziale = value;
                OnPropertyChanged("AziendaIniziale");
            }
        }

        public Aziende AziendaFinale
        {
            get { return aziendafinale; }
            set
            {
                aziendafinale = value;
                OnPropertyChanged("AziendaFinale");
            }
        }

        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        // Costruttore
        public NuovoEsercizioVVM(NuovoEsercizioProvider provider)
        {
            this.provider = provider;
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // First throws InvalidOperationException if no company in the list has the current id,
            // so construction fails instead of leaving the range unset.
            AziendaIniziale = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
            AziendaFinale = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);

            // The second lambda decides whether the command can run, using the same null and year
            // checks as AbilitaNuovoEsercizioCommand.
            CreaCommand = new DelegateCommand(o => CreaNuovoEsercizio(), o => AbilitaNuovoEsercizioCommand());

            // Example: a current year of 2023 proposes 2024, while a null or zero current year
            // falls back to today's calendar year.
            if(FunzioniNumeriche.IsNullOrZero(AziendaIniziale.EsercizioCorrente))
                this.NuovoEsercizio = DateTime.Now.Year;
            else
                this.NuovoEsercizio = AziendaIniziale.EsercizioCorrente.Value + 1;

        }

        #region Comandi

        internal void CreaNuovoEsercizio()
        {
            // The company range is passed by Codice, not by Id, together with the chosen year.
            provider.CreaNuovoEsercizio(this.AziendaIniziale.Codice, this.AziendaFinale.Codice, this.NuovoEsercizio);
            MessageBox.Show("Fine creazione esercizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        #endregion

        #region Abilita funzioni

        private bool AbilitaNuovoEsercizioCommand()
        {
            bool abilita = true;
            if(this.AziendaIniziale == null || this.AziendaFinale == null) abilita = false;
            // Years below 2002 disable the command: 2001 is rejected and 2002 is accepted.
            if (this.NuovoEsercizio < 2002) abilita = false;
            return abilita;
        }

        #endregion
        #region NotifyPropertyChanged
        protected void OnPropertyChanged(string propertyName)
        {
            // The null-conditional call skips raising the event when no handler is attached.
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion
    }
}
