/*
 * Drives the departments module: it loads departments from RepartiProvider, builds a tree of them
 * from their IdParent links, and opens the editing control for a new or existing record held in
 * ItemCorrente. Saving, deleting and merging go through the provider. Each successful save or
 * delete ends in EsciPageGestione, which reloads ListaReparti and steps back through the ListaUC
 * control stack. ItemCorrente is the state shared by the commands, the editing form and the merge
 * window, so Aggiungi or Modifica must set it before any of these run. Tree items are named "Tree"
 * plus the department Id, and the tree control parses that name back to find the selected record.
 */
using Controlli;
using Controlli.Command;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using Reparti.DataAccess;
using Reparti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using Libreria;
using Libreria.GestioneTabelle;

namespace Reparti.VVModel
{
    public class RepartiVVM : INotifyPropertyChanged
    {
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        public Stack<System.Windows.Controls.UserControl> ListaUC;
        private Reparti.Model.Reparti itemcorrente;
        private RepartiProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        public Reparti.Model.Reparti ItemCorrente
        {
            get { return itemcorrente; }
            set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
        }

        public ObservableCollection<Reparti.Model.Reparti> ListaReparti { get; private set; }
        public ObservableCollection<Reparti.Model.Reparti> ElencoReparti { get; set; }
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipireparto;
        public ObservableCollection<LibreriaContabilita.Model.Pianoconti> ListaSottoconti { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiReparto
        {
            get { return listatipireparto; }
            set { listatipireparto = value; OnPropertyChanged("ListaTipiReparto"); }
        }




        public bool NuovoItem = false;
        private ObservableCollection<RepartiAccorpabili> listarepartiaccorpabili;


        public ObservableCollection<RepartiAccorpabili> ListaRepartiAccorpabili
        {
            get { return listarepartiaccorpabili; }
            set { listarepartiaccorpabili = value; OnPropertyChanged("ListaRepartiAccorpabili"); }
        }




        public RepartiVVM(RepartiProvider provider)
        {
            this.provider = provider;
            ListaReparti = this.provider.GetReparti();
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, "E", "S", null);
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            ListaTipiReparto = GestoreTabelle.GetTabelle(75);
        }


        /// <summary>
        /// Saving is allowed while ItemCorrente reports valid. The model's column check sets
        /// IsValid to true on each lookup.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            return ItemCorrente.IsValid;
        }
        private bool AbilitaCancellaCommand()
        {
            bool v = true;
            // Deleting is blocked while any department names this one as parent, or when Id is 0,
            // a record not yet saved. Example: Id 5 with a child whose IdParent is 5 gives false.
            if (ListaReparti.Where(x => x.IdParent == ItemCorrente.Id).Count() > 0) v = false;
            if (ItemCorrente.Id == 0) v = false;
            return v;
        }

        public void CaricaTreeView(Controlli.TreeView TreeReparti)
        {
            TreeReparti.Items.Clear();

            // Roots are the records with no parent, sorted by description, and a record with Id 0
            // is left out. Children are searched only under nodes already placed, so records whose
            // IdParent points to an Id outside the tree never appear.
            var nodi = ListaReparti.Where(x => x.IdParent == null).OrderBy(o => o.Descrizione);
            foreach (var nodo in nodi)
            {
                if (nodo.Id != 0)
                {
                    System.Windows.Controls.TreeViewItem tn = new System.Windows.Controls.TreeViewItem();
                    tn.Name = "Tree" + nodo.Id.ToString();
                    tn.Header = nodo.Descrizione;
                    tn.IsExpanded = true;
                    treenodi(tn, nodo.Id);
                    TreeReparti.Items.Add(tn);
                }
            }
        }

        /// <summary>
        /// Recurses through children ordered by description. A cycle in IdParent would recurse
        /// without end; Aggiorna only blocks an item being bridator own parent.
        /// </summary>
        private void treenodi(System.Windows.Controls.TreeViewItem li, int idparent)
        {
            var nodi = ListaReparti.Where(x => x.IdParent == idparent).OrderBy(o => o.Descrizione);
            foreach (var nodo in nodi)
            {
                System.Windows.Controls.TreeViewItem tn = new System.Windows.Controls.TreeViewItem();
                tn.Name = "Tree" + nodo.Id.ToString();
                tn.Header = nodo.Descrizione;
                tn.IsExpanded = true;
                treenodi(tn, nodo.Id);
                li.Items.Add(tn);
            }
        }

