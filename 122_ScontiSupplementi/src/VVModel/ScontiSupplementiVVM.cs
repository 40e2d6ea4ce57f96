/*
 * View model shared by the list control and the edit control of the discount/supplement screen.
 * CaricaSS fills ListaReparti and ListaSS from the provider and wraps ListaSS in ListaSSView,
 * which the description filter works on. SSCorrente is the item being edited, and ListaUC is the
 * navigation stack handed to InfoPage. The commands call NuovoSS, AggiornaSS, CancellaSS, Esci and
 * Chiudi, and save and delete are enabled only for a suitable SSCorrente. Saving and deleting go
 * straight to the provider and then call Esci.
 */
using Libreria;
using Controlli.Command;
using ScontiSupplementi.Model;
using System.Collections.ObjectModel;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Controls;
using System.ComponentModel;
using System.Windows.Data;
using ScontiSupplementi.DataAccess;
using Libreria.GestioneTabelle;

namespace ScontiSupplementi.VVModel
{
    public class ScontiSupplementiVVM : ZENRELORModel
    {
        public DelegateCommand ChiudiCommand { get; private set; }

        public DelegateCommand EsciCommand { get; private set; }

        public DelegateCommand NuovoSSCommand { get; private set; }

        public DelegateCommand AggiornaSSCommand { get; private set; }

        public DelegateCommand CancellaSSCommand { get; private set; }

        // Stack di navigazione
        public Stack<UserControl> ListaUC;

        // per il filtro della ListaSS
        string descrizssfiltro;
        public string DescrizSSFiltro
        {
            get
            {
                return descrizssfiltro;
            }
            set
            {
                descrizssfiltro = value;
                // Assigning Filter again makes the view refresh with the new text. ListaSSView
                // must already exist, so CaricaSS has to run before this setter is used.
                ListaSSView.Filter = new Predicate<object>(ListaSSFiltroDati);
                OnPropertyChanged("DescrizSSFiltro");
            }
        }

        ObservableCollection<Tabelle> listatipi;
        public ObservableCollection<Tabelle> ListaTipi
        {
            get
            {
                return listatipi;
            }
            set
            {
                listatipi = value;
                OnPropertyChanged("ListaTipi");
            }
        }

        Scontisupplementi sscorrente;
        public Scontisupplementi SSCorrente
        {
            get
            {
                return sscorrente;
            }
            set
            {
                sscorrente = value;
                OnPropertyChanged("SSCorrente");
            }
        }

        ObservableCollection<Reparti> listareparti;
        public ObservableCollection<Reparti> ListaReparti
        {
            get
            {
                return listareparti;
            }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }

        ObservableCollection<Scontisupplementi> listass;
        public ObservableCollection<Scontisupplementi> ListaSS
        {
            get
            {
                return listass;
            }
            set
            {
                listass = value;
                OnPropertyChanged("ListaSS");
            }
        }

        // lista da usare x raggruppare, ordinare e filtrare
        public ICollectionView ListaSSView;

        ScontiSupplementiProvider provider;

        public ScontiSupplementiVVM(ScontiSupplementiProvider provider)
        {
            this.provider = provider;
            if (ListaTipi == null)
            {
                ListaTipi = new ObservableCollection<Tabelle>();
                ListaTipi.Add(new Tabelle { Id = 0, Codice = "P", Descrizione = "Sconto percentuale" });
                ListaTipi.Add(new Tabelle { Id = 1, Codice = "I", Descrizione = "Sconto ad importo" });
                ListaTipi.Add(new Tabelle { Id = 2, Codice = "S", Descrizione = "Supplemento ad importo" });
            }

            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);
            NuovoSSCommand = new DelegateCommand(o => NuovoSS(), o => true);
            // Save needs a non-empty Descrizione, and delete needs an already stored item (Id
            // other than 0). Both are disabled while SSCorrente is null.
            AggiornaSSCommand = new DelegateCommand(o => AggiornaSS(), o => CanAggiornaSS());
            CancellaSSCommand = new DelegateCommand(o => CancellaSS(), o => CanCancellaSS());
        }

        public void CaricaSS()
        {
            ListaReparti = provider.GetCaricaReparti();
            ListaSS = provider.GetCaricaScontiSupplementi();
            // A new default view is built for each newly loaded collection. A filter set on the
            // previous view does not carry over until DescrizSSFiltro is assigned again.
            ListaSSView = CollectionViewSource.GetDefaultView(ListaSS);
        }

        bool ListaSSFiltroDati(object item)
        {
            Scontisupplementi o = (Scontisupplementi)item;
            // A null filter text hides every item instead of showing them all.
            if (o == null || DescrizSSFiltro == null)
                return false;

            // The match ignores case and looks for a substring. Filter "sup" keeps "Supplemento
            // cena" because both sides are upper-cased before Contains.
            return (o.Descrizione.ToUpper().Contains(DescrizSSFiltro.ToUpper()));
        }

        public void NuovoSS()
        {
            // A fresh item has Id 0, which AggiornaSS and the edit control treat as a new entry.
            SSCorrente = new Scontisupplementi();
            SSCorrente.swEarly = false;
            SSCorrente.swEvidenzaPrezzi = true;

            VediPageSSVisualizza();
        }

        public void VediPageSSVisualizza()
        {
            // Shows the edit control UCScontiSupplementi, bound to this view model, through the
            // ListaUC stack.
            InfoPage.VediPage<UCScontiSupplementi>(ListaUC, this);
        }

        bool CanAggiornaSS()
        {
            if (SSCorrente == null) return false;
            return (!string.IsNullOrEmpty(SSCorrente.Descrizione));
        }

        public void AggiornaSS()
        {
            // Only new items are checked for a duplicate Codice. The check is an exact,
            // case-sensitive comparison against the list loaded by CaricaSS, so "ab" and "AB"
            // count as different.
            if (SSCorrente.Id == 0)
            {
                Scontisupplementi o = ListaSS.FirstOrDefault(z => z.Codice == SSCorrente.Codice);
                if (o != null)
                {
                    System.Windows.MessageBox.Show("Attenzione sconto/supplemento già esistente.", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Warning);
                    return;
                }
            }

            // The provider writes the stored Id back into SSCorrente; ListaSS itself is not
            // changed here.
            provider.AggiornaScontiSupplementi(SSCorrente);
            Esci();
        }

        bool CanCancellaSS()
        {
            if (SSCorrente == null) return false;
            return (SSCorrente.Id != 0);
        }

        void CancellaSS()
        {
            // No is the default button, so pressing Enter cancels the deletion.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Warning, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                return;

            provider.CancellaScontiSupplementi(SSCorrente);
            Esci();
        }

        void Chiudi()
        {
            // Closes the whole page by its name through InfoGlobali, unlike Esci, which works on
            // the ListaUC stack.
            InfoGlobali.ChiudiPagina("ScontiSupplementi");
        }

        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }

    }
}
