/*
 * Code-behind for a user control that takes a ComuniVVM in its constructor and sets it as
 * DataContext. The selection handlers copy the chosen region or province into the view model's
 * filter fields and have it rebuild ListaComuni. They then select the first row of listView1. The
 * go-to and filter buttons read StringaVaiA from the view model: go-to only moves the selection to
 * the first match, while filter reloads the list.
 */
using Comuni.Model;
using Comuni.VVModel;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Comuni
{
    public partial class UCComuni : UserControl
    {
        private ComuniVVM model = null;

        public UCComuni(ComuniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Comuni");
        }

        private void FiltraPerRegione(object sender, SelectionChangedEventArgs e)
        {
            // A null selection leaves the list and filters as they are.
            if (cmbRegioni.SelectedItem == null) return;
            model.RegioneFiltro = (Regioni)cmbRegioni.SelectedItem;
            model.FiltraPerRegione();
            listView1.SelectFirst();
            // The Id 0 region shows every province; any other region keeps its own provinces plus
            // the Id 0 entry, so the no-province choice stays available.
            if (model.RegioneFiltro.Id == 0)
                cmbProvince.ItemsSource = model.ListaProvince;
            else
                cmbProvince.ItemsSource = model.ListaProvince.Where(x => x.IdRegione == model.RegioneFiltro.Id || x.Id == 0);
            cmbProvince.SelectedIndex = 0;
        }

        private void FiltraPerProvincia(object sender, SelectionChangedEventArgs e)
        {
            model.ProvinciaFiltro = (Province)cmbProvince.SelectedItem;
            model.FiltraPerProvincia();
            listView1.SelectFirst();
        }

        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            // GetComune calls ToUpper on this text, so it must not run when the text is null;
            // empty text is skipped as well.
            if (string.IsNullOrEmpty(model.StringaVaiA)) return;
            Model.Comuni x = model.GetComune();
            if (x == null) return;
            listView1.SelectItem(x);
        }

        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            // Without text the list falls back to the province and region filters; with text the
            // provider searches by it.
            if (string.IsNullOrEmpty(model.StringaVaiA))
                model.FiltraPerProvincia();
            else
                model.FiltraComuni();
            listView1.SelectFirst();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaComuni();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The update button stays visible only when InfoGlobali reports debug mode.
            if (!InfoGlobali.ModalitaDebug) btnAggiorna.Visibility = Visibility.Hidden;
        }
    }
}
