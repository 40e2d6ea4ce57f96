/*
 * Code-behind for the contribution-sector screens, where a page and several user controls all
 * share one SettoriContributiviVVM as their DataContext. Page1 builds the provider and the model,
 * gives the model its button panel, and places the sector list control both on the model's ListaUC
 * stack and in zenrelorGrid1. The other controls mostly pass their clicks, double-clicks, Loaded
 * and selection events on to model methods, so the model holds the state they share.
 * WpfVariazioneAliquota is a modal dialog that fills three nullable model values and reports
 * whether they were confirmed. The qualifications list runs the model's rate variation only after
 * that dialog returns true.
 */
using Controlli;
using Libreria;
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

using SettoriContributivi.Model; 
using SettoriContributivi.VVModel; 
using SettoriContributivi.DataAccess;  

namespace SettoriContributivi
{
    public partial class Page1 : Page
    {
        SettoriContributiviVVM model = null;
        public Page1()
        {
            InitializeComponent();

            SettoriContributiviProvider provider = new SettoriContributiviProvider();
            model = new SettoriContributiviVVM(provider);
            // The model gets this page's StackBottoni before CreaPannello runs, so the panel it
            // works on is the one on this page.
            model.Pannello = this.StackBottoni;
            model.CreaPannello();
            UCSettoriContributivi ucsettori = new UCSettoriContributivi(model);
            // 20 is only the initial capacity; the stack grows past it. The list control pushed
            // next sits at bridator bottom.
            model.ListaUC = new Stack<UserControl>(20);
            // The list control goes on the stack and into the grid, so it is both tracked by the
            // model and visible at start.
            model.ListaUC.Push(ucsettori);
            this.zenrelorGrid1.Children.Add(ucsettori);
            // If the provider reports a current sector, that sector opens for editing at once
            // instead of leaving the user on the list.
            Settori settore = provider.GetSettoreCorrente();
            if (settore != null) model.Modifica(settore);
        }
    }

    public partial class UCSettoriContributivi : UserControl
    {
        SettoriContributiviVVM model = null;

        public UCSettoriContributivi(SettoriContributiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("SettoriContributivi");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The as-cast passes null to Modifica when nothing is selected or the item is not a
            // Settori.
            model.Modifica(listView1.SelectedItem as Settori);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The list view hides the shared button panel, while the detail view makes it visible
            // again on load.
            model.AltezzaPannello = this.Height;
            model.Pannello.Visibility = Visibility.Collapsed;
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            model.ImportaSettore();
        }
    }

    /* pagina di inserimento dei settori contributivi alla decorrenza*/
    public partial class UCSettoriContributiviCtrAggiuntivi : UserControl
    {
        SettoriContributiviVVM model = null;
        public UCSettoriContributiviCtrAggiuntivi()
        {
        }
        public UCSettoriContributiviCtrAggiuntivi(SettoriContributiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Contributions by start date are loaded only once the control is loaded, not when it
            // is constructed.
            model.CaricaSettoriContributi();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbDecorrenze_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Each change of start date in the combo refreshes the contributions shown for that
            // date.
            model.VisualizzaSettoriContributi();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiSettoriContributi();
            // After a new row is added, focus moves to the start-date box so that field is filled
            // first.
            this.txtDecorrenza.Focus();
        }
    }

    /* pagina di gestione del singolo settore contributivo*/
    public partial class UCSettoriContributiviGestione : UserControl
    {
        SettoriContributiviVVM model = null;
        public UCSettoriContributiviGestione()
        {
        }
        public UCSettoriContributiviGestione(SettoriContributiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.Pannello.Visibility = Visibility.Visible;
            // Marks the header button active, matching the header view this control shows.
            model.Pannello.BottoneAttivo = "Testata";
            this.txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            model.EsportaSettore();
        }
    }

    /* pagina di Qualifiche per settore contributivo*/
    public partial class UCSettoriContributiviQualifiche : UserControl
    {
        SettoriContributiviVVM model = null;
        public UCSettoriContributiviQualifiche()
        {
        }
        public UCSettoriContributiviQualifiche(SettoriContributiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaQualifiche();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiQualifiche();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaQualifiche(listView1.SelectedItem as Qualifiche);
        }

        private void btnVariazione_Click(object sender, RoutedEventArgs e)
        {
            // The dialog shares this model, and its constructor clears the three variation values
            // before the start date is set below.
            WpfVariazioneAliquota vari = new WpfVariazioneAliquota(model);
            vari.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // The default start date is the first day of the current month; a day mid-month gives
            // the first of that same month and year.
            model.DecorrenzaVariazione = new DateTime(DateTime.Now.Year, DateTime.Now.Month, 1);
            // This calls the ShowDialog declared on WpfVariazioneAliquota, which returns true only
            // when its confirm button closed the dialog with all three values set. Closing it any
            // other way returns false.
            bool esito = (bool)vari.ShowDialog();
            if (esito)
            {
                // The old and new values are checked again here before VariazioneAliquota runs.
                if (model.VecchioValoreVariazione.HasValue && model.NuovoValoreVariazione.HasValue) 
                    model.VariazioneAliquota();
            }
        }
    }

