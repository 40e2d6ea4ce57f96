/*
 * Drives the cancellation-policy screens. It loads policies and methods through
 * CancellationPolicyProvider, holds the policy, method and period currently selected, and opens
 * and leaves pages through InfoPage using the ListaUC stack. CaricaCancellationPolicy must run
 * before VediPageSequenza or AggiungiPeriodo, because both look up method names in ListaMetodi.
 * Saves and deletes go to the provider and then return to the previous page. Period changes also
 * update SequenzaCorrente.ListaPeriodi in memory.
 */
using CancellationPolicy;
using CancellationPolicy.DataAccess;
using CancellationPolicy.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace CancellationPolicy.VVModel
{
    public class CancellationPolicyVVM : ZENRELORModel
    {
        /// <summary>
        /// Plain public field that the constructor does not assign, so the owner must set it before
        /// any page is opened or left.
        /// </summary>
        public Stack<UserControl> ListaUC;
        CancellationPolicyProvider provider;

        private Cancellationpolicy sequenzacorrente;
        public Cancellationpolicy SequenzaCorrente
        {
            get
            {
                return sequenzacorrente;
            }
            set
            {
                sequenzacorrente = value;
                OnPropertyChanged("SequenzaCorrente");
            }
        }

        private ObservableCollection<Cancellationpolicy> listasequenze;
        public ObservableCollection<Cancellationpolicy> ListaSequenze
        {
            get
            {
                return listasequenze;
            }
            set
            {
                listasequenze = value;
                OnPropertyChanged("ListaSequenze");
            }
        }
        

        private Cancellationpolicymetodi metodocorrente;
        public Cancellationpolicymetodi MetodoCorrente
        {
            get
            {
                return metodocorrente;
            }
            set
            {
                metodocorrente = value;
                OnPropertyChanged("MetodoCorrente");
            }
        }
        
        private ObservableCollection<Cancellationpolicymetodi> listametodi;
        public ObservableCollection<Cancellationpolicymetodi> ListaMetodi
        {
            get
            {
                return listametodi;
            }
            set
            {
                listametodi = value;
                OnPropertyChanged("ListaMetodi");
            }
        }
        
        private ObservableCollection<Tabelle> listatipianticipo;
        public ObservableCollection<Tabelle> ListaTipiAnticipo
        {
            get
            {
                return listatipianticipo;
            }
            set
            {
                listatipianticipo = value;
                OnPropertyChanged("ListaTipiAnticipo");
            }
        }


        private Cancellationpolicyperiodi periodocorrente;
        public Cancellationpolicyperiodi PeriodoCorrente
        {
            get
            {
                return periodocorrente;
            }
            set
            {
                periodocorrente = value;
                OnPropertyChanged("PeriodoCorrente");
            }
        }
        

        /// <summary>
        /// Read only when CaricaCancellationPolicy runs, so changing it alone does not reload
        /// ListaSequenze.
        /// </summary>
        private bool swincludiobsoleti ;
        public bool swIncludiObsoleti
        {
            get
            {
                return swincludiobsoleti;
            }
            set
            {
                swincludiobsoleti = value;
                OnPropertyChanged("swIncludiObsoleti");
            }
        }



        public CancellationPolicyVVM(CancellationPolicyProvider provider)
        {
            this.provider = provider;
            // Fixed codes for Cancellationpolicymetodi.TipoAnticipo, built here rather than loaded
            // from the provider.
            ListaTipiAnticipo = new ObservableCollection<Tabelle>();
            ListaTipiAnticipo.Add(new() { Codice = "", Descrizione = "NESSUN ANTICIPO" });
            ListaTipiAnticipo.Add(new() { Codice = "P", Descrizione = "PRE-AUTORIZZAZIONE" });
            ListaTipiAnticipo.Add(new() { Codice = "A", Descrizione = "ACCONTO" });
            ListaTipiAnticipo.Add(new() { Codice = "C", Descrizione = "CAPARRA" });
        }

        public void CaricaCancellationPolicy()
        {
            
            // Replaces both collections through their setters so that bound lists refresh;
            // ListaMetodi is the list that later name lookups read.
            ListaSequenze = provider.CaricaSequenze(swIncludiObsoleti);
            ListaMetodi = provider.CaricaMetodi();
        }
        
        public void NuovaSequenza()
        {
            SequenzaCorrente = new Cancellationpolicy();
            VediPageSequenza();
        }

        /// <summary>
        /// Fills each period's Descrizione from ListaMetodi before showing the page. ListaMetodi
        /// must already be loaded, and First throws InvalidOperationException if a period refers to
        /// a method Id that is not in it.
        /// </summary>
        public void VediPageSequenza()
        {
            // Aggiungo Nella visuaglizzazione il Nome dei Metodi perchè in Database ho solo l'Id, e allora riprendo i Metodi e scelgo quello correto.
            foreach (Cancellationpolicyperiodi item in SequenzaCorrente.ListaPeriodi)
                item.Descrizione = ListaMetodi.First(x => x.Id == item.IdCancellationPolicyMetodi).Descrizione;
                            
            InfoPage.VediPage<UCCancellationPolicySequenza>(ListaUC, this);
        }

        public void AggiornaSequenza()
        {
            // Periods are not sent here; they reach the provider through their own calls in
            // AggiungiPeriodo and CancellaPeriodo.
            provider.AggiornaSequenza(SequenzaCorrente);
            EsciPage();
        }
        public void CancellaSequenza()
        {
            // No is the default button, so pressing Enter keeps the policy; the provider is called
            // only on Yes.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaSequenza(SequenzaCorrente);
            EsciPage();
        }


        public void EsciPage()
        {
            // Nothing is reloaded here, so ListaSequenze and ListaMetodi keep their in-memory
            // state after a save or delete until CaricaCancellationPolicy runs again.
            InfoPage.EsciPage(ListaUC);
        }
        public void Esci()
        {
            // Closes the whole screen by its name, unlike EsciPage, which leaves only the current
            // page.
            InfoGlobali.ChiudiPagina("CancellationPolicy");
        }

        public void NuovoMetodo()
        {
            MetodoCorrente = new Cancellationpolicymetodi();
            VediPageMetodo();
        }

        public void VediPageMetodo()
        {
            InfoPage.VediPage<UCCancellationPolicyMetodo>(ListaUC, this);
        }

        public void AggiornaMetodo()
        {
            provider.AggiornaMetodo(MetodoCorrente);
            EsciPage();
        }

        public void CancellaMetodo()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaMetodo(MetodoCorrente);
            EsciPage();
        }

        /// <summary>
        /// Adds a period through a modal dialog that receives this view model. Once the dialog
        /// returns true, PeriodoCorrente is taken as the new period: it is named from ListaMetodi,
        /// sent to the provider and appended. A cancelled dialog changes no period, although a new
        /// policy has already been saved by then.
        /// </summary>
        internal void AggiungiPeriodo()
        {
            // Devo avere un Id della sequenza per aggiungere il Periodo
            if (SequenzaCorrente.Id == 0)
                provider.AggiornaSequenza(SequenzaCorrente);
            WPFCancellationPolicyPeriodo fscd = new WPFCancellationPolicyPeriodo(this);
            fscd.ShowDialog();
            // DialogResult is bool?, so both false and null stop here.
            if (fscd.DialogResult != true) return;

            // Same lookup as VediPageSequenza, so a new period shows bridator method name without a
            // reload.
            PeriodoCorrente.Descrizione = ListaMetodi.First(x => x.Id == PeriodoCorrente.IdCancellationPolicyMetodi).Descrizione;
            provider.AggiungiPeriodo(PeriodoCorrente);
            SequenzaCorrente.ListaPeriodi.Add(PeriodoCorrente);
            // Rebuilds the list sorted by GiorniAnticipo and assigns it through the setter, so the
            // view receives a ListaPeriodi change. Example: existing 7 and 30 with a new 14
            // appended give 7, 30, 14, which is reordered to 7, 14, 30.
            SequenzaCorrente.ListaPeriodi = new(SequenzaCorrente.ListaPeriodi.OrderBy(o => o.GiorniAnticipo));
        }

        internal void CancellaPeriodo()
        {
            // Here Yes is the default button, unlike the policy and method deletes.
            if (MessageBox.Show("Confermi la cancellazione del periodo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;
            provider.CancellaPeriodo(PeriodoCorrente);
            // Removes the period from the same collection the view shows, so its row disappears
            // without a reload.
            SequenzaCorrente.ListaPeriodi.Remove(PeriodoCorrente);
        }
    }
}
