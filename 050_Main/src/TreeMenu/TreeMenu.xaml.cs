/*
 * A side menu whose column of module buttons comes from the view model's module profiles. Clicking
 * a button widens the host DockPanel and fills a tree with that module's menu entries enabled for
 * the profile. Selecting an entry that has a program raises SelezitemTreeMenu. The panel collapses
 * when the mouse leaves unless it is pinned (lockato). Width changes are reported through
 * RidimTreeMenu, and the control casts its Parent to DockPanel, so it must sit directly inside
 * one.
 */
using Controlli.Command;
using Main.ViewModel;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Media.Imaging;
using Main.Model;

namespace TreeMenu
{
    /// <summary>
    /// Interaction logic for TreeMenu.xaml
    /// </summary>
    public partial class TreeMenu : UserControl
    {
        public event EventHandler CloseTreeMenu;
        public DelegateCommand ChiudiTreeMenu { get; private set; }
        public event EventHandler RidimTreeMenu;
        public DelegateCommand RidimensionaTreeMenu { get; private set; }
        public event EventHandler SelezitemTreeMenu;
        public DelegateCommand SelezionaItemTreeMenu { get; private set; }
        public event EventHandler CambiaStato;
        public DelegateCommand CambiaStatoTreeMenu { get; private set; }
        /// <summary>
        /// Z-index the host DockPanel had when SetOrder ran; the expanded panel floats one above
        /// it.
        /// </summary>
        int zorder;
        public Button bottonetimer;
        /// <summary>
        /// Expanded width of contenitore, taken from ContContenitore before contenitore is
        /// collapsed in the constructor.
        /// </summary>
        double larghezzaOriginale;
        /// <summary>
        /// Module button currently highlighted; cleared on collapse.
        /// </summary>
        Button bottoneattivo = null;
        MainVVM viewmodel = null;
        bool lockato = false;
        /// <summary>
        /// Counter used only to give each created button a distinct Name; it is not reset, so names
        /// stay distinct across rebuilds.
        /// </summary>
        int conta = 0;
        /// <summary>
        /// Module selected in the menu; the control itself does not change it.
        /// </summary>
        public int moduloSelezionato = 0;
        public TreeMenu(MainVVM viewmodel) 
        {
            InitializeComponent();
            this.viewmodel = viewmodel;
            this.bottonePin.BorderBrush = Brushes.Transparent;
            this.BtnChiudi.BorderBrush = Brushes.Transparent;
            this.BtnMenu.BorderBrush = Brushes.Transparent;
            larghezzaOriginale = this.ContContenitore.Width;
            ChiudiTreeMenu = new DelegateCommand((o) => CloseTreeMenuCommand(), (o) => true);
            RidimensionaTreeMenu = new DelegateCommand((o) => RidimTreeMenuCommand(), (o) => true);
            SelezionaItemTreeMenu = new DelegateCommand((o) => RidimTreeMenuCommand(), (o) => true);
            CambiaStatoTreeMenu = new DelegateCommand(o => CambiaStatoTreeMenuCommand(), o => true);
            // Buttons are built first, then the user's own module tree is loaded, while the panel
            // itself starts collapsed at width 0.
            CreaBottoniTreeView();
            MostraTreeView(Libreria.InfoGlobali.ModuloUtente);
            contenitore.Width = 0;
        }
        public bool IsLocked()
        {
            return lockato;
        }
        private void MostraTreeViewTreeMenuCommand()
        {

        }
        private void CloseTreeMenuCommand()
        {
            CloseTreeMenu(this, EventArgs.Empty);
        }
        private void RidimTreeMenuCommand()
        {
            RidimTreeMenu(this, EventArgs.Empty);
        }
        private void SelezItemTreeMenuCommand()
        {
            SelezitemTreeMenu(this, EventArgs.Empty);
        }
        private void CambiaStatoTreeMenuCommand()
        {
            CambiaStato(this, EventArgs.Empty);
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The pin toggles between the two images and the new state is reported through
            // CambiaStato.
            lockato = !lockato;
            if (lockato)
                Immaginepin.Source = new BitmapImage(new Uri(@"Images\pin2.jpg", UriKind.Relative));
            else
                Immaginepin.Source = new BitmapImage(new Uri(@"Images\pin.jpg", UriKind.Relative));
            CambiaStato(sender, e);
        }
        private void MostraPannello(object sender, RoutedEventArgs e)
        {
            contenitore.Width = larghezzaOriginale;
            Button bottone = sender as Button;
            // Buttons are matched by Name, which CreaBottone keeps distinct, so exactly the
            // clicked one gets ColoreBase2.
            foreach (Button b in PulsantiModulo.Children)
            {
                if (b.Name == bottone.Name)
                {
                    b.Background = (Brush)FindResource("ColoreBase2");
                    bottoneattivo = b;
                }
                else
                {
                    b.Background = (Brush)FindResource("ColoreBase");
                }
            }
            // Tag holds the module Id set in CreaBottone.
            int modulo = (int)bottone.Tag;
            MostraTreeView(modulo);
            controllaespandi();
        }

