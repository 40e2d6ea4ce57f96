/*
 * Collects the code-behind for the annual-return screens: UserControls that each receive a shared
 * DichiarazioniAnnualiVVM, keep it in a field and set it as their DataContext so the XAML bindings
 * read and write that view model. Event handlers hold almost no logic of their own and forward
 * user actions to the view model, which loads, merges, deletes or transfers the data. The GarlaLor
 * screen runs its transfer on a BackgroundWorker and reports the outcome on the UI thread. The
 * list screens choose between opening and deleting an entry on double-click.
 */
using Controlli;
using Controlli.Pdf;
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali
{
    /// <summary>
    /// Logica di interazione per UCFrontespizioCUGestione.xaml
    /// </summary>
    public partial class UCFrontespizioCUGestione : UserControl
    {
        /// <summary>
        /// Shared view model that the handlers call; it stays null when the parameterless
        /// constructor is used.
        /// </summary>
        DichiarazioniAnnualiVVM model = null;
        /// <summary>
        /// InitializeComponent must run first so the XAML elements exist before DataContext is set.
        /// Controls built with the same instance share its state, so edits made on one screen are
        /// visible on the others.
        /// </summary>
        public UCFrontespizioCUGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        /// <summary>
        /// Does not load the XAML and leaves model null, so this control works only through the
        /// constructor that takes the view model.
        /// </summary>
        public UCFrontespizioCUGestione()
        {
        }
    }
    /// <summary>
    /// Logica di interazione per UCFrontespizioGestione.xaml
    /// </summary>
    public partial class UCFrontespizioGestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCFrontespizioGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        public UCFrontespizioGestione()
        {
        }
    }
    /// <summary>
    /// Logica di interazione per UCGestione770.xaml
    /// </summary>
    public partial class UCGestione770 : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        /// <summary>
        /// Sets no DataContext, so by WPF inheritance the bindings resolve against whatever context
        /// the parent element supplies.
        /// </summary>
        public UCGestione770()
        {
            InitializeComponent();
        }

        public UCGestione770(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

    }
    /// <summary>
    /// Logica di interazione per UCGestioneCU.xaml
    /// </summary>
    public partial class UCGestioneCU : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCGestioneCU()
        {
            InitializeComponent();
        }

        public UCGestioneCU(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

    }
    /// <summary>
    /// Logica di interazione per UCGarlaLor.xaml
    /// </summary>
    public partial class UCGarlaLor : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCGarlaLor()
        {
            InitializeComponent();
        }

        public UCGarlaLor(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Each click creates and starts bridator own worker, so the transfer runs without blocking
            // the UI thread.
            System.ComponentModel.BackgroundWorker b = new System.ComponentModel.BackgroundWorker();

            // Both handlers are attached before RunWorkerAsync so neither event can be missed.
            // DoWork runs on a pool thread. RunWorkerCompleted is raised back on the thread that
            // started the worker, which is why FinePassaggio can show message boxes.
            b.DoWork += passaggio;
            b.RunWorkerCompleted += FinePassaggio;
            b.RunWorkerAsync();
        }

        /// <summary>
        /// Leaves the print page through the view model.
        /// </summary>
        private void Button_Click_1(object sender, System.Windows.RoutedEventArgs e)
        {
            model.EsciPageStampe();
        }

        /// <summary>
        /// Runs off the UI thread, so the view model method must not touch UI elements directly. An
        /// exception thrown here does not escape and arrives in FinePassaggio as e.Error.
        /// </summary>
        private void passaggio(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            model.PassaggioGarlaLor();
        }

        private void FinePassaggio(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
            // On failure, files still open from the transfer are closed first. The inner
            // exception's message is preferred, so if a file error is wrapped in another
            // exception, the file error's text is shown.
            if (e.Error != null)
            {
                model.chiudifile();
                System.Windows.MessageBox.Show((e.Error.InnerException ?? e.Error).Message);
            }
            System.Windows.MessageBox.Show("Passaggio Garlalor Completato");
        }

        /// <summary>
        /// Runs the same transfer synchronously on the UI thread, without the worker, so the screen
        /// blocks until it ends and no completion message is shown.
        /// </summary>
        private void UserControl_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.PassaggioGarlaLor();
        }
    }
    /// <summary>
    /// Logica di interazione per UCModellCUD770LDGestione.xaml
    /// </summary>
    public partial class UCModellCUD770LDGestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModellCUD770LDGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;


        }

        public UCModellCUD770LDGestione()
        {
        }

        private void Button_Click(object sender, System.Windows.RoutedEventArgs e)
        {

        }

        /// <summary>
        /// Clears both the id on the current header and the combo box selection, so the stored
        /// value and the visible choice agree after removal.
        /// </summary>
        private void RimuoviEstinto(object sender, System.Windows.RoutedEventArgs e)
        {
            model.TestataCorrente.IdEstinto = null;
            cmbestinti.SelectedItem = null;
        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloCUD770LD.xaml
    /// </summary>
    public partial class UCModelloCUD770LD : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloCUD770LD(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        public UCModelloCUD770LD()
        {
            model.MostraCud();
        }

        /// <summary>
        /// Only items of type InfoCud are handled; any other selection, or none, yields null and
        /// the click is ignored.
        /// </summary>
        private void ListView_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Controlli.ListView lst = sender as Controlli.ListView;
            DichiarazioniAnnuali.Model.InfoCud sel = lst.SelectedItem as DichiarazioniAnnuali.Model.InfoCud;
            if (sel == null)
                return;
            // An entry with rows is opened: its recipient is loaded with true, then its document.
            // An entry whose Righi is 0 has no rows to show, so its header is deleted instead; for
            // example, Righi = 3 opens the certification, while Righi = 0 removes it.
            if (sel.Righi != 0)
            {
                model.CaricaPercipiente(sel.IdTestata, true);
                model.CaricaDocumento(sel);
            }
            else
            {
                model.CancellaTestata(sel.IdTestata);
            }
           
        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloLA.xaml
    /// </summary>
    public partial class UCModelloLA : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloLA(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        public UCModelloLA()
        {
            model.MostraLA();
        }

        private void ListView_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            Controlli.ListView lst = sender as Controlli.ListView;
            DichiarazioniAnnuali.Model.InfoCud sel = lst.SelectedItem as DichiarazioniAnnuali.Model.InfoCud;
            if (sel == null)
                return;
            // Unlike the certification list, every entry is opened here, whatever bridator row count,
            // and false is passed instead of true.
            model.CaricaPercipiente(sel.IdTestata, false);
            // The recipient is loaded before the LA document, the same order the certification
            // list uses.
            model.CaricaDocumentoLA(sel);
        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloLAGestione.xaml
    /// </summary>
    public partial class UCModelloLAGestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloLAGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;


        }

        public UCModelloLAGestione()
        {
        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloSSGestione.xaml
    /// </summary>
    public partial class UCModelloSSGestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloSSGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        public UCModelloSSGestione()
        {
            model.MostraSS();

        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloST2Gestione.xaml
    /// </summary>
    public partial class UCModelloST2Gestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloST2Gestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        public UCModelloST2Gestione()
        {
            model.MostraST();
        }

        /// <summary>
        /// Merges only the ST2 section, identified by its code string.
        /// </summary>
        private void Accorpa(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Accorpa("ST2");
        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloSTGestione.xaml
    /// </summary>
    public partial class UCModelloSTGestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloSTGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        public UCModelloSTGestione()
        {
            model.MostraST();
        }

        private void Accorpa(object sender, System.Windows.RoutedEventArgs e)
        {
            // Only the ST screen reloads bridator section after merging. ST2 and SV do not call a
            // Mostra method after Accorpa.
            model.Accorpa("ST");
            model.MostraST();
        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloSVGestione.xaml
    /// </summary>
    public partial class UCModelloSVGestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloSVGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        public UCModelloSVGestione()
        {
            model.MostraST();
        }

        private void Accorpa(object sender, System.Windows.RoutedEventArgs e)
        {
            // Merges the SV section, passing its code to the same view model method the ST and ST2
            // screens use.
            model.Accorpa("SV");
        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloSXGestione.xaml
    /// </summary>
    public partial class UCModelloSXGestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloSXGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        public UCModelloSXGestione()
        {
            model.MostraST();
        }
    }
    /// <summary>
    /// Logica di interazione per UCModelloSYGestione.xaml
    /// </summary>
    public partial class UCModelloSYGestione : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCModelloSYGestione(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        public UCModelloSYGestione()
        {
            // Calls MostraSY, the one screen here that loads the SY section.
            model.MostraSY();
        }
    }
}
