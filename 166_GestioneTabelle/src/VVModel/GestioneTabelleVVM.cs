/*
 * Holds the list of types, the entries of the selected type and the item being edited. It forwards
 * saves and deletes to GestioneTabelleProvider, then mirrors them in its own lists. Navigation
 * uses the UserControl stack in ListaUC, which its owner must fill before any page change. Each
 * Vedi method pushes an edit page and swaps it into the Grid that holds the current page; each
 * Esci method pops it and puts the previous page back. NuovoItem, set by the Aggiungi and Modifica
 * methods, decides whether a save inserts or updates, and two import methods replace stored tables
 * from spreadsheets.
 */
using GestioneTabelle.DataAccess;
using GestioneTabelle.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace GestioneTabelle.VVModel
{
    public class GestioneTabelleVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Assigned here only in the TestoFiltro setter, so it stays null until filter text is
        /// first set.
        /// </summary>
        public ICollectionView ListaTabelleView;
        /// <summary>
        /// The top of the stack is the page on screen. It must hold at least one page before a Vedi
        /// call and two before an Esci call.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private Model.Tabelle? tabellacorrente;
        private Tipitabelle? tipotabellacorrente;
        private string? testofiltro;
        private GestioneTabelleProvider provider;
        private Tipitabelle? tipotabellafiltro;


        public event PropertyChangedEventHandler? PropertyChanged;

        /// <summary>
        /// Set from outside with no change notice. AggiungiTabelle takes the new entry's type from
        /// it, and GetTabelle loads its entries.
        /// </summary>
        public Tipitabelle TabellaSelezionata { get; set; }

        public Model.Tabelle? TabellaCorrente
        {
            get { return tabellacorrente; }
            set
            {
                tabellacorrente = value;
                OnPropertyChanged("TabellaCorrente");
            }
        }

        public Tipitabelle? TipotabellaCorrente
        {
            get { return tipotabellacorrente; }
            set
            {
                tipotabellacorrente = value;
                OnPropertyChanged("TipotabellaCorrente");
            }
        }

        public string? TestoFiltro
        {
            get { return testofiltro; }
            set
            {
                testofiltro = value;
                // Fetches the default view of whatever collection ListaTabelle holds at this
                // moment and reattaches the filter. Assigning Filter makes the view re-evaluate
                // its items, so each change of text updates the list.
                ListaTabelleView = CollectionViewSource.GetDefaultView(ListaTabelle);
                ListaTabelleView.Filter = ListaTabelleFiltro;
                OnPropertyChanged("TestoFiltro");
            }
        }

        public ObservableCollection<Model.Tabelle> ListaTabelle { get; set; }

        public ObservableCollection<Tipitabelle> ListaTipitabelle { get; set; }

        public Tipitabelle? TipoTabellaFiltro
        {
            get { return tipotabellafiltro; }
            set
            {
                tipotabellafiltro = value;
                OnPropertyChanged("TipoTabellaFiltro");
            }
        }
        /// <summary>
        /// Shared by both edit pages. It stays true from an Aggiungi call until the first
        /// successful save, and while true the Cancella methods only leave the page.
        /// </summary>
        public bool NuovoItem = false;


        /// <summary>
        /// Shows the first type's entries at start, so the provider must have loaded at least one
        /// type; otherwise indexing element 0 throws.
        /// </summary>
        public GestioneTabelleVVM(GestioneTabelleProvider provider)
        {
            this.provider = provider;
            ListaTipitabelle = this.provider.GetTipitabelle();
            ListaTabelle = this.provider.GetTabelle(ListaTipitabelle[0]);
        }



        /// <summary>
        /// Raising change notices for both lists lets bindings pick up a replaced collection, such
        /// as the one GetTabelle assigns.
        /// </summary>
        private void AggiornaStato()
        {
            OnPropertyChanged("ListaTabelle");
            OnPropertyChanged("ListaTipitabelle");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void AggiungiTipitabelle()
        {
            TipotabellaCorrente = new Tipitabelle();
            NuovoItem = true;
            VediPageGestioneTipitabelle();
        }

        public void ModificaTipitabelle(Tipitabelle item)
        {
            TipotabellaCorrente = item;
            NuovoItem = false;
            VediPageGestioneTipitabelle();
        }

        public void EsciPageGestioneTipitabelle()
        {
            // After the pop, the page on top is the one shown before VediPageGestioneTipitabelle,
            // and it goes back into the same Grid.
            UserControl uc = ListaUC.Pop();
            Grid gr = uc.Parent as Grid;
            gr.Children.Remove(uc);
            gr.Children.Add(ListaUC.Peek());
        }

        /// <summary>
        /// Pushes a new editing page onto the stack and replaces the current control in bridator Grid;
        /// the current control must already sit in a Grid, or gr is null.
        /// </summary>
        public void VediPageGestioneTipitabelle()
        {
            UserControl uc = ListaUC.Peek();
            UCGestioneTabelleGestioneTipitabelle ucg = new UCGestioneTabelleGestioneTipitabelle(this);
            ListaUC.Push(ucg);
            Grid gr = uc.Parent as Grid;
            gr.Children.Remove(uc);
            gr.Children.Add(ucg);
        }

        /// <summary>
        /// Checks run in order and stop at the first failure with a message: Tipo, then Id, must
        /// not already be listed, and then Tipo, Descrizione and a non-zero Id are required. A new
        /// type with Id 0 passes the Id check when no 0 is listed, but the last check refuses it.
        /// </summary>
        public void AggiornaTipitabelle()
        {
            // Duplicate checks only run on insert, because an edit keeps bridator own code and id
            // already in the list.
            if (NuovoItem && ListaTipitabelle.Where(z => z.Tipo == TipotabellaCorrente.Tipo).Count() > 0)
            {
                MessageBoxResult dr = MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (NuovoItem && ListaTipitabelle.Where(z => z.Id == TipotabellaCorrente.Id).Count() > 0)
            {
                MessageBoxResult dr = MessageBox.Show("Attenzione! Id già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (string.IsNullOrEmpty(TipotabellaCorrente.Descrizione) || string.IsNullOrEmpty(TipotabellaCorrente.Tipo) || TipotabellaCorrente.Id == 0)
            {
                MessageBoxResult dr = MessageBox.Show("Attenzione! Dati incompleti", InfoGlobali.TitoloMessaggio);
                return;
            }
            provider.AggiornaTipitabelle(TipotabellaCorrente, NuovoItem);
            if (NuovoItem)
            {
                // ListaTipitabelle is the provider's cached list itself, so this Add also updates
                // what later GetTipitabelle calls return.
                ListaTipitabelle.Add(TipotabellaCorrente);
            }
            // Clearing the flag makes a second save from the same, still open page update the row
            // just inserted, rather than insert it again.
            NuovoItem = false;
            AggiornaStato();
        }

        public void CancellaTipitabelle()
        {
            // An item not yet saved exists neither in the database nor in the list, so leaving the
            // page is enough to discard it.
            if (!NuovoItem)
            {
                provider.CancellaTipitabelle(TipotabellaCorrente);
                ListaTipitabelle.Remove(TipotabellaCorrente);
            }
            EsciPageGestioneTipitabelle();
            AggiornaStato();
        }

        internal void ModificaTabelle(Model.Tabelle tabelle)
        {
            TabellaCorrente = tabelle;
            NuovoItem = false;
            VediPageGestioneTabelle();
        }

        internal void AggiungiTabelle()
        {
            TabellaCorrente = new Model.Tabelle();
            // The new entry belongs to the type in TabellaSelezionata, which must be set before
            // this call.
            TabellaCorrente.IdTipitabelle = TabellaSelezionata.Id;
            NuovoItem = true;
            VediPageGestioneTabelle();
        }

        private void VediPageGestioneTabelle()
        {
            UserControl uc = ListaUC.Peek();
            UCGestioneTabelleGestioneTabelle ucg = new UCGestioneTabelleGestioneTabelle(this);
            ListaUC.Push(ucg);
            Grid gr = uc.Parent as Grid;
            gr.Children.Remove(uc);
            gr.Children.Add(ucg);
        }

        internal void GetTabelle()
        {
            // Swaps in a fresh collection filtered from the provider's cache. That cache is filled
            // at the provider's construction and not by AggiornaTabelle. The filter view is
            // reattached only on the next TestoFiltro change.
            ListaTabelle = provider.GetTabelle(TabellaSelezionata);
            AggiornaStato();
        }

        /// <summary>
        /// Same flow as AggiornaTipitabelle, but the duplicate Codice check covers only the
        /// selected type's entries. A new entry's Id is filled in by the provider during the save,
        /// before the entry is added to ListaTabelle.
        /// </summary>
        internal void AggiornaTabelle()
        {
            if (NuovoItem && ListaTabelle.Where(z => z.Codice == TabellaCorrente.Codice).Count() > 0)
            {
                MessageBoxResult dr = MessageBox.Show("Attenzione! Codice già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            if (string.IsNullOrEmpty(TabellaCorrente.Descrizione) || string.IsNullOrEmpty(TabellaCorrente.Codice))
            {
                MessageBoxResult dr = MessageBox.Show("Attenzione! Dati incompleti", InfoGlobali.TitoloMessaggio);
                return;
            }
            provider.AggiornaTabelle(TabellaCorrente, NuovoItem);
            if (NuovoItem)
            {
                ListaTabelle.Add(TabellaCorrente);
            }
            NuovoItem = false;
            AggiornaStato();
        }

        internal void CancellaTabelle()
        {
            if (!NuovoItem)
            {
                provider.CancellaTabelle(TabellaCorrente);
                ListaTabelle.Remove(TabellaCorrente);
            }
            EsciPageGestioneTabelle();
            AggiornaStato();
        }

        internal void EsciPageGestioneTabelle()
        {
            UserControl uc = ListaUC.Pop();
            Grid gr = uc.Parent as Grid;
            gr.Children.Remove(uc);
            gr.Children.Add(ListaUC.Peek());
        }

        private bool ListaTabelleFiltro(object item)
        {
            // The match is a case-insensitive substring test on Descrizione. With TestoFiltro
            // "edil", a Descrizione of "Settore Edile" passes, because "SETTORE EDILE" contains
            // "EDIL". A null or empty filter lets every item through.
            Model.Tabelle elem = (Model.Tabelle)item;
            if (elem == null) return false;
            if (!string.IsNullOrEmpty(TestoFiltro) && !(elem.Descrizione.ToUpper().Contains(TestoFiltro.ToUpper()))) return false;
            return true;
        }

        /// <summary>
        /// Reads sheet 2 as labour-contract codes and sheet 3 as CNEL contracts, each replacing bridator
        /// whole stored table; rows start at 2 and stop at the first blank key cell.
        /// </summary>
        internal void LeggiFileContratti()
        {
            // A null result ends the import; otherwise the first element is the path opened below.
            string[] dati = Varie.SceltaFile("xls*");
            if (dati == null) return;
            FileInfo info = new FileInfo(dati[0]);
            if (info.Name == null) return;
            FunzioniExcel fun = new FunzioniExcel(dati[0]);
            fun.CambiaFoglio(2);
            List<contrattiuniemens> listacont = new List<contrattiuniemens>();
            int ind = 2;
            object? cella = fun.LeggiCella("B" + ind.ToString());
            while (cella != null)
            {
                contrattiuniemens record = new contrattiuniemens();
                record.Codice = fun.LeggiCella("B" + ind.ToString()).ToString();
                record.Descrizione = fun.LeggiCella("C" + ind.ToString()).ToString();
                // Columns A, B and C are read without null checks, so every row the loop visits
                // must have them filled. D to G are optional and stay null when empty.
                record.Settore = fun.LeggiCella("A" + ind.ToString()).ToString();
                if (fun.LeggiCella("D" + ind.ToString()) != null)
                    record.CodiceCNEL = fun.LeggiCella("D" + ind.ToString()).ToString();
                if (fun.LeggiCella("E" + ind.ToString()) != null)
                    record.SettoreCNEL = fun.LeggiCella("E" + ind.ToString()).ToString();
                if (fun.LeggiCella("F" + ind.ToString()) != null)
                    record.MeseAttivazione = fun.LeggiCella("F" + ind.ToString()).ToString();
                if (fun.LeggiCella("G" + ind.ToString()) != null)
                    record.Riferimenti = fun.LeggiCella("G" + ind.ToString()).ToString();
                // A code repeated on later rows adds bridator description to the first row's, which
                // handles descriptions spread over several rows.
                if (listacont.FirstOrDefault(z => z.Codice == record.Codice) == null)
                    listacont.Add(record);
                else
                {
                    var tmp = listacont.FirstOrDefault(z => z.Codice == record.Codice);
                    tmp.Descrizione = tmp.Descrizione + " " + record.Descrizione;
                }
                ind += 1;
                cella = fun.LeggiCella("B" + ind.ToString());
            }
            // Sheet 2 is written to the database before sheet 3 is read, so the two tables are
            // replaced by separate saves.
            provider.AggiornaContrattiUniemens(listacont);
            fun.CambiaFoglio(3);
            List<Libreria.Model.contratticnel> listacontcnel = new List<Libreria.Model.contratticnel>();
            ind = 2;
            cella = fun.LeggiCella("A" + ind.ToString());
            while (cella != null)
            {
                Libreria.Model.contratticnel record = new Libreria.Model.contratticnel();
                record.Codice = fun.LeggiCella("A" + ind.ToString()).ToString();
                record.Descrizione = fun.LeggiCella("B" + ind.ToString()).ToString();
                if (fun.LeggiCella("C" + ind.ToString()) != null)
                    record.Area = fun.LeggiCella("C" + ind.ToString()).ToString();
                if (fun.LeggiCella("E" + ind.ToString()) != null)
                    record.Contraenti = fun.LeggiCella("E" + ind.ToString()).ToString();
                if (fun.LeggiCella("F" + ind.ToString()) != null)
                    record.Contraenti += fun.LeggiCella("F" + ind.ToString()).ToString();
                if (fun.LeggiCella("G" + ind.ToString()) != null)
                {
                    // Stores the first four characters of the third '/'-separated part times 100,
                    // plus the second part. The text "03/07/2021 00:00:00" splits into "03", "07"
                    // and "2021 00:00:00", giving 2021*100+7 = 202107.
                    string data = fun.LeggiCella("G" + ind.ToString()).ToString();
                    string[] campi = data.Split('/');
                    int giorno = Convert.ToInt16(campi[1]);
                    int anno = Convert.ToInt16(campi[2].Substring(0, 4));
                    record.MeseIniziale = anno * 100 + giorno;
                }
                if (fun.LeggiCella("H" + ind.ToString()) != null)
                {
                    string data = fun.LeggiCella("H" + ind.ToString()).ToString();
                    string[] campi = data.Split('/');
                    int giorno = Convert.ToInt16(campi[1]);
                    int anno = Convert.ToInt16(campi[2].Substring(0, 4));
                    record.MeseFinale = anno * 100 + giorno;
                }
                if (fun.LeggiCella("I" + ind.ToString()) != null)
                    record.UltimaVersione = fun.LeggiCella("I" + ind.ToString()).ToString();
                if (fun.LeggiCella("K" + ind.ToString()) != null)
                    record.Note = fun.LeggiCella("K" + ind.ToString()).ToString();
                if (listacontcnel.FirstOrDefault(z => z.Codice == record.Codice) == null)
                    listacontcnel.Add(record);
                else
                {
                    var tmp = listacontcnel.FirstOrDefault(z => z.Codice == record.Codice);
                    tmp.Descrizione = tmp.Descrizione + " " + record.Descrizione;
                }
                ind += 1;
                cella = fun.LeggiCella("A" + ind.ToString());
            }
            provider.AggiornaContrattiCNEL(listacontcnel);
            // The workbook is closed only after both sheets have been saved.
            fun.Close();
            MessageBox.Show("Fine aggiornamento contratti!");
        }

        /// <summary>
        /// Reads codes from column A and descriptions from column C of the sheet FunzioniExcel
        /// opens on, from row 2 to the first empty A cell, and merges repeated codes as
        /// LeggiFileContratti does. The workbook is closed before AggiornaSindacatiUniemens
        /// replaces the stored type-84 entries, and the final message gives the number of distinct
        /// codes.
        /// </summary>
        internal void LeggiFileSindacati()
        {
            string[] dati = Varie.SceltaFile("xls*");
            if (dati == null) return;
            FileInfo info = new FileInfo(dati[0]);
            if (info.Name == null) return;
            FunzioniExcel fun = new FunzioniExcel(dati[0]);

            List<Libreria.GestioneTabelle.Tabelle> listaimp = new List<Libreria.GestioneTabelle.Tabelle>();
            int ind = 2;
            object? cella = fun.LeggiCella("A" + ind.ToString());
            while (cella != null)
            {
                Libreria.GestioneTabelle.Tabelle record = new Libreria.GestioneTabelle.Tabelle();
                record.Codice = fun.LeggiCella("A" + ind.ToString()).ToString();
                record.Descrizione = fun.LeggiCella("C" + ind.ToString()).ToString();
                if (listaimp.FirstOrDefault(z => z.Codice == record.Codice) == null)
                    listaimp.Add(record);
                else
                {
                    var tmp = listaimp.FirstOrDefault(z => z.Codice == record.Codice);
                    tmp.Descrizione = tmp.Descrizione + " " + record.Descrizione;
                }
                ind += 1;
                cella = fun.LeggiCella("A" + ind.ToString());
            }
            fun.Close();
            provider.AggiornaSindacatiUniemens(listaimp);
            MessageBox.Show("Fine aggiornamento sindacati " + listaimp.Count.ToString());
        }

        
    }
}
