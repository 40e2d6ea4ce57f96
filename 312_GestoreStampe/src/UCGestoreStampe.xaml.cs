/*
 * Lets the user browse the export folder on the shared server as a tree of checkboxes, filter it
 * by company, studio, year and month held in the view model, and then move, delete, zip or email
 * the checked files. LeggiDati rebuilds the whole tree from disk. Every node goes through
 * NuovoItemTreeView, which also appends an Elemento to model.ListaElementi, so that list and the
 * tree describe the same nodes. Each checkbox is bound to its Elemento's Selezionato, and the file
 * actions read the selection from ListaElementi rather than from the tree. After a move or delete
 * the tree is rebuilt, so the list stops naming files that are gone.
 */
using GestioneAnagrafica.Model;
using GestoreStampe.Model;
using GestoreStampe.VVModel;
using System;
using System.Collections;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Documents;
using System.IO;
using System.Linq;
using Libreria;

namespace GestoreStampe
{
    /// <summary>
    /// Interaction logic for UCGestoreStampe.xaml
    /// </summary>
    public partial class UCGestoreStampe : UserControl
    {
        /// <summary>
        /// Set only by the second constructor; most handlers below read it, so the view model must
        /// be supplied before they run.
        /// </summary>
        private GestoreStampeVVM model = null;

        public UCGestoreStampe()
        {
            InitializeComponent();
        }

        public UCGestoreStampe(GestoreStampeVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Makes the XAML bindings resolve against the same view model the code-behind reads
            // the filters from.
            DataContext = this.model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GestoreStampe");
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
         }

        /// <summary>
        /// The level passed to treenodi drives the filtering: 0 means a year or month folder still
        /// has to be found below, 99 means this folder matched and its whole subtree is shown, and
        /// 1 means show everything.
        /// </summary>
        private void LeggiDati()
        {
            treeView1.Items.Clear();
            // A fresh list drops the Elemento objects of the previous build, together with their
            // selection state.
            model.ListaElementi = new ObservableCollection<Elemento>();
            DirectoryInfo di = new DirectoryInfo("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport");
            foreach (var item in di.GetDirectories())
            {
                // Companies are matched on the zero-padded four-digit code inside the folder name,
                // so Codice 7 looks for "Azienda 0007".
                if(model.AziendaFiltro ==null || item.Name.Contains("Azienda " + model.AziendaFiltro.Codice.ToString("0000")))
                { 
                    bool swadd = true;
                    // With a studio filter set, a company folder is kept only if its company is
                    // found and belongs to that studio; folders not starting with "Azienda " skip
                    // this test. Substring(8, 4) takes the four characters after the
                    // eight-character prefix, so "Azienda 0042" gives code 42, and Convert.ToInt32
                    // throws if they are not digits.
                    if (item.Name.StartsWith("Azienda ") && model.StudioFiltro.Id != 0)
                    {
                        GestioneAnagrafica.Model.Aziende a = model.ListaAziende.FirstOrDefault(x => x.Codice == Convert.ToInt32(item.Name.Substring(8, 4)));
                        if (a == null || a.IdStudio != model.StudioFiltro.Id) swadd = false;
                    }
                    if(swadd)
                    { 
                        // Stays 0 whenever a year or month filter is set, so treenodi must find
                        // the matching period folder.
                        int livello = 0;
                        // With only a company filter, the company folder itself is the match, so
                        // bridator whole subtree is shown.
                        if (model.AziendaFiltro != null && model.MeseFiltro.IsNullOrZero() && model.AnnoFiltro.IsNullOrZero() && item.Name.Contains("Azienda " + model.AziendaFiltro.Codice.ToString("0000")))
                            livello = 99;
                        else if (model.AziendaFiltro == null && model.MeseFiltro.IsNullOrZero() && model.AnnoFiltro.IsNullOrZero())
                            livello = 1;
                        // Only the displayed name gets the company name appended; the full path
                        // kept in DescrizioneCompleta is unchanged.
                        string nomedir = item.Name;
                        if (item.Name.StartsWith("Azienda "))
                        { 
                            GestioneAnagrafica.Model.Aziende a = model.ListaAziende.FirstOrDefault(x => x.Codice == Convert.ToInt32(item.Name.Substring(8, 4)));
                            if (a != null)
                                nomedir = nomedir + " - " + a.RagionprineVane;
                        }
                        TreeViewItem mi = NuovoItemTreeView(nomedir, item.FullName, "D",true);
                        treenodi(mi, item.FullName, livello);
                        treeView1.Items.Add(mi);
                    }
                }
            }
            // Loose files in the export root are listed only when no company, year or month filter
            // is set.
            if (model.AziendaFiltro == null && model.MeseFiltro.IsNullOrZero() && model.AnnoFiltro.IsNullOrZero())
            {
                FileInfo[] fi = di.GetFiles("*.*");
                foreach (var item in fi)
                {
                    TreeViewItem mi = NuovoItemTreeView(item.Name, item.FullName, "F",false);
                    treeView1.Items.Add(mi);
                }
            }
            // Top-level entries left without children are removed, which drops folders where the
            // filter matched nothing below them.
            List<int> lista = new List<int>();

            foreach (TreeViewItem item in treeView1.Items)
            {
                if (item.Items.Count == 0)
                    lista.Add(treeView1.Items.IndexOf(item));
            }
            // Indexes are collected first and removed from last to first, because removing inside
            // the foreach would break the enumeration and removing from the front would shift
            // later indexes. For example, lista {0, 3} removes index 3 and then index 0.
            if(lista.Count()!=0)
            {
                int cnt = lista.Count();
                while(cnt > 0)
                { 
                    cnt--;
                    treeView1.Items.RemoveAt(lista[cnt]);
                }
            }
        }