    /* pagina di gestione delle Qualifiche per settore contributivo*/

    public partial class UCSettoriContributiviQualificheGestione : UserControl
    {
        SettoriContributiviVVM model = null;
        public UCSettoriContributiviQualificheGestione()
        {
        }
        public UCSettoriContributiviQualificheGestione(SettoriContributiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The panel is emptied before the two buttons are added, so loading the control again
            // does not add them a second time.
            this.pannelloBottoniQualifica.Svuota();
            this.pannelloBottoniQualifica.AggiungiBottone("Contributi", RichiamoContributi, 150);
            this.pannelloBottoniQualifica.AggiungiBottone("Altri enti", RichiamoAltriEnti, 150);
            // The panel opens on the contributions grid, and bridator button is marked active to match.
            this.RichiamoContributi();
            this.pannelloBottoniQualifica.BottoneAttivo = "Contributi";
        }

        private void RichiamoContributi()
        {
            // Clearing first leaves the panel holding only the grid just chosen from the
            // resources.
            this.GrigliaPannello.Children.Clear();
            // The grid comes from the resource named GrigliaContributi; the as-cast yields null if
            // that resource is not a Controlli.Grid.
            Controlli.Grid grid = this.FindResource("GrigliaContributi") as Controlli.Grid;       
            this.GrigliaPannello.Children.Add(grid);
        }

        private void RichiamoAltriEnti()
        {
            this.GrigliaPannello.Children.Clear();
            Controlli.Grid grid = this.FindResource("GrigliaEnti") as Controlli.Grid;
            this.GrigliaPannello.Children.Add(grid);
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQualificheGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiQualifiche();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selection is read from the sender, so the handler works for whichever list
            // raised the event.
            Controlli.ListView lv = sender as Controlli.ListView;
            model.ModificaQualificheContributi(lv.SelectedItem as QualificheContributi);
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Controlli.ListView lv = sender as Controlli.ListView;
            // Unlike the other lists, a double-click here removes the selected entity link instead
            // of opening it for editing.
            model.CancellaQualificheEnti(lv.SelectedItem as QualificheEnti);            
        }

        private void btnNuovoctr_Click(object sender, RoutedEventArgs e)
        {
            // No contribution is added while the current qualification's Id is 0; this line reads
            // QualificaCorrente, so it must not be null.
            if (model.QualificaCorrente.Id == 0) return;
            model.AggiungiQualificheContributi();
        }

        private void btnNuovoctr2_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiEnte();
        }
    }

    /* pagina di inserimento dei Qualifiche contributi per settore contributivo alla decorrenza*/
    public partial class UCSettoriContributiviQualificheGestioneContributi : UserControl
    {
        SettoriContributiviVVM model = null;
        public UCSettoriContributiviQualificheGestioneContributi()
        {
        }
        public UCSettoriContributiviQualificheGestioneContributi(SettoriContributiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Loads the current qualification's contributions by start date when the control
            // appears.
            model.CaricaQualificheContributi();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageQualificheContributi();
        }

        private void cmbDecorrenze_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Changing the start date re-displays the qualification contributions for that date.
            model.VisualizzaQualificheContributi();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiQualificheContributi();
            this.txtDecorrenza.Focus();
        }
    }

    /* finestra di inserimento del contributo preesistente + quello aggiunto */
    public partial class WpfVariazioneAliquota : Window
    {
        SettoriContributiviVVM model;
        /// <summary>
        /// Holds the dialog's result; it starts false and only the confirm handler sets it to true.
        /// </summary>
        bool esito = false;
        public WpfVariazioneAliquota(SettoriContributiviVVM model)
        {
            InitializeComponent();
            this.model = model;
            // All three values are reset to null, so figures from an earlier variation cannot pass
            // the confirm check.
            model.ContributoVariazione = null;
            model.VecchioValoreVariazione = null;
            model.NuovoValoreVariazione = null;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Confirming with any of the three values still empty does nothing, and the dialog
            // stays open.
            if (!model.ContributoVariazione.HasValue || !model.VecchioValoreVariazione.HasValue ||
                !model.NuovoValoreVariazione.HasValue) return;
            esito = true;
            this.Close();
        }

        /// <summary>
        /// Cancel closes the dialog with esito false.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = false;
            this.Close();
        }

        /// <summary>
        /// Declared with new, this method hides Window.ShowDialog, so it is called only through a
        /// WpfVariazioneAliquota reference. It blocks until the dialog closes, ignores the base
        /// nullable result and returns esito.
        /// </summary>
        public new bool ShowDialog()
        {

            base.ShowDialog();
            return esito;
        }
    }
}
