/*
 * Backs the print manager view: it holds the office list, the company lists, the contract types
 * and the filter values, and raises PropertyChanged for each bound property. The constructor loads
 * offices and companies and preselects an office. CaricaAziendeSelezionabili must run before
 * FiltraAziendeSelezionabili, because it loads the contract types and the full company list that
 * the filter reads. The filter can then be rerun after the date or the contract selection changes,
 * and each run rebuilds the visible list from the full one.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestoreStampe.DataAccess;
using Libreria;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;

namespace GestoreStampe.VVModel
{
    public class GestoreStampeVVM : INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler? PropertyChanged;
        /// <summary>
        /// Every database read in this class goes through this provider, which is set once in the
        /// constructor.
        /// </summary>
        GestoreStampeProvider provider;

        public Stack<UserControl> ListaUC;

        private System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Elemento> listaelementi;
        public System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Elemento> ListaElementi
        {
            get
            { return listaelementi; }
            set
            {
                listaelementi = value;
                OnPropertyChanged(nameof(ListaElementi));
            }
        }

        private bool swanteprima;
        public bool swAnteprima
        {
            get { return swanteprima; }
            set
            {
                swanteprima = value;
                OnPropertyChanged(nameof(swAnteprima));
            }
        }

        private int? mesefiltro;

        public int? MeseFiltro
        {
            get { return mesefiltro; }
            set
            {
                mesefiltro = value;
                OnPropertyChanged(nameof(MeseFiltro));
            }
        }

        private int? annofiltro;

        public int? AnnoFiltro
        {
            get { return annofiltro; }
            set
            {
                annofiltro = value;
                OnPropertyChanged(nameof(AnnoFiltro));
            }
        }

        private Aziende aziendafiltro;
        public Aziende AziendaFiltro
        {
            get { return aziendafiltro; }
            set
            {
                aziendafiltro = value;
                OnPropertyChanged(nameof(AziendaFiltro));
            }
        }

        private System.Collections.ObjectModel.ObservableCollection<Aziende> listaaziende;

        public System.Collections.ObjectModel.ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged(nameof(ListaAziende));
            }
        }

        private System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Studio> listastudi;
        public System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Studio> ListaStudi
        {
            get { return listastudi; }
            set
            {
                listastudi = value;
                OnPropertyChanged(nameof(ListaStudi));
            }
        }

        private GestoreStampe.Model.Studio studiofiltro;
        public GestoreStampe.Model.Studio StudioFiltro
        {
            get { return studiofiltro; }
            set
            {
                studiofiltro = value;
                OnPropertyChanged(nameof(StudioFiltro));
            }
        }

        private System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Aziende> listaaziendeselezionate;
        public System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Aziende> ListaAziendeSelezionate
        {
            get { return listaaziendeselezionate; }
            set
            {
                listaaziendeselezionate = value;
                OnPropertyChanged(nameof(ListaAziendeSelezionate));
            }
        }

        /// <summary>
        /// Holds the unfiltered list for the chosen office. It raises no change notification and is
        /// only replaced by CaricaAziendeSelezionabili. The visible list holds the same Aziende
        /// instances, so a Selezione set on one shows in both.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Aziende> ListaAziendeSelezionateCompleta { get; set; }

        private System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Contratti> listacontratti;
        public System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Contratti> ListaContratti
        {
            get { return listacontratti; }
            set
            {
                listacontratti = value;
                OnPropertyChanged(nameof(ListaContratti));
            }
        }

        private DateTime? datafiltro;

        public DateTime? DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                OnPropertyChanged(nameof(DataFiltro));
            }
        }

        private bool selezioneglobale;
        public bool SelezioneGlobale
        {
            get { return selezioneglobale; }
            set
            {
                selezioneglobale = value;
                OnPropertyChanged(nameof(SelezioneGlobale));
            }
        }

        private string nomefileallegati;
        public string NomeFileAllegati
        {
            get { return nomefileallegati; }
            set
            {
                nomefileallegati = value;
                OnPropertyChanged(nameof(NomeFileAllegati));
            }
        }

        public GestoreStampeVVM(GestoreStampeProvider provider)
        {

            this.provider = provider;
            ListaStudi = this.provider.GetStudio();
            // Adds an entry with Id 0 at the head. Passing Id 0 to CaricaAziendeSelezionate loads
            // the companies of every office.
            ListaStudi.Insert(0, new GestoreStampe.Model.Studio { Id = 0, RagionprineVane = "TUTTI" });
            // The current company's office becomes the initial filter. When there is no company,
            // or it has no office, the Id 0 entry is chosen instead.
            var azienda = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente.Value);
            if (azienda is null || azienda.IdStudio is null)
                StudioFiltro = ListaStudi.First();
            else
                StudioFiltro = ListaStudi.First(z => z.Id == azienda.IdStudio);
            ListaAziende = RicercaAziendaProvider.GetAziende();
        }

        protected void OnPropertyChanged(string propertyName)
        {
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        internal void CaricaAziendeSelezionabili()
        {
            // Resets the date filter to today, so a fresh load shows only companies whose
            // relationship covers today.
            this.DataFiltro = DateTime.Today;
            // Contracts are loaded before the filter runs because the filter reads ListaContratti.
            // Every freshly loaded type is unselected, which turns the contract condition off.
            ListaContratti = provider.CaricaContratti();
            ListaAziendeSelezionateCompleta = provider.CaricaAziendeSelezionate(StudioFiltro.Id);
            // Copies the references into a new collection, so the visible list can be rebuilt
            // without touching the full one.
            ListaAziendeSelezionate = new System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Aziende>(ListaAziendeSelezionateCompleta);
            FiltraAziendeSelezionabili();
        }

        /// <summary>
        /// Rebuilds the visible list from the full one. A company stays when DataFiltro falls
        /// within bridator start and end dates (unset ends are open), and, if any contract type is
        /// selected, when it has at least one selected type.
        /// </summary>
        internal void FiltraAziendeSelezionabili()
        {
            // A new collection replaces the old one, so the binding is notified once through the
            // setter before any items are added.
            ListaAziendeSelezionate = new System.Collections.ObjectModel.ObservableCollection<GestoreStampe.Model.Aziende>();
            foreach (var itemc in ListaAziendeSelezionateCompleta)
            {
                bool aggiungi = true;
                if (!DataFiltro.IsNullOrZero())
                {
                    // A company that starts after DataFiltro, or ends before it, is dropped. For
                    // example, with DataFiltro set to today, a company whose end date was
                    // yesterday is removed, while one with no end date stays.
                    if (!itemc.DataInizio.IsNullOrZero() && itemc.DataInizio > DataFiltro)
                        aggiungi = false;
                    if (!itemc.DataFine.IsNullOrZero() && itemc.DataFine < DataFiltro)
                        aggiungi = false;
                }
                // The contract check runs only when at least one type is selected. With none
                // selected, every company that passes the dates is kept.
                if(aggiungi && ListaContratti.Count(x=> x.Selezione) != 0)
                {
                    aggiungi = false;
                    // One selected id is enough. For example, Contratti 3,7 with only type 7
                    // selected sets aggiungi back to true, while only type 5 selected leaves it
                    // false.
                    foreach (var idcontratto in itemc.Contratti)
                    {
                        if (ListaContratti.FirstOrDefault(x => x.Id == idcontratto).Selezione)
                            aggiungi = true;
                    }
                }
                if (aggiungi)
                    ListaAziendeSelezionate.Add(itemc);
            }
        }

        /// <summary>
        /// Passes the call straight to the provider, which reads the company's zip password in a
        /// new context.
        /// </summary>
        internal string GetPasswordzip(int idazienda)
        {
            return provider.GetPasswordzip(idazienda);
        }
    }
}
