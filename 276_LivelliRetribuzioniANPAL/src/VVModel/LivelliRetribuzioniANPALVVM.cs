/*
 * View model behind the user control. At construction it loads the CCNLANPAL table list into
 * Contratti and all stored rows into LivelliRetribuzioni. Choosing a ContrattoCorrente rebuilds
 * LivelliFiltrati from that in-memory list, and SalvaDati passes an imported list straight to the
 * provider. Property setters raise OnPropertyChanged so bound controls follow each replacement.
 */
using LivelliRetribuzioniANPAL.DataAccess;
using LivelliRetribuzioniANPAL.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace LivelliRetribuzioniANPAL.VVModel
{
    public class LivelliRetribuzioniANPALVVM : ZENRELORModel
    {
        /// <summary>
        /// Visible only when InfoGlobali.ModalitaDebug is set; otherwise Hidden, which keeps the
        /// layout space instead of collapsing it.
        /// </summary>
        public Visibility swDebug
        {
            get
            {
                if (InfoGlobali.ModalitaDebug)
                    return Visibility.Visible;
                else
                    return Visibility.Hidden;
            }
        }

        private ObservableCollection<LivelliRetribuzioniAnpal> livelliretribuzioni;

        public ObservableCollection<Model.LivelliRetribuzioniAnpal> LivelliRetribuzioni
        {
            get { return livelliretribuzioni; }
            set
            {
                livelliretribuzioni = value;
                OnPropertyChanged("LivelliRetribuzioni");
            }
        }

        /// <summary>
        /// In this code it is only assigned by the ContrattoCorrente setter, as a whole new
        /// collection.
        /// </summary>
        ObservableCollection<LivelliRetribuzioniAnpal> livellifiltrati;

        public ObservableCollection<Model.LivelliRetribuzioniAnpal> LivelliFiltrati
        {
            get { return livellifiltrati; }
            set
            {
                livellifiltrati = value;
                OnPropertyChanged("LivelliFiltrati");
            }
        }


        private ObservableCollection<Tabelle> contratti;

        public ObservableCollection<Tabelle> Contratti
        {
            get
            {
                return contratti;
            }
            set
            {
                contratti = value;
                OnPropertyChanged("Contratti");
            }
        }

        Tabelle contrattocorrente;

        public Tabelle ContrattoCorrente
        {
            get
            {
                return contrattocorrente;
            }
            set
            {
                contrattocorrente = value;
                OnPropertyChanged("ContrattoCorrente");
                // A null contract gives an empty list; otherwise the rows whose CodiceCCNL equals
                // the contract Codice are kept. For example, rows coded A, A and B with Codice A
                // give two rows. LivelliRetribuzioni must already be loaded.
                if(contrattocorrente==null)
                    LivelliFiltrati = new ObservableCollection<LivelliRetribuzioniAnpal>();
                else
                    LivelliFiltrati = new ObservableCollection<LivelliRetribuzioniAnpal>(LivelliRetribuzioni.Where(x=> x.CodiceCCNL== ContrattoCorrente.Codice));

            }
        }


        LivelliRetribuzioniANPALProvider provider;
        public LivelliRetribuzioniANPALVVM(LivelliRetribuzioniANPALProvider provider)
        {
            this.provider = provider;
            Contratti = GestoreTabelle.GetTabelle(TipoTabella.CCNLANPAL);
            // Loaded once; SalvaDati does not reload it, so filtering keeps using the rows read
            // here.
            LivelliRetribuzioni = provider.GetLivelliRetribuzioni();
        }

        public void SalvaDati(List<Model.LivelliRetribuzioniAnpal> livelli)
        {
            provider.SalvaDati(livelli);
        }
    }
}
