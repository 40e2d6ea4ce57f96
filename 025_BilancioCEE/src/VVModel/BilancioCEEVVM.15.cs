/*
 * Builds WPF tree views of two balance-sheet taxonomies from in-memory lists and maintains their
 * per-year data through `provider`. `CaricaTreeView` and `CaricaTreeViewNI` clear a tree control
 * and rebuild it. They recurse through `treenodi` and `treenodini` by `IdParent`. The NI loader
 * first copies each scheme's parent and order for the current `Esercizio` onto the scheme objects,
 * so the recursion sees that year's shape. `DuplicaTassonomiaNi`, `CancellaTassonomiaNiAnno` and
 * `NuovaTassonomia` write or delete rows through `provider` and then reload the lists they
 * changed, because the trees and later lookups read only those lists. `ImportaTassonomia` feeds a
 * dated set of taxonomy files to `LetturaXml` and redraws the main tree.
 */
using Controlli;
using Libreria;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

using BilancioCEE.DataAccess;
using BilancioCEE.Model;

namespace BilancioCEE.VVModel
{
    public partial class BilancioCEEVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Imposta id prospetto
        /// </summary>
        public void ImpostaProspetto()
        {
            var win = new InputBox("Id prospetto", TipoTexbox.Numerico, 5);
            win.ShowDialog();
            // When the dialog returns an empty value, IdProspetto keeps bridator current value.
            if (!string.IsNullOrEmpty(win.Valore.ToString())) TaxAnnoModifica.IdProspetto = Convert.ToInt32(win.Valore);
        }

        /// <summary>
        /// Carica il treee view della tassonomia
        /// </summary>
        public void CaricaTreeView(Controlli.TreeView TreeTassonomia)
        {
            // Clearing the items and replacing `TassonomiaTreeView` means a repeated load does not
            // add nodes twice.
            TreeTassonomia.Items.Clear();
            TassonomiaTreeView = new ObservableCollection<Tassonomiabilanci>();
            // First throws if `ListaTassonomia` has no row with `Tipo` null for `TipoBilancio`.
            // That root row is never drawn; only its children become top-level nodes.
            var tass = ListaTassonomia.First(x => x.Tassonomia == TipoBilancio && x.Tipo == null);
            // The `OrdineVisualizzazione` != 0 filter applies only at this top level; `treenodi`
            // draws children regardless of their order value.
            IOrderedEnumerable<Tassonomiabilanci> tassList = ListaTassonomia.Where(x => x.Tassonomia == TipoBilancio && x.IdParent == tass.Id && x.OrdineVisualizzazione != 0).OrderBy(o => o.OrdineVisualizzazione);
            foreach (var item in tassList)
            {
                if (item.Id != 0)
                {
                    TreeViewItem li = new TreeViewItem();
                    li.Name = "Tree" + item.Id.ToString();
                    li.Header = FunzioniStringhe.PadRight(item.Descrizione, 300, ' ');
                    li.IsExpanded = true;
                    // `Tag` holds the model row itself, so a selected node leads straight back to
                    // its `Tassonomiabilanci` entry.
                    li.Tag = item;
                    // The subtree is built before the node is attached. `TassonomiaTreeView`
                    // therefore receives every descendant before its ancestor. For a root with one
                    // child, the child is added first, then the root.
                    treenodi(li, item.Id);
                    TreeTassonomia.Items.Add(li);
                    TassonomiaTreeView.Add(item);
                }
            }
        }

        /// <summary>
        /// Disegna i nodi dei treee view
        /// </summary>
        private void treenodi(TreeViewItem li, int idparent)
        {
            // Children are matched on `IdParent` alone, with no `Tassonomia` filter, so any row in
            // `ListaTassonomia` pointing at this id is drawn. Recursion ends only where a row has
            // no children; a cycle in the `IdParent` chain would never end.
            var tassList = ListaTassonomia.Where(x => x.IdParent == idparent).OrderBy(o => o.OrdineVisualizzazione);
            foreach (var item in tassList)
            {
                TreeViewItem li1 = new TreeViewItem();
                li1.Name = "Tree" + item.Id.ToString();
                li1.Header = FunzioniStringhe.PadRight(item.Descrizione, 300, ' ');
                li1.IsExpanded = true;
                li1.Tag = item;
                treenodi(li1, item.Id);
                li.Items.Add(li1);
                // As at the top level, each row is added after its own descendants.
                TassonomiaTreeView.Add(item);
            }
        }