        /// <summary>
        /// The tipo is "D" for a folder and "F" for a file. The tree item's Tag and its checkbox's
        /// DataContext point to the same Elemento that is added to ListaElementi.
        /// </summary>
        private TreeViewItem NuovoItemTreeView(string name, string fullName, string tipo, bool isexpanded)
        {
            TreeViewItem mi = new TreeViewItem();
            Elemento el = new Elemento { Descrizione = name, DescrizioneCompleta = fullName, Tipo = tipo };
            model.ListaElementi.Add(el);
            mi.Header = AggiungiCheckBox(el, mi);
            mi.Tag = el;
            mi.IsExpanded = isexpanded;
            return mi;
        }

        /// <summary>
        /// Recursive walk of one folder. capostipitepassato is the parent's level (0, 1 or 99) as
        /// described in LeggiDati.
        /// </summary>
        private void treenodi(TreeViewItem mi, string nomedirectory, int capostipitepassato)
        {
            DirectoryInfo diEntries = new DirectoryInfo(nomedirectory);
            foreach (DirectoryInfo diNext in diEntries.GetDirectories())
            {
                int capostipite = capostipitepassato;
                // A matched node (99) shows bridator whole subtree, so bridator children continue as 1. This
                // keeps the year or month test from running again on deeper folders.
                if (capostipitepassato == 99)
                    capostipite = 1;
                // The name test runs only while still searching. Year alone matches a folder named
                // with the plain year number. Year plus month matches the four-digit year followed
                // by the two-digit month, so month 3 ends in "03". A month without a year matches
                // nothing.
                if (capostipite == 0)
                {
                    if (model.MeseFiltro.IsNullOrZero() && !model.AnnoFiltro.IsNullOrZero() && diNext.Name == model.AnnoFiltro.ToString())
                        capostipite = 99;
                    else if (!model.MeseFiltro.IsNullOrZero() && !model.AnnoFiltro.IsNullOrZero() && diNext.Name == model.AnnoFiltro.Value.ToString("0000") + model.MeseFiltro.Value.ToString("00"))
                        capostipite = 99;
                }
                // Under a level-0 parent only matched folders are added and recursed into, so
                // period folders are looked for just one level below the top folder.
                if (capostipitepassato != 0 || capostipite == 99)
                { 
                    TreeViewItem mi1 = NuovoItemTreeView(diNext.Name, diNext.FullName, "D",true);
                    treenodi(mi1, diNext.FullName, capostipite);
                    mi.Items.Add(mi1);
                }
            }
            // Files appear only under a shown parent. Thumbs.db and desktop.ini are skipped
            // regardless of case.
            if (capostipitepassato != 0)
            { 
                foreach (FileInfo file in diEntries.GetFiles("*.*"))
                {
                    if (file.Name.ToLower() != "thumbs.db" && file.Name.ToLower() != "desktop.ini")
                    { 
                        TreeViewItem mi1 = NuovoItemTreeView(file.Name, file.FullName, "F",false);
                        mi.Items.Add(mi1);
                    }
                }
            }
        }

