/*
 * Several WPF UserControls edit, print and look up articles, and each one shares a single
 * ArticoliVVM. The constructor that takes the view-model stores it and makes it the DataContext,
 * so the XAML bindings and the event handlers all act on the same state. Most handlers just pass a
 * button, list or combo event on to a model method. Several Loaded handlers copy the control's
 * Height into AltezzaPannello or reset model flags. The barcode and translation controls also
 * store themselves on the model as UCASB and UCAT.
 */
using Articoli.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    public partial class UCArticoliScheda : UserControl
    {

        #region ipagemodel

        /// <summary>
        /// Holds the shared view-model. Only the overloaded constructor sets it, and every handler
        /// in this control reads it.
        /// </summary>
        ArticoliVVM model = null;

        #endregion
        public UCArticoliScheda()
        {
        }

        /// <summary>
        /// InitializeComponent runs before DataContext is assigned, so the elements built from XAML
        /// exist when their bindings pick up the model.
        /// </summary>
        public UCArticoliScheda(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Height is the height set on the control. If none is set, WPF reports NaN and that
            // value is passed on.
            this.model.AltezzaPannello = this.Height;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        /// <summary>
        /// A new choice in the search combo recalculates the article sheet in the same way as
        /// CaricaScheda does.
        /// </summary>
        private void ComboRicerca_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
        {
            model.CalcoloSchedaArticolo();
        }

        private void CaricaScheda(object sender, RoutedEventArgs e)
        {
            model.CalcoloSchedaArticolo();
        }


    }


    public partial class UCArticoliSostitutivi : UserControl
    {

        #region ipagemodel

        ArticoliVVM model = null;

        #endregion
        public UCArticoliSostitutivi()
        {
        }

        public UCArticoliSostitutivi(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.model.AltezzaPannello = this.Height;
            // swSostitutivo goes back to false each time this control loads.
            this.model.swSostitutivo = false;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestione();
        }

        private void lstArticoliSositutivi_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {

            Articoli.Model.Articolisostitutivi sostituto = (Articoli.Model.Articolisostitutivi)lstArticoliSositutivi.SelectedItem;
            // The direct cast throws if the selected item is not an Articolisostitutivi. When
            // nothing is selected, null is passed to ModificaSostitutivi.
            model.ModificaSostitutivi((Articoli.Model.Articolisostitutivi)lstArticoliSositutivi.SelectedItem);

        }

        private void btnAggiungiSostituto_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiSostitutivo();
        }

        private void cboSostituto_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
        {
            // With `as`, s is null when nothing is selected or the item is not a ListaArticoli. In
            // that case IdSostitutivo keeps its old value.
            Articoli.Model.ListaArticoli s = cboSostituto.SelectedItem as Articoli.Model.ListaArticoli;

            // This runs in PreviewLostKeyboardFocus, so the id is set as soon as focus leaves the
            // combo. It takes the Value of what CercaProduttore returns for the selected article's
            // Id and the current IdSostitutivo.
            if (s != null)
                model.ItemSostitutoCorrente.IdSostitutivo = LibreriaMagazzino.VarieMagazzino.CercaProduttore(s.Id, model.ItemSostitutoCorrente.IdSostitutivo).Value;

        }
    }


    public partial class UCArticoliStampa : UserControl
    {
        #region ipagemodel

        ArticoliVVM model = null;

        #endregion
        public UCArticoliStampa()
        {
        }

        public UCArticoliStampa(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneStampa();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaArticoli();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

            // When module 6 is not active, the article-type filter is hidden. Hidden, unlike
            // Collapsed, keeps bridator layout space.
            if (!Libreria.Varie.controlloattivazionemodulo(6))
            {
                // Both the label and the combo are hidden, so the filter can be neither seen nor
                // used.
                lblTipoArticolo.Visibility = Visibility.Hidden;
                cmbTipoArticoli.Visibility = Visibility.Hidden;
            }
        }
    }


    public partial class UCArticoliStampaBarCode : UserControl
    {
        #region ipagemodel

        ArticoliVVM model = null;

        #endregion
        public UCArticoliStampaBarCode()
        {
        }

        public UCArticoliStampaBarCode(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Storing this control on the model lets the view-model reach the barcode control
            // after it has loaded.
            model.UCASB = this;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneStampa();
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            this.model.VisualizzaStampaBarCode();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            // With no list loaded, select-all does nothing. Otherwise it sets swSelezione on every
            // entry.
            if (this.model.ListaArticoliStampaBarCode != null)
            {
                foreach (Articoli.Model.ArticoliStampaBarCode a in this.model.ListaArticoliStampaBarCode)
                {
                    a.swSelezione = true;
                }
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            // This mirrors SelezionaTutto and clears swSelezione on every entry. A null list is
            // skipped.
            if (this.model.ListaArticoliStampaBarCode != null)
            {
                foreach (Articoli.Model.ArticoliStampaBarCode a in this.model.ListaArticoliStampaBarCode)
                {
                    a.swSelezione = false;
                }
            }
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            this.model.StampaBarCode();
        }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiungiStampaBarcode();
        }

        private void lstArticoli_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            // A double-click that leaves no selected row does nothing, so ImpostaCopieBarcode
            // never gets a null from here.
            if (lstArticoli.SelectedItem == null)
                return;

            model.ImpostaCopieBarcode(lstArticoli.SelectedItem as Articoli.Model.ArticoliStampaBarCode);
        }
    }


    public partial class UCArticoliSian : UserControl
    {
        #region ipagemodel

        ArticoliVVM model = null;

        #endregion
        public UCArticoliSian()
        {
        }

        public UCArticoliSian(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.model.AltezzaPannello = this.Height;
            // Focus starts on cbxIgp once the control has loaded.
            cbxIgp.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }


    public partial class UCArticoliTaglieColori : UserControl
    {

        #region ipagemodel

        ArticoliVVM model = null;

        #endregion
        public UCArticoliTaglieColori()
        {
        }

        public UCArticoliTaglieColori(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            this.model.AltezzaPannello = this.Height;
            // On load swTaglie is true and swTaglia is false. Picking a size in lstTaglie sets
            // swTaglie to false.
            model.swTaglie = true;
            model.swTaglia = false;

            cmbColori.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstTaglie_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            if (this.lstTaglie.SelectedItem == null)
                return;

            this.model.ItemTaglieCorrente = new Articoli.Model.Articolitaglie();
            // ItemTaglieCorrente gets the object returned by Clone on the selected size, not the
            // list item itself.
            this.model.ItemTaglieCorrente = (this.lstTaglie.SelectedItem as Articoli.Model.Articolitaglie).Clone() as Articoli.Model.Articolitaglie;
            model.swTaglie = false;
        }
    }


    public partial class UCArticoliTraduzioni : System.Windows.Controls.UserControl
    {

        #region ipagemodel

        ArticoliVVM model = null;

        #endregion

        /// <summary>
        /// Unlike the other controls, this parameterless constructor calls InitializeComponent. It
        /// still leaves model null.
        /// </summary>
        public UCArticoliTraduzioni()
        {
            InitializeComponent();
        }

        public UCArticoliTraduzioni(ArticoliVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // Storing this control on the model as UCAT lets the view-model reach the translation
            // control.
            this.model.UCAT = this;


        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {

            // With no translations yet, an empty one tied to the current article gives the form
            // something to edit. This needs ItemCorrente and bridator list to be non-null.
            if (this.model.ItemCorrente.ListaTraduzioni.Count() == 0)
            {
                this.model.TraduzioneCorrente = new Articoli.Model.Traduzioni();
                this.model.TraduzioneCorrente.IdArticoli = this.model.ItemCorrente.Id;
            }


        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // After AggiungiTraduzione prepares a new translation, focus moves to the language
            // combo so the user can pick a language first.
            this.model.AggiungiTraduzione();
            this.cmbLingua.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaTraduzione();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            this.model.CancellaTraduzione();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestione();
        }

        private void lstTraduzioni_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (this.lstTraduzioni.SelectedItem == null)
                return;

            // Unlike the size list, the selected translation itself becomes TraduzioneCorrente,
            // with no clone, before ModificaTraduzione runs. Focus then moves to the description
            // box.
            this.model.TraduzioneCorrente = (this.lstTraduzioni.SelectedItem as Articoli.Model.Traduzioni);
            this.model.ModificaTraduzione();
            this.txtDescrizione.Focus();
        }
    }
}