        /// <summary>
        /// Carica il treeview della tassonomia NI
        /// </summary>
        public void CaricaTreeViewNI(Controlli.TreeView TreeTassonomiani)
        {
            TreeTassonomiani.Items.Clear();
            // For every CEE scheme with a row for `Esercizio`, that row's `IdParent` and `Ordine`
            // overwrite the scheme's own. A scheme without such a row keeps whatever values it
            // already held.
            foreach (var item in ListaProspettiNI.Where(x=>x.TipoBilancio == ProfiloNi.TipoBilancioCEE))
            {
                if (item.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == Esercizio)!=null)
                {
                    var ProsEsercizio = item.ListaProspettiEsercizio.First(x => x.Esercizio == Esercizio);
                    item.IdParent = ProsEsercizio.IdParent;
                    item.Ordine = ProsEsercizio.Ordine;
                }
                
            }
            // Roots are the CEE schemes whose `IdParent` is null after the copy above, ordered by
            // the year's `Ordine`.
            IOrderedEnumerable<Prospettini> tassList = ListaProspettiNI.Where(x => x.IdParent == null && x.TipoBilancio == ProfiloNi.TipoBilancioCEE).OrderBy(o => o.Ordine);

            foreach (var item in tassList)
            {
                var ProspEsercizio = item.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == Esercizio);
                // A scheme with no row for Esercizio is skipped, and so is bridator whole subtree.
                if (ProspEsercizio != null)
                {
                    TreeViewItem li = new TreeViewItem();
                    li.Name = "Tree" + item.Id.ToString();
                    li.Header = item.Descrizione.Trim();
                    li.IsExpanded = true;
                    li.Tag = item;
                    // `Id.Value` throws if a drawn scheme has a null `Id`.
                    treenodini(li, item.Id.Value);
                    TreeTassonomiani.Items.Add(li);
                }
            }
            
        }

        /// <summary>
        /// Disegna i nodi dei treee view
        /// </summary>
        private void treenodini(TreeViewItem li, int idparent)
        {
            // Like `treenodi`, the children are chosen by `IdParent` only. A child with no row for
            // `Esercizio` is left out together with its whole subtree.
            var tassList = ListaProspettiNI.Where(x => x.IdParent == idparent).OrderBy(o => o.Ordine);
            foreach (var item in tassList)
            {
                var ProspEsercizio = item.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == Esercizio);
                if (ProspEsercizio != null)
                {
                    TreeViewItem li1 = new TreeViewItem();
                    li1.Name = "Tree" + item.Id.ToString();
                    li1.Header = item.Descrizione.Trim();
                    li1.IsExpanded = true;
                    li1.Tag = item;
                    treenodini(li1, item.Id.Value);
                    li.Items.Add(li1);
                }
            }
        }

        /// <summary>
        /// Copies every per-year NI row of a year typed by the user onto the current `Esercizio`,
        /// replacing what that year already had, and then redraws the NI tree.
        /// </summary>
        internal void DuplicaTassonomiaNi()
        {
            var win = new InputBox("Anno di importazione", TipoTexbox.Numerico,4);
            win.ShowDialog();
            int anno = 0;
            // An empty entry leaves `anno` at 0, and the method then ends without changing
            // anything.
            if (!string.IsNullOrEmpty(win.Valore.ToString())) anno = win.ValoreIntero;
            if (anno != 0)
            {
                foreach (var prospetto in ListaProspettiNI.Where(x => x.TipoBilancio == ProfiloNi.TipoBilancioCEE))
                {
                    // For each source row, the scheme's existing row for `Esercizio` is deleted
                    // and a copy of the source is saved. The copy has `Id` reset to 0 and the year
                    // set to `Esercizio`, so it does not reuse the source row's key.
                    foreach (var item in prospetto.ListaProspettiEsercizio.Where(x => x.Esercizio == anno))
                    {
                        var esistente = prospetto.ListaProspettiEsercizio.FirstOrDefault(x => x.Esercizio == Esercizio);
                        if (esistente != null) provider.CancellaProspettoNiAnno(esistente);
                        var nuovo = new Prospettiniesercizio();
                        GestioneDB.CopiaProprieta(item, nuovo);
                        nuovo.Id = 0;
                        nuovo.Esercizio = Esercizio;
                        provider.AggiornaProspettoNiAnno(nuovo);
                    }
                }
                // Every taxonomy year row for `Esercizio` is deleted before the rows of `anno` are
                // copied in, so the target year ends up holding only copies.
                foreach (var es in ListaTassonomiaNIEsercizio.Where(x=>x.Anno == Esercizio))
                {
                    provider.CancellaTassonomiaNiAnno(es);
                }
                ListaTassonomiaNI = provider.GetTassonomiaNI();
                foreach (var es in ListaTassonomiaNIEsercizio.Where(x => x.Anno == anno))
                {
                    var nuovo = new Tassonomianiesercizio();
                    GestioneDB.CopiaProprieta(es, nuovo);
                    nuovo.Id = 0;
                    nuovo.Anno = Esercizio;
                    provider.AggiornaTassonomiaNiEsercizi(nuovo);
                }
                // Both lists are reloaded before `CaricaTreeViewNI`, which builds the tree only
                // from `ListaProspettiNI` and its year rows.
                ListaTassonomiaNIEsercizio = provider.GetTassonomiaNIEsercizio();
                ListaProspettiNI = provider.GetProspettiNI();
                CaricaTreeViewNI(UCBLTSNI.treeTassonomiani);
                System.Windows.MessageBox.Show("Duplicazione effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);

            }
        }

        internal void CancellaTassonomiaNiAnno()
        {
            // The dialog defaults to No, so only an explicit Yes deletes anything.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione? ", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // Scheme year rows are deleted only for CEE schemes, while the taxonomy year rows
                // below are deleted for `Esercizio` without any type filter.
                foreach (var prospetto in ListaProspettiNI.Where(x => x.TipoBilancio == ProfiloNi.TipoBilancioCEE))
                {
                    foreach (var item in prospetto.ListaProspettiEsercizio.Where(x => x.Esercizio == Esercizio))
                    {
                        provider.CancellaProspettoNiAnno(item);
                    }
                }
                foreach (var es in ListaTassonomiaNIEsercizio.Where(x => x.Anno == Esercizio))
                {
                    provider.CancellaTassonomiaNiAnno(es);
                }
                // Reloading before the redraw makes the deleted year's schemes disappear from the
                // tree.
                ListaTassonomiaNIEsercizio = provider.GetTassonomiaNIEsercizio();
                ListaProspettiNI = provider.GetProspettiNI();
                CaricaTreeViewNI(UCBLTSNI.treeTassonomiani);
                System.Windows.MessageBox.Show("Cancellazione effettuata", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            }
        }

        internal void ImportaTassonomia()
        {
            // First throws unless a year row exists for this taxonomy and year with
            // `DataTassonomia` set.
            var dattax = ListaTassonomieEsercizi.First(x => x.Tassonomia == TipoBilancio && x.Anno == Esercizio && x.DataTassonomia != null);
            // Month and day are not zero-padded, so month 3 and day 5 give "3-5" rather than
            // "03-05". File names below use the same pattern and must match it.
            string path = @"\\fileserver.example\esterno\archivio\Bilancio\" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + @"\Tassonomia";

            // Only CEEA and MICRO read any files. CEE, FINA and any other value skip straight to
            // the message and the redraw.
            switch (TipoBilancio)
            {

                case "CEE":
                    break;
                case "CEEA":
                case "MICRO":
                    string xpresbb = "itcc-ci-pre-spabb-" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + ".xml";
                    // Three statement parts are read, each as a presentation file followed by its
                    // calculation file, and then the label file and the schema. The `pre` calls
                    // pass a different letter and number per part; the other calls pass null and
                    // 0.
                    LetturaXml(path, xpresbb, "pre", "P", 1);
                    string xcalspabbl = "itcc-ci-cal-spabb-" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + ".xml";
                    LetturaXml(path, xcalspabbl, "cal", null, 0);

                    string xpre = "itcc-ci-pre-co-" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + ".xml";
                    LetturaXml(path, xpre, "pre", "O", 2);

                    string xcal = "itcc-ci-cal-co-" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + ".xml";
                    LetturaXml(path, xcal, "cal", null, 0);


                    string xpsbce = "itcc-ci-pre-ceabb-" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + ".xml";
                    LetturaXml(path, xpsbce, "pre", "E", 3);

                    string xcalbce = "itcc-ci-cal-ceabb-" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + ".xml";
                    LetturaXml(path, xcalbce, "cal", null, 0);


                    string xdes = "itcc-ci-lab-it-" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + ".xml";
                    LetturaXml(path, xdes, "lab", null, 0);


                    string xFile = "itcc-ci-" + dattax.DataTassonomia.Value.Year + "-" + dattax.DataTassonomia.Value.Month + "-" + dattax.DataTassonomia.Value.Day + ".xsd";
                    LetturaXml(path, xFile, "gen", null, 0);

                    break;
                case "FINA":
                    break;
            }

            // The message reports how many year rows for this taxonomy and year are in
            // `ListaTassonomieEsercizi` after the import.
            System.Windows.MessageBox.Show("Import terminato " + ListaTassonomieEsercizi.Where(x => x.Tassonomia == TipoBilancio && x.Anno == Esercizio).Count());
            CaricaTreeView(UCBLTS.treeTassonomia);

        }

        /// <summary>
        /// Crea nuova tassonomia
        /// </summary>
        internal void NuovaTassonomia()
        {
            string TassonomiaOrigine = string.Empty;
            string TassonomiaNuova = string.Empty;
            //Chiedo la tassonomia origine
            var win = new InputBox("Tassonomia origine", TipoTexbox.Testo, 10);
            win.ShowDialog();
            // An empty entry in either box returns before anything is deleted or created.
            if (string.IsNullOrEmpty(win.Valore.ToString())) return;
            TassonomiaOrigine = win.Valore.ToString();
            //Chiedo la tassonomia di destinazione
            win = new InputBox("Tassonomia nuova", TipoTexbox.Testo, 10);
            win.ShowDialog();
            if (string.IsNullOrEmpty(win.Valore.ToString())) return;
            TassonomiaNuova = win.Valore.ToString();
            TassonomiaOrigine = TassonomiaOrigine.ToUpper();
            TassonomiaNuova = TassonomiaNuova.ToUpper();
            //Verifico se è corretto
            if (System.Windows.MessageBox.Show("Confermi la creazione della tassonomia " + TassonomiaNuova.Trim() + " dalla tassonomia " + TassonomiaOrigine, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.No) return;

            // Both collections are snapshots taken before any deletion. The loops below are
            // therefore unaffected by provider calls and by the later reassignment of `tassdest`.
            var tassorigine = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == TassonomiaOrigine));
            var tassdest = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == TassonomiaNuova));
            //cancello la tassonomia e il suo esercizio
            foreach (var item in tassdest)
            {
                // Year rows of every destination row are deleted. The rows themselves are deleted
                // too, except the root (`Tipo` null), which is kept and becomes the parent of the
                // copies.
                foreach (var item1 in ListaTassonomieEsercizi.Where(x => x.IdTassonomia == item.Id))
                {
                    provider.CancellaTassonomiaAnno(item1);
                }
                if (item.Tipo != null) provider.CancellaTassonomia(item);
            }
            //prendo id parent
            tassdest = new ObservableCollection<Tassonomiabilanci>(ListaTassonomie.Where(x => x.Tassonomia == TassonomiaNuova && x.Tipo == null));
            // `tassdest` is rebuilt from the unreloaded `ListaTassonomie`, keeping only the root.
            // First throws if the destination taxonomy has no root, so it must already exist.
            int idfake = tassdest.First().Id;
            int idparent = tassorigine.First(x => x.Tipo == null).Id;
            var tassparent = tassdest.First(x => x.Tipo == null);
            // Setting the destination root's `IdOld` to the origin root id lets the remapping loop
            // move top-level children from the origin root to the destination root.
            tassparent.IdOld = idparent;
            var tassnew = new ObservableCollection<Tassonomiabilanciesercizi>();
            //creo la tassonomia
            foreach (var item in tassorigine)
            {
                Tassonomiabilanci ctnew = new Tassonomiabilanci();
                // A non-root row is copied with `IdOld` holding its original `Id` and `Id` set to
                // 0. The code after the save reads `ctnew.Id` as the new row's key.
                if (item.Tipo != null)
                {
                    ctnew = new Tassonomiabilanci();
                    GestioneDB.CopiaProprieta(item, ctnew);
                    ctnew.IdOld= ctnew.Id;
                    ctnew.Id = 0;
                    ctnew.Tassonomia = TassonomiaNuova;
                    // The code keeps bridator suffix and takes the new taxonomy as bridator prefix. With
                    // origin "CEE" and new "CEEA", "CEE.A.1" becomes "CEEA.A.1". Substring assumes
                    // every CodiceCompleto is at least as long as the origin code.
                    if (!string.IsNullOrEmpty(ctnew.CodiceCompleto)) ctnew.CodiceCompleto = TassonomiaNuova.Trim() + ctnew.CodiceCompleto.Substring(TassonomiaOrigine.Length);
                    provider.AggiornaTassonomia(ctnew);
                    tassdest.Add(ctnew);
                }
                else
                {
                    ctnew = new Tassonomiabilanci();
                    // For the origin root, `ctnew` becomes a copy of the destination root. The
                    // origin root's year rows are therefore attached to the destination root's
                    // `Id`.
                    GestioneDB.CopiaProprieta(tassparent, ctnew);
                }
                //creo l'esercizio
                foreach (var itemt in ListaTassonomieEsercizi.Where(x => x.IdTassonomia == item.Id && x.Anno >= 2015))
                {
                    Tassonomiabilanciesercizi taxeserc = new Tassonomiabilanciesercizi();
                    GestioneDB.CopiaProprieta(itemt, taxeserc);
                    taxeserc.IdTassonomia = ctnew.Id;
                    taxeserc.IdOld = ctnew.Id;
                    taxeserc.Id = 0;
                    provider.AggiornaTassonomiaEsercizi(taxeserc);
                    tassnew.Add(taxeserc);
                };
            }

            //Aggiusto i parent level 2
            foreach (var item in tassdest.Where(x => x.IdOld != 0))
            {
                foreach (var item1 in tassdest.Where(x => x.IdParent == item.IdOld))
                {
                    item1.IdParent = item.Id;
                    provider.AggiornaTassonomia(item1);
                }
                foreach(var item1 in tassnew.Where(x => x.IdTotale == item.IdOld))
                {
                    item1.IdTotale = item.Id;
                    provider.AggiornaTassonomiaEsercizi(item1);
                }

            }

            // Both lists are reloaded so later lookups and tree loads see the new taxonomy and its
            // year rows.
            ListaTassonomie = provider.GetTassonomie();
            ListaTassonomieEsercizi = provider.GetTassonomieEsercizi();

            System.Windows.MessageBox.Show("Fine creazione nuova tassonomia", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}
