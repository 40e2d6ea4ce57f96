/*
 * Shared state for the list and detail controls: the loaded list, its filtered view, the filter
 * texts, the current incentive and the navigation stack. Loads and writes go through the provider,
 * and after a save or a confirmed delete the top control is left through InfoPage.EsciPage.
 */
using Libreria;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using TipiIncentiviINPS.DataAccess;
using TipiIncentiviINPS.Model;

namespace TipiIncentiviINPS.VVModel {
    public class TipiIncentiviINPSVVM : ZENRELORModel {
        TipiIncentiviINPSProvider provider;
        /// <summary>
        /// Set by Page1 before any navigation; opening the detail and every exit use this same
        /// stack.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private ObservableCollection<Incentiviinps> listatipiincentiviinps;
        public ObservableCollection<Incentiviinps> ListaTipiIncentiviINPS {
            get { return listatipiincentiviinps; }
            set { listatipiincentiviinps = value; OnPropertyChanged("ListaTipiIncentiviINPS"); }
        }
        /// <summary>
        /// Public field, reassigned by each ApplicaFiltri call.
        /// </summary>
        public System.ComponentModel.ICollectionView? ListaTipiIncentiviINPSView;

        private string codicefiltro;
        public string CodiceFiltro {
            get { return codicefiltro; }
            set { codicefiltro = value; OnPropertyChanged("CodiceFiltro"); }
        }
        private string descrizionefiltro;
        public string DescrizioneFiltro {
            get { return descrizionefiltro; }
            set { descrizionefiltro = value; OnPropertyChanged("DescrizioneFiltro"); }
        }
        private Incentiviinps incentiviinpscorrente;
        public Incentiviinps IncentiviINPSCorrente {
            get { return incentiviinpscorrente; }
            set { incentiviinpscorrente = value; OnPropertyChanged("IncentiviINPSCorrente"); }
        }
        private bool swmodifica;
        public bool swModifica {
            get { return swmodifica; }
            set { swmodifica = value; OnPropertyChanged("swModifica"); }
        }

        public TipiIncentiviINPSVVM(TipiIncentiviINPSProvider provider) {
            this.provider = provider;
        }

        private void ChiudiPage() {
            //chiudo la pagina che implementa questo ViewModel
            InfoGlobali.ChiudiPagina("TipiIncentiviINPS");
        }

        public void Esci() {
            InfoPage.EsciPage(ListaUC);
        }


        internal void CaricaTipiIncentiviINPS() {
            ListaTipiIncentiviINPS = provider.CaricaTipiIncentiviINPS();
        }

        internal void ApplicaFiltri() {
            // Fetched again on every call because CaricaTipiIncentiviINPS replaces the collection,
            // and a default view belongs to one collection instance.
            ListaTipiIncentiviINPSView = CollectionViewSource.GetDefaultView(ListaTipiIncentiviINPS);
            // Assigning Filter refreshes the view, so items are rechecked against the current
            // filter texts.
            ListaTipiIncentiviINPSView.Filter = ListaTipiIncentiviINPSFiltro;
            OnPropertyChanged("ListaTipiIncentiviINPS");
            OnPropertyChanged("ListaTipiIncentiviINPSView");
        }
        /// <summary>
        /// Both conditions must pass; matching is case-insensitive through ToUpper, and a null
        /// field counts as empty. With CodiceFiltro "ab", Codice "XAB1" is kept because "XAB1"
        /// contains "AB", while a null Codice becomes "" and is hidden. An empty DescrizioneFiltro
        /// is skipped.
        /// </summary>
        private bool ListaTipiIncentiviINPSFiltro(object item) {
            bool ritorno = true;
            Incentiviinps obj = (Incentiviinps)item;
            if (!string.IsNullOrEmpty(CodiceFiltro) && !(obj.Codice ?? "").ToUpper().Contains(CodiceFiltro.ToUpper()))
                ritorno = false;

            if (!string.IsNullOrEmpty(DescrizioneFiltro) && !(obj.Descrizione ?? "").ToUpper().Contains(DescrizioneFiltro.ToUpper()))
                ritorno = false;

            return ritorno;
        }

        internal void VediPageDettaglio() {
            InfoPage.VediPage<UCTipiIncentiviINPSDettaglio>(ListaUC, this);
        }

        internal void AggiornaIncentivo() {
            provider.AggiornaIncentivo(IncentiviINPSCorrente);
            InfoPage.EsciPage(ListaUC);
        }

        internal void CancellaIncentivo() {
            // The default button is No, so only an explicit Yes deletes the row and closes the
            // detail; otherwise nothing changes.
            if (MessageBox.Show("Confermi la cancellazione dell'incentivo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes) {
                provider.CancellaIncentivo(IncentiviINPSCorrente);
                InfoPage.EsciPage(ListaUC);
            }
        }
    }
}
