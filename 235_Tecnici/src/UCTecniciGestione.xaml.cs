/*
 * Edits one technician. UCTecniciGestione binds to the shared TecniciVVM, gives the embedded
 * personal-details control the current item's Anagrafica and its lookup lists, shows the rooms
 * button only for category type "CR" and opens two modal dialogs. WPFNotifiche turns the item's
 * AbilitazioniNotifiche, a '|'-separated list of the codes CM, HK and IP, into three bindable
 * switches and back again.
 */
using System;
using System.Linq;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using System.Windows.Media.Effects;
using Tecnici.Model;
using Tecnici.VVModel;
using Tecnici.DataAccess;
using Libreria;
using GestioneAnagrafica.DataAccess;
using Libreria.GestioneTabelle;
using System.ComponentModel;

namespace Tecnici
{
    /// <summary>
    /// Logica di interazione per UCTecniciGestione.xaml
    /// </summary>
    public partial class UCTecniciGestione : UserControl
    {
        TecniciVVM model = null;
        /// <summary>
        /// ItemCorrente must already be set on the model, because bridator Anagrafica is bound below.
        /// </summary>
        public UCTecniciGestione(TecniciVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

            // The personal-details control gets bridator own data context, not the page's view-model.
            UCAnagrafica.DataContext = this.model.ItemCorrente.Anagrafica;
            UCAnagrafica.CmbComuniNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbComuniResidenza.ItemsSource = RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbTipiIndirizzi.ItemsSource = GestoreTabelle.GetTabelle(8, ValoreNullo.TipoTestoEListVuota);
            UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();
            // The handler is subscribed after the initial assignment above, so that assignment is
            // not echoed back. Any later replacement of the control's data context is copied into
            // ItemCorrente.Anagrafica.
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
            UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
        }

        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // The cast throws if the new data context is not an Anagrafica; a null context sets
            // Anagrafica to null.
            model.ItemCorrente.Anagrafica = (Anagrafica)(UCAnagrafica.DataContext);
        }


        /// <summary>
        /// Leaves model null, which the handlers below other than UserControl_Loaded depend on.
        /// </summary>
        public UCTecniciGestione()
        {
            InitializeComponent();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            UCAnagrafica.TxtCognome.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Resolves the selected Tipo id to its category. x stays null when the list is
            // missing, when Tipo is null or zero, or when no category has that Id. For example,
            // Tipo 4 matching a category whose Tipo is "CR" shows btnSale, and Tipo 0 hides it.
            // Hidden keeps the button's space in the layout.
            Tecnicicategorie  x=null;
            if (model.ListaTipiTecnici != null)
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(model.ItemCorrente.Tipo))
                    x = model.ListaTipiTecnici.FirstOrDefault(x => x.Id == model.ItemCorrente.Tipo);
            if (x != null && x.Tipo == "CR") btnSale.Visibility = Visibility.Visible;
            else btnSale.Visibility = Visibility.Hidden;
               

        }

        /// <summary>
        /// Opens a modal room editor on the same view-model, so bridator changes are applied to the
        /// shared state.
        /// </summary>
        private void btnSale_Click(object sender, RoutedEventArgs e)
        {
            WPFTecniciRisorse x = new WPFTecniciRisorse(model);
            x.ShowDialog();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // The dialog receives the current codes string. Nothing is written back unless
            // ShowDialog returns true, which only the confirm button sets, so cancelling or
            // closing the window keeps the old value.
            WPFNotifiche x = new WPFNotifiche(model.ItemCorrente.AbilitazioniNotifiche);
            x.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            if (x.ShowDialog() == true)
                model.ItemCorrente.AbilitazioniNotifiche = x.ValoreRitorno;
        }
    }


    public partial class WPFNotifiche : Window, INotifyPropertyChanged
    {
        /// <summary>
        /// Initialised with an empty delegate, so the event always has a handler and raising it
        /// needs no subscribers.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };
        public string ValoreRitorno;
        string valoreorigine;
        bool swchannelmanager;
        bool swhousekeeping;
        bool swincassipagamenti;
        public bool swChannelManager { get { return swchannelmanager; } set { swchannelmanager = value; OnPropertyChanged("swChannelManager"); } }
        public bool swHouseKeeping { get { return swhousekeeping; } set { swhousekeeping = value; OnPropertyChanged("swHouseKeeping"); } }
        public bool swIncassiPagamenti { get { return swincassipagamenti; } set { swincassipagamenti = value; OnPropertyChanged("swIncassiPagamenti"); } }
        public WPFNotifiche(string valore)
        {
            if (valore == null) valore = string.Empty;
            InitializeComponent();
            ValoreRitorno = valore;
            this.DataContext = this;
            // Tokens must match exactly and case-sensitively; unknown or empty tokens are ignored.
            // For example, "CM|IP" sets swChannelManager and swIncassiPagamenti and leaves
            // swHouseKeeping false.
            string[] s = valore.Split('|');
            foreach (string ss in s)
            {
                if (ss == "CM") swChannelManager=true;
                if (ss == "HK") swHouseKeeping = true;
                if (ss == "IP") swIncassiPagamenti = true;
            }
            
        }

        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        public void OnPropertyChanged(string propertyName, object valoreprecedente, object nuovovalore)
        {
            if (PropertyChanged != null)
            {
                if (valoreprecedente != nuovovalore)
                    PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            StringBuilder sb = new StringBuilder();
            // Codes are written in the fixed order CM, HK, IP, with a '|' after CM and HK only.
            // All three give "CM|HK|IP", only CM gives "CM|" and none gives an empty string, and
            // the constructor's split reads each of these back.
            if (swChannelManager) sb.Append("CM|");
            if (swHouseKeeping) sb.Append("HK|");
            if (swIncassiPagamenti) sb.Append("IP");
            ValoreRitorno = sb.ToString();
            DialogResult = true;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // ValoreRitorno keeps the input value, and the caller ignores it because ShowDialog
            // returns false.
            DialogResult = false;
            this.Close();
        }
    }

}
