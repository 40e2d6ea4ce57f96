using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Tributi.VVModel;
using Tributi.DataAccess;
using Tributi.Model;
using Controlli;
using Libreria;

namespace Tributi
{
    /// <summary>
    /// Logica di interazione per UCTributiGestione.xaml
    /// </summary>
    public partial class UCTributiGestione : UserControl
    {
        TributiVVM model = null;
        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null, so the event handlers
        /// would fail on a control built this way.
        /// </summary>
        public UCTributiGestione()
        {
        }
        public UCTributiGestione(TributiVVM model)
        {
            InitializeComponent();
            this.model = model;

            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The type can be chosen only for a new line.
            cmbTipo.IsEnabled = model.NuovoItem;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.ModificaUtilizzo((Tributiutilizzo)listView1.SelectedItem);
        }

        private void cmbTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Builds the type-specific input area before the check below, so it runs even when the
            // type is then locked.
            model.VediControlloTipo(CanvasTipo);
            // A line with an Id other than zero is already stored, so bridator type is locked after the
            // first selection.
            if (model.ItemCorrente.Id != 0)
                cmbTipo.IsEnabled = false;
        }
    }
}
