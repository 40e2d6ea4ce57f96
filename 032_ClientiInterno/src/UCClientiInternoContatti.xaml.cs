/*
 * Contacts panel of a client's edit page. The embedded registry control is bound straight to the
 * current client's registry record.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.ViewModels;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using ClientiInterno.Model;
using ClientiInterno.VVModel;
using ClientiInterno.DataAccess;




namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInternoContatti.xaml
    /// </summary>
    public partial class UCClientiInternoContatti : UserControl
    {
        ClientiInternoVVM model = null;
        /// <summary>
        /// Leaves the controls uninitialised and the model null, so Loaded would fail if this
        /// instance were used.
        /// </summary>
        public UCClientiInternoContatti()
        {
        }
        public UCClientiInternoContatti(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
            // The DataContext is read once here, so replacing ItemCorrente later does not rebind
            // this control.
            this.UCAnagrafica.DataContext = this.model.ItemCorrente.Anagrafica;
        }

        #region Event-Handler

        /// <summary>
        /// Unlike the links and contracts panels, loading this panel never saves a client whose Id
        /// is 0.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "Contatti";
            model.CreaPannelloAnagrafica(stackPanel1);

            UCAnagrafica.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        #endregion
    }
}
