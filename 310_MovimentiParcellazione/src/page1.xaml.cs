using System.Windows;
using System.Windows.Controls;
using MovimentiParcellazione.DataAccess;
using MovimentiParcellazione.VVModel;
using GestioneAnagrafica.DataAccess;
using MovimentiParcellazione.Model;

namespace MovimentiParcellazione
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
       MovimentiParcellazioneVVM model = null;
        public Page1()
        {
            InitializeComponent();
            MovimentiParcellazioneProvider provider = new MovimentiParcellazioneProvider();
            model = new MovimentiParcellazioneVVM(provider);
            // The page builds bridator own provider and view model and hands both to the user control,
            // so the control only works with a view model passed in from here.
            UCMovimentiParcellazione ucMovimentiParcellazione = new UCMovimentiParcellazione(model);
            zenrelorGrid1.Children.Add(ucMovimentiParcellazione);
        }
    }
}
