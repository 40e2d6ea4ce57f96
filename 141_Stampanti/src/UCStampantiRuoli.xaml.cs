/*
 * Role list screen bound to the shared StampantiVVM that forwards new, edit and exit to the model.
 * Exit calls EsciPageGestioneRuoli, while the detail screens call EsciPageGestione.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Stampanti.Model;
using Stampanti.VVModel;
using Controlli;
using Libreria;
namespace Stampanti
{
    /// <summary>
    /// Interaction logic for UCStampantiRuoli.xaml
    /// </summary>
    public partial class UCStampantiRuoli : UserControl
    {
        private StampantiVVM model = null;
        public UCStampantiRuoli()
        {
        }
        public UCStampantiRuoli(StampantiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestioneRuoli();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiRuolo();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Direct cast: a selected item of another type throws InvalidCastException, while an
            // empty selection passes null to ModificaRuolo.
            model.ModificaRuolo((Model.Stampantiruoli)this.listView1.SelectedItem);
        }
    }
}