        private void corpo_MouseLeave(object sender, MouseEventArgs e)
        {
            if (!lockato)
            {
                ChiudiTreemenu();
                return;
            }
        }
        /// <summary>
        /// Narrows the host to 42, enough for the 40-wide module buttons, or keeps it at 0 if the
        /// host was hidden by BtnChiudi. Returns at once when the control has no parent yet.
        /// </summary>
        public void ChiudiTreemenu()
        {
            if (this.Parent == null)
                return;
            this.contenitore.Width = 0;
            System.Windows.Controls.DockPanel dcparent = (System.Windows.Controls.DockPanel)this.Parent;
            if (dcparent.Visibility == Visibility.Hidden)
                dcparent.Width = 0;
            else
                dcparent.Width = 42;
            RidimTreeMenuCommand();
            if (bottoneattivo != null)
            {
                bottoneattivo.Background = (Brush)FindResource("ColoreBase");
                bottoneattivo = null;
            }
        }
        private void bottone_MouseEnter(object sender, MouseEventArgs e)
        {
            var bottone = (Button)sender;
            bottone.BorderBrush = Brushes.White;
        }

        private void bottone_MouseLeave(object sender, MouseEventArgs e)
        {
            var bottone = (Button)sender;
            bottone.BorderBrush = Brushes.Transparent;
        }
        /// <summary>
        /// Adds one 40x40 button whose icon is the resource named by Icona, or a default icon when
        /// Icona is empty.
        /// </summary>
        private void CreaBottone(ZENRELORModuliProfili moduli)
        {
            conta += 1;
            var bottone = new Controlli.Button();
            bottone.Click += MostraPannello;
            bottone.BorderBrush = Brushes.Transparent;
            bottone.Name = "Pulsante" + conta.ToString();
            ToolTip TooltipDescrizione = new ToolTip();
            TooltipDescrizione.Content = moduli.Descrizione;
            bottone.Tag = moduli.Id;
            Image imagine = new Image();
            if (String.IsNullOrEmpty(moduli.Icona))
                imagine.Source = new BitmapImage(new Uri(@"Images\DNRNET.ICO", UriKind.Relative));
            else
                imagine.Source = (ImageSource)FindResource(moduli.Icona);
            bottone.ToolTip = TooltipDescrizione;
            bottone.Focusable = false;
            bottone.Width = 40;
            bottone.Height = 40;
            bottone.Content = imagine;
            bottone.Style = (Style)FindResource("StileButtonTreeView");
            PulsantiModulo.Children.Add(bottone);
        }

        /// <summary>
        /// CambiaStato is raised before lockato is cleared, so bridator handlers still see IsLocked as
        /// true if the panel was pinned.
        /// </summary>
        private void BtnChiudi_Click(object sender, RoutedEventArgs e)
        {
            DockPanel parent = (DockPanel)(Parent);
            parent.Width = 0;
            parent.Visibility = Visibility.Hidden;
            CambiaStato(this, e);
            lockato = false;
            CloseTreeMenuCommand();
        }
        /// <summary>
        /// Clears the column first, so it can be called again after SetViewModel without
        /// duplicating buttons.
        /// </summary>
        public void CreaBottoniTreeView()
        {
			//Acquisisco tutti i moduli abilitati per il profilo
			PulsantiModulo.Children.Clear();
            foreach (ZENRELORModuliProfili moduli in viewmodel.ListaZENRELORModuliProfili)
            {
                CreaBottone(moduli);
            }
        }

