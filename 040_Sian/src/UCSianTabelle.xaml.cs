/*
 * Code-behind for the tables view. It binds to the shared SianVVM and registers itself on it as
 * UCST. It lets the user switch the shown table, and allows refresh and editing only for table
 * type "01". The import button is shown only in debug mode.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using Sian.VVModel;

namespace Sian
{
    /// <summary>
    /// Logica di interazione per UCSianTabelle.xaml
    /// </summary>
    public partial class UCSianTabelle : UserControl
    {
        private SianVVM model = null;

        public UCSianTabelle()
        {
        }

        public UCSianTabelle(SianVVM model) : this()
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            this.model.UCST = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Hidden, unlike Collapsed, keeps the button's layout space, so the other controls
            // don't move between debug and normal runs.
            if (InfoGlobali.ModalitaDebug) this.btnImport.Visibility = Visibility.Visible;
            else this.btnImport.Visibility = Visibility.Hidden;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Sian");
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // For any type other than "01" the click does nothing, so those tables can't be
            // refreshed from here.
            if (this.model.TipoTabella == "01") this.model.AggiornaTabella();
        }

        private void cmbTipoTabella_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Every change of the combo selection reloads the list through the model.
            this.model.VisualizzaTabella();
        }

        private void lstTabella_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Same "01" guard as the refresh button. If nothing is selected, SelectedItem is null
            // and the cast passes null to ModificaTabella.
            if (this.model.TipoTabella == "01")
                this.model.ModificaTabella((Tabellesian)this.lstTabella.SelectedItem);
           
        }

        private void btnImport_Click(object sender, RoutedEventArgs e)
        {
            this.model.ImportTabella();
        }
    }
}
