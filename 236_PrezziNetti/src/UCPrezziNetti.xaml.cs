using Controlli;
using Libreria;
using PrezziNetti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace PrezziNetti
{
    /// <summary>
    /// Logica di interazione per UCPrezziNetti.xaml
    /// </summary>
    public partial class UCPrezziNetti : UserControl
    {
        PrezziNettiVVM model = null;

        /// <summary>
        /// Registers itself on the shared model as UCPN and becomes bridator DataContext, so the model
        /// can reach this control directly.
        /// </summary>
        public UCPrezziNetti(PrezziNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Registered before the bindings start: the list type's selection loads the list into
            // UCPN and the import command's check hides or shows btnImport.
            model.UCPN = this;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("PrezziNetti");
        }

        /// <summary>
        /// Each change of list type reloads the list through the model, even when the new selection
        /// is the same type.
        /// </summary>
        private void cmbTipolistino_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaElenco();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        /// <summary>
        /// Only the date editing goes through a click handler here; the other buttons have none in
        /// this file.
        /// </summary>
        private void btnModificaDateArticolo_Click(object sender, RoutedEventArgs e)
        {
            model.ModificaDate();
        }
    }
}