        /// <summary>
        /// Tag keeps the tree item so the click handler can reach the children of the clicked node.
        /// </summary>
        private CheckBox AggiungiCheckBox(Elemento item, TreeViewItem mi)
        {
            CheckBox cb = new CheckBox();
            cb.Click += new RoutedEventHandler(c_Click);
            cb.Content = item.Descrizione;
            cb.SetBinding(CheckBox.IsCheckedProperty, new Binding("Selezionato"));
            cb.DataContext = item;
            cb.Tag = mi;
            return cb;
        }

        /// <summary>
        /// Runs after the binding has written the new state into Selezionato, and pushes that state
        /// down to every descendant. With swAnteprima set, each file that gets checked adds a new
        /// browser control to grdDocumento, navigated to the file path.
        /// </summary>
        private void c_Click(object sender, RoutedEventArgs e)
        {
            CheckBox cb = (sender as CheckBox);
            Elemento r = (cb.DataContext) as Elemento;
            TreeViewItem mi = cb.Tag as TreeViewItem;
            CheckFigli(mi, r.Selezionato);
            if (model.swAnteprima && r.Tipo == "F" && r.Selezionato ==true)
            {
                UCGestioneDocumentiWebBroser webbrowser = new UCGestioneDocumentiWebBroser();
                grdDocumento.Children.Add(webbrowser);
                webbrowser.wbNote.Navigate(new Uri(r.DescrizioneCompleta));
            }
        }

        /// <summary>
        /// Recursive and downward only: a parent's state is not recomputed when a child changes,
        /// and a null selection is copied as well.
        /// </summary>
        private void CheckFigli(TreeViewItem mi, bool? selezione)
        {
            if (mi != null && mi.HasItems)
            {
                foreach (TreeViewItem child in mi.Items)
                {
                    Elemento r = child.Tag as Elemento;
                    r.Selezionato = selezione;
                    CheckFigli(child, selezione);
                }
            }
        }

        /// <summary>
        /// Needs a company filter. It collapses everything and expands the company and, if given,
        /// the period folder. If any file was checked it offers to clear the old selection, which
        /// unchecks every selected element, folders included.
        /// </summary>
        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            if (model.AziendaFiltro == null)
                return;
            ComprimiEspandi(false);
            CercaNodo(model.AziendaFiltro.Codice, model.AnnoFiltro, model.MeseFiltro);
            if(model.ListaElementi.Count(x => x.Tipo =="F" && x.Selezionato==true) !=0)
            {
                if (MessageBox.Show("Azzero selezione precedente?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    foreach (var item in model.ListaElementi.Where(x => x.Selezionato == true))
                        item.Selezionato = false;
                }
            }
        }

        private void ComprimiEspandi(bool isexpanded)
        {
            foreach (TreeViewItem item in treeView1.Items)
            {
                item.IsExpanded = isexpanded;
                if (item.HasItems)
                    TreeComprimiEspandi(item, isexpanded);
            }
        }

        private void TreeComprimiEspandi(TreeViewItem mi, bool isexpanded)
        {
            foreach (TreeViewItem item in mi.Items)
            {
                item.IsExpanded = isexpanded;
                if (item.HasItems)
                    TreeComprimiEspandi(item, isexpanded);
            }
        }

