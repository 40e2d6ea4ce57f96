using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace Aziende
{
    /// <summary>
    /// Logica di interazione per UCAziendeSedi.xaml
    /// </summary>
    public partial class UCAziendeSedi : UserControl
    {
        Aziende.VVModel.AziendeVVM model = null;

        public UCAziendeSedi()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The address sub-control is bound to the current branch's registry data rather than to
        /// the whole model, so bridator fields edit that record directly.
        /// </summary>
        public UCAziendeSedi(Aziende.VVModel.AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;

            UCAnagrafica.DataContext = this.model.AziendaSedeCorrente.Anagrafica;
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;
            UCAnagrafica.CmbTipoindirizzo.ItemsSource = this.model.LTipiIndirizzi;
            UCAnagrafica.CmbComuneLegale.ItemsSource = this.model.ListaComuni;
            UCAnagrafica.CmbCittadinanza.ItemsSource = GestioneAnagrafica.DataAccess.RicercaComuneProvider.GetNazioni();
        }

        /// <summary>
        /// Whenever the sub-control's DataContext is replaced, the branch takes the new registry
        /// object, so the two always refer to the same data.
        /// </summary>
        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            model.AziendaSedeCorrente.Anagrafica = (GestioneAnagrafica.Model.Anagrafica)UCAnagrafica.DataContext;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = this.Height;
            UCAnagrafica.TxtRagionprinevane.Focus();
        }

    }
}
