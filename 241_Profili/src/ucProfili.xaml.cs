/*
 * Edits one profile. The control binds to the shared view model, shows the modules of
 * ProfiloCorrente and, for the chosen module, builds a tree of checkboxes from its flat TabMenu
 * list through IdParent links. Clicking a checkbox copies its state down to all descendants and
 * recomputes each ancestor as checked, unchecked or partly checked (null). Choosing a module also
 * sets swModuloMagazzino for module 3 and disables the tree when the module is not selected.
 * ListaTabmen holds the entries of the module shown last, and the click handlers act on it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using Profili.Model;
using Profili.VVModel;

namespace Profili
{
    /// <summary>
    /// Logica di interazione per UCProfili.xaml
    /// </summary>
    public partial class UCProfili : UserControl
    {
        private ProfiliVVM model = null;
        private List<TabMenu> ListaTabmen = null;

        public UCProfili()
        {
            InitializeComponent();
        }

        public UCProfili(ProfiliVVM model)
        {
            this.InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            this.btnEspandi.Content = "E_spandi";

            // The default module decides which tree appears first, so ProfiloCorrente must be set
            // before this constructor runs.
            ModuliProfili mp = this.model.ProfiloCorrente.ListaModuli.FirstOrDefault(x => x.Moduli.Id == this.model.ProfiloCorrente.IdModuloPredefinito);
            if (mp != null)
            {
                MostraTreeView(mp.Moduli.Id);

                // Only module 3 drives swModuloMagazzino; for other modules it keeps its previous
                // value.
                if (mp.Moduli.Id == 3)
                {
                    if (mp.Moduli.Selezionato == true)
                        model.swModuloMagazzino = Visibility.Visible;
                    else
                        model.swModuloMagazzino = Visibility.Hidden;
                }
            }
        }

        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            CheckBox checkBox = sender as CheckBox;
            // Tag must hold a Moduli, otherwise the cast throws.
            Moduli moduli = (Moduli)checkBox.Tag;
            
            //richiamo la funzione per far comparire il menu del Modulo Selezionato
            MostraTreeView(moduli.Id);
        }

        private void MostraTreeView(int id)
        {
            // The tree is cleared first, so an id above 99 leaves it empty.
            treeView1.Items.Clear();
            if (id > 99)
                return;

            this.btnEspandi.Content = "E_spandi";

            TreeViewItem trtut = new TreeViewItem();
            trtut.Name = "Tutti";
            // "Tutti" is a TabMenu with Id 0 that is not in ListaTabmen, so bridator checkbox does not
            // cascade to the top-level entries.
            TabMenu tutti = new TabMenu();
            tutti.Descrizione = "Tutti";
            // Clicking Tutti runs CheckFigli with Id 0, which matches every top-level entry
            // (IdParent 0) and so sets the whole tree to its state; CheckPadre skips it because
            // its Id is 0.
            trtut.Header = AggiungiCheckBox(tutti, trtut);
            treeView1.Items.Add(trtut);

            // FirstOrDefault returns null when no module has this id, so the id must belong to a
            // module of the current profile.
            ListaTabmen = this.model.ProfiloCorrente.ListaModuli.FirstOrDefault(x => x.Moduli.Id == id).ListaTabmenu;
            // Top-level entries are those with IdParent 0, shown in Ordine order.
            List<TabMenu> liTab = ListaTabmen.Where(listamenu => listamenu.IdParent == 0).OrderBy(c => c.Ordine).ToList();
            foreach (TabMenu lm in liTab)
            {
                TreeViewItem mi = new TreeViewItem();
                mi.Name = "Menu" + lm.Id.ToString();
                treenodi(mi, lm.Id);
                mi.Header = AggiungiCheckBox(lm, mi);
                treeView1.Items.Add(mi);
            }
        }
        /// <summary>
        /// Recurses once per level; an entry that is bridator own ancestor would recurse without end.
        /// </summary>
        private void treenodi(TreeViewItem mi, int idparent)
        {
            List<TabMenu> liTab = ListaTabmen.Where(listamenu => listamenu.IdParent == idparent).OrderBy(c => c.Ordine).ToList();
            foreach (TabMenu lm in liTab)
            {
                TreeViewItem tra = new TreeViewItem();
                tra.Name = "Menu" + lm.Id.ToString();
                tra.Header = AggiungiCheckBox(lm, tra);
                treenodi(tra, lm.Id);
                mi.Items.Add(tra);
            }

        }
        private CheckBox AggiungiCheckBox(TabMenu item, TreeViewItem mi)
        {
            CheckBox checkBox = new CheckBox();
            checkBox.Click += new RoutedEventHandler(c_Click);

            checkBox.Content = item.Descrizione;
            // IsChecked binds two-way by default, so a click has already written true or false
            // into Selezionato when c_Click runs. Null comes only from CheckPadre, and TabMenu's
            // notifications refresh every checkbox whose entry the handlers change.
            checkBox.SetBinding(CheckBox.IsCheckedProperty, new System.Windows.Data.Binding("Selezionato"));
            checkBox.DataContext = item;
            checkBox.Tag = mi;
            return checkBox;

        }

        private void c_Click(object sender, RoutedEventArgs e)
        {
            CheckBox checkBox = sender as CheckBox;
            TabMenu tabmenu = checkBox.DataContext as TabMenu;
            CheckPadre(tabmenu);
            CheckFigli(tabmenu);

        }
        private void CheckPadre(TabMenu tabmenu)
        {
            // Id 0 is the Tutti entry, which has no parent to update.
            if (tabmenu.Id != 0)
            {
                TabMenu padre = ListaTabmen.FirstOrDefault(z => z.Id == tabmenu.IdParent);

                if (padre != null)
                {
                    // i counts all children and j those checked or partly checked. For example, 3
                    // children with 2 checked give i=3 and j=2, so the parent becomes null; 3 of 3
                    // leaves it true; 0 of 3 sets it false below.
                    int i = ListaTabmen.Where(z => z.IdParent == padre.Id).Count();
                    int j = ListaTabmen.Where(z => (z.IdParent == padre.Id) && (z.Selezionato == true || z.Selezionato == null)).Count();
                    padre.Selezionato = true;
                    if (i != j)
                        padre.Selezionato = null;

                    if (ListaTabmen.Where(z => (z.IdParent == padre.Id) && (z.Selezionato == true || z.Selezionato == null)).Count() == 0)
                        padre.Selezionato = false;

                    // Walks up until no entry has the IdParent id, as with IdParent 0 for
                    // top-level entries.
                    CheckPadre(padre);
                }
            }
        }

        private void CheckFigli(TabMenu tabmenu)
        {
            foreach (TabMenu tab in ListaTabmen.Where(z => z.IdParent == tabmenu.Id).ToList())
            {
                // The clicked state, null included, is copied depth-first to every descendant.
                tab.Selezionato = tabmenu.Selezionato;
                CheckFigli(tab);
            }
        }


        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageProfili();
        }

        private void btnEspandi_Click(object sender, RoutedEventArgs e)
        {
            bool verso = true;
            // The button caption doubles as the toggle state, compared without regard to case.
            if (string.Compare(this.btnEspandi.Content.ToString(), "E_spandi", true) == 0)
            {
                this.btnEspandi.Content = "C_omprimi";
            }
            else
            {
                this.btnEspandi.Content = "E_spandi";
                verso = false;
            }

            foreach (TreeViewItem item in this.treeView1.Items)
            {
                item.IsExpanded = verso;
                // Top-level items are set here, and EspandiComprimi applies the same value to
                // every nested level.
                EspandiComprimi(item, verso);
            }
        }
        private void EspandiComprimi(TreeViewItem item, bool verso)
        {
            foreach (TreeViewItem it in item.Items)
            {
                it.IsExpanded = verso;
                EspandiComprimi(it, verso);
            }
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.txtDescrizione.Focus();
        }

        private void TextBlock_MouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            TextBlock t = sender as TextBlock;
            // Only a TextBlock whose Tag carries a Moduli switches the tree; anything else is
            // ignored.
            Moduli moduli = t.Tag as Moduli;
            if (moduli == null)
                return;

            

            MostraTreeView(moduli.Id);

            // Ids above 99 leave the tree empty and skip the enablement and swModuloMagazzino
            // updates.
            if (moduli.Id > 99)
                return;

            //Utilizzo il Modulo
            treeView1.IsEnabled = true;


            if (moduli.Id == 3)
                model.swModuloMagazzino = Visibility.Visible;


            //Se il modulo non è selezionato disabilito il menu
            if (moduli.Selezionato == false)
            {
                treeView1.IsEnabled = false;

                if (moduli.Id == 3)
                    model.swModuloMagazzino = Visibility.Hidden;
            }
        }
    }
}