        private void AggiornaStato()
        {
            // Only raises the change notice and does not rebuild the tree itself.
            OnPropertyChanged("ListaReparti");
        }


        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }


        public void Aggiungi()
        {
            // Starts a root-level record with IdParent left null. NuovoItem is passed to the
            // provider's Aggiorna to mark the record as new.
            ItemCorrente = new Reparti.Model.Reparti();
            NuovoItem = true;
            VediPageGestione();
        }

        public void Aggiungi(int id)
        {
            ItemCorrente = new Reparti.Model.Reparti();
            ItemCorrente.IdParent = id;
            NuovoItem = true;
            VediPageGestione();
        }

        public void Modifica(Reparti.Model.Reparti item)
        {
            // The fresh instance is replaced at once by item, so the form edits the very object
            // returned by GetGruppo.
            ItemCorrente = new Reparti.Model.Reparti();
            ItemCorrente = item;
            NuovoItem = false;
            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // Reloads from the provider before leaving, so the list shows what was stored. The
            // change notice comes last, after the control is removed from the stack.
            ListaReparti = provider.GetReparti();
            Libreria.InfoPage.EsciPage(ListaUC);
            AggiornaStato();
        }
        public void VediPageGestione()
        {
            Libreria.InfoPage.VediPage<UCRepartiGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {
            // Checked first, so an item set as bridator own parent is never saved.
            if (itemcorrente.IdParent == itemcorrente.Id)
            {
                MessageBox.Show("Impossibile definire se stesso come gruppo di appartenenza!", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }

            if (ListaReparti != null)
            {
                if (ItemCorrente.Id == 0)
                {
                    // Applies only to new records with TipoProduzione 1 or 4: if any existing
                    // department already has the same value, saving stops with a warning. Example:
                    // a new record with 4 is refused while one with 4 exists, and a value of 2 is
                    // not checked.
                    if (ItemCorrente.TipoProduzione == 1 || ItemCorrente.TipoProduzione == 4)
                    {
                        var x = ListaReparti.FirstOrDefault(z => z.TipoProduzione == ItemCorrente.TipoProduzione);
                        if (x != null)
                        {
                            MessageBox.Show("Attenzione esistono già i dati per questo reparto.", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Warning);
                            return;
                        }
                    }
                }
            }


            // When the provider reports failure, the form stays open and keeps the edits.
            if (provider.Aggiorna(ItemCorrente, NuovoItem) == false) return;
            EsciPageGestione();
        }

        public void Cancella()
        {
            // No is the default choice, and answering No leaves the record untouched.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No) return;


            if (provider.Cancella(ItemCorrente) == false) return;
            EsciPageGestione();
        }

        internal Reparti.Model.Reparti GetGruppo(int id)
        {
            return provider.GetGruppo(id);
        }

        /// <summary>
        /// Flattens the tree as shown into ElencoReparti for the report. Each entry carries only
        /// Descrizione, taken from the node header, so nodes missing from the tree are missing here
        /// too.
        /// </summary>
        internal void GetElenco(Controlli.TreeView treeView1)
        {
            ElencoReparti = new();
            ElencoReparti.Clear();
            foreach (System.Windows.Controls.TreeViewItem ti in treeView1.Items)
            {
                string spazi = "";
                Reparti.Model.Reparti x = new();
                x.Descrizione = ti.Header.ToString();
                ElencoReparti.Add(x);
                treelenco(ti, spazi);
            }
        }

        private void treelenco(System.Windows.Controls.TreeViewItem treeitem, string spazi)
        {
            // The prefix encodes depth: the first level below a root gets " - ", and each deeper
            // level adds three more leading spaces. Example: root A, child B and grandchild C give
            // "A", " - B" and "    - C".
            if (spazi == "")
                spazi = " - ";
            else
                spazi = "   " + spazi;
            foreach (System.Windows.Controls.TreeViewItem ti in treeitem.Items)
            {
                Reparti.Model.Reparti x = new Reparti.Model.Reparti();
                x.Descrizione = spazi + ti.Header.ToString();
                ElencoReparti.Add(x);
                treelenco(ti, spazi);
            }
        }


        public void Accorpa()
        {
            // Candidates are all departments except the current one, each wrapped unselected. The
            // modal window returns only after it closes, and an empty selection ends the method
            // with no change.
            ListaRepartiAccorpabili = new ObservableCollection<RepartiAccorpabili>();

            foreach (var x in ListaReparti.Where(x => x.Id != ItemCorrente.Id))
            {
                ListaRepartiAccorpabili.Add(new RepartiAccorpabili(x));
            }

            WPFRepartiAccorpa f = new WPFRepartiAccorpa(this);
            f.ShowDialog();

            if (ListaRepartiAccorpabili.Where(x => x.Selezionato).Count() == 0) return;

            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Warning, MessageBoxResult.OK) == MessageBoxResult.Cancel) return;
            Mouse.OverrideCursor = Cursors.Wait;

            // Makes one provider call per ticked department, passing that department's Id first
            // and the current department's Id second.
            foreach (var x in ListaRepartiAccorpabili.Where(x => x.Selezionato))
                provider.Accorpa(x.Id, ItemCorrente.Id);

            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Operazione Completata");

        }
    }
}