        /// <summary>
        /// Shows the entries of module id plus those with IdModulo 100, which appear for every
        /// module. Roots have IdParent 0 and are sorted by Ordine. An entry appears only when bridator
        /// profile row, matched by Id, is Abilitato. A hidden node also hides bridator whole subtree,
        /// because treenodi is never called for it.
        /// </summary>
        public void MostraTreeView(int id)
        {
            Tree.Items.Clear();
            var a = new TreeView();
            // The whole filtered set is kept so treenodi finds children among the same module
            // entries, including those with IdModulo 100.
            List<ZENRELORMenu> elencolista = viewmodel.ListaZENRELORMenu.Where(listamenu => listamenu.IdModulo == id || listamenu.IdModulo == 100).ToList();
            List<ZENRELORMenu> elenco = elencolista.Where(listamenu => listamenu.IdParent == 0).OrderBy(c => c.Ordine).ToList();
			foreach (var item in elenco)
			{
				var menuprofilo = viewmodel.ListaZENRELORMenuProfilo.FirstOrDefault(z=>z.Id == item.Id);
				if (menuprofilo != null && menuprofilo.Abilitato==true)
				{
					var mi1 = new TreeViewItem();
					mi1.Name = "Menu" +item.Id.ToString();
					mi1.Header = item.Descrizione.Replace("_","");
					treenodi(mi1, elencolista, item.Id);
					Tree.Items.Add(mi1);
				}
			}
        }
        /// <summary>
        /// Adds the enabled children of idparent to mi in Ordine order, recursing into each child.
        /// </summary>
        void treenodi(TreeViewItem mi, List<ZENRELORMenu> menumodulo, int idparent)
        {
            List<ZENRELORMenu> elenco = menumodulo.Where(listamenu => listamenu.IdParent == idparent).OrderBy(c => c.Ordine).ToList();
			foreach (var item in elenco)
			{
				var menuprofilo = viewmodel.ListaZENRELORMenuProfilo.FirstOrDefault(z => z.Id == item.Id);
				if (menuprofilo != null && menuprofilo.Abilitato==true)
				{
					var mi1 = new TreeViewItem();
					mi1.Name = "Menu" + item.Id.ToString();
					mi1.Header = item.Descrizione.Replace("_", "");
					// Only entries with a non-zero IdProgramma get the menu Id as Tag and a
					// selection handler; the rest act as group nodes.
					if (item.IdProgramma != 0)
					{
						mi1.Tag = item.Id;
						mi1.Selected += new RoutedEventHandler(mi1_Selected);
					}
					treenodi(mi1, menumodulo,item.Id);
					mi.Items.Add(mi1);
				}
			}
        }
        /// <summary>
        /// Forwards the selection with the TreeViewItem as sender, whose Tag is the menu Id.
        /// </summary>
        void mi1_Selected(object sender, RoutedEventArgs e)
        {
            SelezitemTreeMenu(sender, e);
        }

        /// <summary>
        /// When unpinned, the host goes one z-index above its starting value so the expanded panel
        /// overlays its neighbours; a pinned panel keeps its place. The host is then widened to
        /// 211.
        /// </summary>
        private void controllaespandi()
        {
            int quota = zorder;
            if(!lockato)
            quota = zorder + 1;
            Panel.SetZIndex((DockPanel)Parent, quota);
            this.contenitore.Width = larghezzaOriginale;
            System.Windows.Controls.DockPanel dcparent = (System.Windows.Controls.DockPanel)this.Parent;
            dcparent.Width = 211;
            bottonetimer = null;
            RidimTreeMenuCommand();
        }

        internal void SetViewModel(MainVVM mainVVM)
        {
            this.viewmodel = mainVVM;
        }

        /// <summary>
        /// Must run once the control is inside bridator DockPanel parent and before any expand,
        /// otherwise zorder stays 0.
        /// </summary>
        internal void SetOrder()
        {
            this.zorder = Panel.GetZIndex((DockPanel)Parent);
        }
    }
}
