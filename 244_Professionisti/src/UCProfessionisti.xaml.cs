using Professionisti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Professionisti
{
    /// <summary>
    /// Logica di interazione per UCProfessionisti.xaml
    /// </summary>
    public partial class UCProfessionisti : UserControl
    {
        ProfessionistiVVM model = null;
        public UCProfessionisti()
        {
            InitializeComponent();
        }
        public UCProfessionisti(ProfessionistiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // ProfessionistaCorrente must be non-null here. The handler is attached only after
            // this, so the first assignment is not echoed back.
            UCAnagrafica.DataContext = this.model.ProfessionistaCorrente.Anagrafica;
            UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
            UCAnagrafica.CmbTipoindirizzo.ItemsSource = this.model.ListaTipiIndirizzi;
            UCAnagrafica.CmbTiposoggetto.ItemsSource = this.model.ListaTipoSoggetto;
            UCAnagrafica.CmbComuneNascita.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuniNascita;
            // The legal and domicile pickers share the same list, and the birth picker uses bridator
            // own.
            UCAnagrafica.CmbComuneLegale.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbComuneDomicilio.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
        }

        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // Keeps the model in step when the control swaps bridator context. The model gets null if
            // the new context is not an Anagrafica.
            model.ProfessionistaCorrente.Anagrafica = UCAnagrafica.DataContext as GestioneAnagrafica.Model.Anagrafica;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // There is no selection check here. A double-click on an empty area still calls the
            // model.
            model.VediPageStudioProf();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.ImpostaTestoStampaLul();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Runs on every Loaded, so the model always holds the most recently loaded instance.
            model.UCPR = this;
        }
    }
}