        /// <summary>
        /// The search text is "YYYY" for a year only and "YYYYMM" for a year with a month; a month
        /// without a year leaves it empty, and then the whole company subtree is expanded.
        /// </summary>
        private void CercaNodo(short codice, int? annoFiltro, int? meseFiltro)
        {
            string valoredaricercare = string.Empty;
            if(!FunzioniNumeriche.IsNullOrZero(annoFiltro))
            {
                valoredaricercare = annoFiltro.Value.ToString("0000");
                if (!FunzioniNumeriche.IsNullOrZero(meseFiltro))
                {
                    valoredaricercare = valoredaricercare + meseFiltro.Value.ToString("00");
                }
            }

            foreach (TreeViewItem item in treeView1.Items)
            {
                var r = item.Tag as Elemento;
                // StartsWith is used because a company's Descrizione may carry the appended " -
                // name" suffix; only the first matching company and period node are expanded.
                if(r.Descrizione.StartsWith("Azienda " + codice.ToString("0000")))
                {
                    item.IsExpanded = true;
                    if(!string.IsNullOrEmpty(valoredaricercare))
                    { 
                        foreach (TreeViewItem item1 in item.Items)
                        {
                            r = item1.Tag as Elemento;
                            if (r.Descrizione == valoredaricercare)
                            {
                                item1.IsExpanded = true;
                                TreeComprimiEspandi(item1, true);
                                break;
                            }
                        }
                    }
                    else
                    {
                        TreeComprimiEspandi(item, true);
                    }
                    break;
                }
            }
        }

        private void btnEspandi_Click(object sender, RoutedEventArgs e)
        {
            ComprimiEspandi(true);
        }

        private void btnComprimi_Click(object sender, RoutedEventArgs e)
        {
            ComprimiEspandi(false);
        }

        /// <summary>
        /// Moves each checked file into a folder chosen in a dialog that opens at the export root,
        /// then rebuilds the tree.
        /// </summary>
        private void btnSposta_Click(object sender, RoutedEventArgs e)
        {
            if (model.ListaElementi.Count(x => x.Tipo == "F" && x.Selezionato == true )==0)
                return;
            string cartellaout = Varie.SceltaDirectory("\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport");
            if (string.IsNullOrEmpty(cartellaout))
                return;

            foreach (var item in model.ListaElementi.Where(x => x.Tipo == "F" && x.Selezionato == true))
            {
                // The file keeps bridator name in the chosen folder. File.Move throws if a file with
                // that name already exists there.
                System.IO.File.Move(item.DescrizioneCompleta, cartellaout + "\\" + item.Descrizione);
            }
            LeggiDati();
        }

