/*
 * Shows a firm's appalti from the shared AziendeVVM: loading collapses the button panel, reports
 * the height and loads the appalti, and a double-click opens the appalti page. SelezionaCommessa
 * reloads the lookup lists, makes the clicked commessa current, links it to its parent appalto and
 * cantiere in the model's lists, then opens the commessa page.
 */
using System.Linq;
using Controlli;
using Aziende.Model;
using Aziende.VVModel;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Markup;

namespace Aziende;

public partial class UCAziendeAppaltiVisualizza : UserControl, IComponentConnector, IStyleConnector
{
    private AziendeVVM? model = null;

    public UCAziendeAppaltiVisualizza()
    {
        InitializeComponent();
    }
    public UCAziendeAppaltiVisualizza(AziendeVVM model)
        : this()
    {

        this.model = model;
        DataContext = this.model;

    }

    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
        model.VediPageAziendeAppalti();
    }
    private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
    {
        model.Pannello.Visibility = System.Windows.Visibility.Collapsed;
        model.AltezzaPannello = this.Height;
        model.CaricaDatiAziendeAppalti();
    }
    private void SelezionaCommessa(object sender, MouseButtonEventArgs e)
    {
        Controlli.ListView? item = sender as Controlli.ListView;
        model.CaricaCasseEdili();
        model.LSituazione = model.GetLSituazione();
        model.LAttivitaFino2007 = model.GetLAttivitaFino2007();
        model.LAttivitaDa2007 = model.GetLAttivitaDa2007();
        model.CaricaDatiAziendeCantieri();
        model.AziendaAppaltoCommessaCorrente = item.SelectedItem as Aziendeappaltocommessa;
        if (model.AziendaAppaltoCommessaCorrente == null) return;
        // Finds the parent by Id: if commessa 7 sits in appalto A's Commesse, Appalto becomes A;
        // with no match it becomes null.
        model.AziendaAppaltoCommessaCorrente.Appalto = model.LAziendeAppalti.FirstOrDefault(x => x.Commesse.Count(c => c.Id == model.AziendaAppaltoCommessaCorrente.Id) > 0);
        if (model.AziendaAppaltoCommessaCorrente.Cantiere != null)
            model.AziendaAppaltoCommessaCorrente.Cantiere = model.LAziendeCantieri.FirstOrDefault(x => x.Id == model.AziendaAppaltoCommessaCorrente.Cantiere.Id);
        model.VediPageAziendeAppaltiCommesse();
    }
}
