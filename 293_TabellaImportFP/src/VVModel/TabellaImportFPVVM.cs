/*
 * Holds the state behind the import-table list and detail controls: the rows read from parameter
 * table IMPFP, the row being edited, the chosen supplier and the fixed choice lists. Aggiungi and
 * Modifica set the current row and show the detail control through the ListaUC stack, which Page1
 * must assign first. Aggiorna and Cancella persist through TabellaParametri and, on success,
 * reload the rows and pop back to the list. Property setters raise PropertyChanged so bound
 * controls refresh.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using GestioneAnagrafica.Model;
using LibreriaModelStampe.Model;
using LibreriaContabilita.DataAccess;
using System.Windows;
using TabellaImportFP.DataAccess;
using Libreria;

namespace TabellaImportFP.VVModel
{
    using TabellaImportFP = LibreriaModelStampe.Model.TabellaImportFP;

    public class TabellaImportFPVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack of controls passed to InfoPage; Page1 assigns it, not the constructor.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private TabellaImportFPProvider provider;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiImport { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoCarico { get; set; }

        public ObservableCollection<ClientiFornitori> ListaFornitori { get; set; }

        /// <summary>
        /// Row shown in the detail control; after Modifica it is the same object held in the list.
        /// </summary>
        private TabellaImportFP itemcorrente;
        public TabellaImportFP ItemCorrente
        {
            get { return itemcorrente; }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        private ObservableCollection<TabellaImportFP> listaTabellaImportFP;
        public ObservableCollection<TabellaImportFP> ListaTabellaImportFP
        {
            get { return listaTabellaImportFP; }
            set
            {
                listaTabellaImportFP = value;
                OnPropertyChanged("ListaTabellaImportFP");
            }
        }

        private ClientiFornitori itemclifor;
        public ClientiFornitori ItemClifor
        {
            get { return itemclifor; }
            set
            {
                itemclifor = value;
                OnPropertyChanged("ItemClifor");
            }
        }

        /// <summary>
        /// Flags for the TXT and FE import types, set as a pair by Aggiungi and the detail
        /// control's combo handler.
        /// </summary>
        private bool swtxt;
        public bool swTXT
        {
            get { return swtxt; }
            set
            {
                swtxt = value;
                OnPropertyChanged("swTXT");
            }
        }

        private bool swfe;
        public bool swFE
        {
            get { return swfe; }
            set
            {
                swfe = value;
                OnPropertyChanged("swFE");
            }
        }

        // Ctor
        public TabellaImportFPVVM(TabellaImportFPProvider provider)
        {
            this.provider = provider;

            ListaTipiImport = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiImport.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "TXT", Descrizione = "TXT" });
            ListaTipiImport.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "FE", Descrizione = "Fattura elettronica" });

            ListaTipoCarico = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoCarico.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "P", Descrizione = "Pezzi" });
            ListaTipoCarico.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "C", Descrizione = "Confezione" });

            // Supplier list that Modifica searches to find the row's supplier.
            ListaFornitori = ArchiviProvider.GetClientiFornitori(0);

            LeggiTabelle();
        }

        private void LeggiTabelle()
        {
            // Replaces the whole collection rather than editing it, so the setter notifies the
            // list binding.
            ListaTabellaImportFP = Libreria.TabellaParametri.LetturaTabella<TabellaImportFP>("IMPFP", new TabellaImportFP());
        }

        public void Aggiungi()
        {
            // New rows default to TXT import, prices not VAT-inclusive, and loading by pieces (P).
            ItemCorrente = new TabellaImportFP();
            ItemCorrente.TipoImport = "TXT";
            ItemCorrente.swPrezziIvati = false;
            ItemCorrente.TipoCarico = "P";

            swTXT = true;
            swfe = false;

            VediPageGestione();
        }

        public void Modifica(TabellaImportFP item)
        {
            ItemCorrente = new TabellaImportFP();
            ItemCorrente = item;
            // Row codes are supplier numbers written as six digits, so supplier 42 matches
            // "000042"; First throws if no supplier matches.
            ItemClifor = ListaFornitori.First(x => x.Codice.ToString("000000") == item.Codice);
            VediPageGestione();
        }

        public void Aggiorna()
        {
            // Stores the chosen supplier in the same six-digit form that Modifica matches on.
            ItemCorrente.Codice = ItemClifor.Codice.ToString("000000");

            // Rejects a second row with the same supplier and import type. The Id test skips the
            // row itself, so one supplier may have one TXT row and one FE row. A rejected or
            // failed save keeps the detail control open.
            if (ListaTabellaImportFP.Where(z => z.Codice == ItemCorrente.Codice &&
                                                z.TipoImport == ItemCorrente.TipoImport &&
                                                z.Id != ItemCorrente.Id).Count() > 0)
            {
                MessageBox.Show("Attenzione! Fornitore già presente.", Libreria.InfoGlobali.TitoloMessaggio);
            }
            else
            {
                if (!TabellaParametri.AggiornaTabella(ItemCorrente, "IMPFP"))
                    return;

                EsciPageGestione();
            }
        }

        public void Cancella()
        {
            // No is the default button; only a confirmed, successful delete closes the detail
            // control.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (!TabellaParametri.CancellaTabella(ItemCorrente.Id))
                return;

            EsciPageGestione();
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public event PropertyChangedEventHandler PropertyChanged;

        public void EsciPageGestione()
        {
            // Reloads before popping so the list shows rows just saved or deleted.
            LeggiTabelle();
            Libreria.InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            Libreria.InfoPage.VediPage<UCTabellaImportFPGestione>(ListaUC, this);
        }

    }
}