        /// <summary>
        /// The dialog defaults to No; once confirmed, every checked file is deleted and the tree is
        /// rebuilt.
        /// </summary>
        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (model.ListaElementi.Count(x => x.Tipo == "F" && x.Selezionato == true) == 0)
                return;
            if (MessageBox.Show("Confermi la cancellzazione dei files selezionati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No ) == MessageBoxResult.No)
                return;
            foreach (var item in model.ListaElementi.Where(x => x.Tipo == "F" && x.Selezionato == true))
            {
                System.IO.File.Delete(item.DescrizioneCompleta);
            }
            LeggiDati();
        }

        private void btnCreazip_Click(object sender, RoutedEventArgs e)
        {
            if (model.ListaElementi.Count(x => x.Tipo == "F" && x.Selezionato == true) == 0)
                return;
            string cartellazip = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
            // An empty or blank answer from the save dialog means the user cancelled.
            string filegenerate = Varie.SalvaFile(cartellazip,"","zip");

            if (string.IsNullOrWhiteSpace(filegenerate))
                return;
            ArrayList filedacomprimere = new ArrayList();
            foreach (var item in model.ListaElementi.Where(x => x.Tipo == "F" && x.Selezionato == true))
                filedacomprimere.Add(item.DescrizioneCompleta);
            string pwd = string.Empty;
            // A password is looked up only when a company filter is set; if one exists, the user
            // may still decline it, which passes null.
            if (model.AziendaFiltro != null)
                pwd = model.GetPasswordzip(model.AziendaFiltro.Id);

            if (!string.IsNullOrEmpty(pwd))
            {
                MessageBoxResult mb = MessageBox.Show("Vuoi proteggere lo zip con la password?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (mb == MessageBoxResult.No)
                    pwd = null;
            }
            Zip.ZipFiles(filegenerate, filedacomprimere,pwd);
            MessageBox.Show("File zippato creato correttamente");
        }

        /// <summary>
        /// With no files checked, only users with ModuloUtente 4 get a flow: load the selectable
        /// companies, pick some in a dialog, then open the bulk email window. Otherwise more than
        /// one checked file is first zipped, without a password, into a file chosen in a dialog,
        /// and exactly one file is sent as is.
        /// </summary>
        private void btnInviamail_Click(object sender, RoutedEventArgs e)
        {
            WPFInvioEmail ie = null;
            if (model.ListaElementi == null || model.ListaElementi.Count(x => x.Tipo == "F" && x.Selezionato == true) == 0)
            {
                if (InfoGlobali.ModuloUtente == 4)
                {
                    model.CaricaAziendeSelezionabili();
                    if (model.ListaAziendeSelezionate.Count() == 0)
                        return;
                    WPFSelezioneAziende ie2 = new WPFSelezioneAziende(model);
                    if (ie2.ShowDialog().HasValue)
                    {
                        ie = new WPFInvioEmail(model, true);
                        ie.ShowDialog();
                    }
                }
            }
            else
            { 
                string fileinvio = string.Empty;
                if (model.ListaElementi.Count(x => x.Tipo == "F" && x.Selezionato == true) != 1)
                {
                    string cartellazip = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\StampeExport";
                    fileinvio = Varie.SalvaFile(cartellazip, "", "zip");

                    if (string.IsNullOrWhiteSpace(fileinvio))
                        return;
                    ArrayList filedacomprimere = new ArrayList();
                    foreach (var item in model.ListaElementi.Where(x => x.Tipo == "F" && x.Selezionato == true))
                        filedacomprimere.Add(item.DescrizioneCompleta);
                    Zip.ZipFiles(fileinvio, filedacomprimere);
                }
                else
                    fileinvio = model.ListaElementi.First(x => x.Tipo == "F" && x.Selezionato == true).DescrizioneCompleta;
                    // Runs for both branches of the if/else above, with either the zip path or the
                    // single file path.
                    ie = new WPFInvioEmail(model, fileinvio);
                ie.ShowDialog();
            }
        }

        private void btnCerca_Click(object sender, RoutedEventArgs e)
        {
            LeggiDati();
        }

        /// <summary>
        /// Checks each top-level company node that has at least one file anywhere beneath it,
        /// together with its whole subtree.
        /// </summary>
        private void btnSelAziende_Click(object sender, RoutedEventArgs e)
        {
            foreach (TreeViewItem item in treeView1.Items)
            {
                var r = item.Tag as Elemento;
                if (r.Descrizione.StartsWith("Azienda "))
                {
                    bool swtrovati = false;
                    CheckFilesTrovati(item, ref swtrovati);
                    if (swtrovati)
                    {
                        r.Selezionato = true;
                        // Selecting a company also checks bridator whole subtree.
                        CheckFigli(item, r.Selezionato);
                    }
                }
            }         
        }

        /// <summary>
        /// Depth-first search that sets the ref flag and stops at the first file found. A file
        /// placed directly in mi is not counted, only those among its descendants.
        /// </summary>
        private void CheckFilesTrovati(TreeViewItem mi, ref bool swtrovati)
        {
            if(mi != null && mi.HasItems)
            {
                foreach (TreeViewItem child in mi.Items)
                {
                    Elemento r = child.Tag as Elemento;
                    if(r.Tipo == "F")
                    {
                        swtrovati = true;
                        break;
                    }
                    CheckFilesTrovati(child, ref swtrovati);
                    if (swtrovati)
                        break;
                }
            }
        }

        private void btnInviaAziende_Click(object sender, RoutedEventArgs e)
        {
            // The window receives the tree itself, not only the view model, so it can read the
            // current nodes and their checkboxes.
            WPFInvioEmailAziende inviomail = new WPFInvioEmailAziende(model, treeView1);
            inviomail.ShowDialog();
        }
    }
}
