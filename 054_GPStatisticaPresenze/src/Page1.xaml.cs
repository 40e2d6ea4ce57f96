/*
 * Creates a provider and a GPStatisticaPresenzeVVM over it, then fills AziendaCorrente by either
 * RicercaAziende or CaricaAzienda. It closes the "GPStatisticaPresenze" page if no company was
 * set, and otherwise adds the UCGPStatisticaPresenze view to zenrelorGrid1.
 */
using System.Windows;
using System.Windows.Controls;
using GPStatisticaPresenze.DataAccess;
using GPStatisticaPresenze.VVModel;
using Controlli;
using Libreria;

namespace GPStatisticaPresenze
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        GPStatisticaPresenzeVVM model = null;

        public Page1()
        {
            InitializeComponent();
            GPStatisticaPresenzeProvider provider = new GPStatisticaPresenzeProvider();
            model = new GPStatisticaPresenzeVVM(provider);

            UCGPStatisticaPresenze view = new UCGPStatisticaPresenze(model);
            // An IdAziendaCorrente that is null or 0 counts as no current company, so
            // RicercaAziende runs instead of loading by id.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value);

            // If neither call set AziendaCorrente, the view is never added to the grid.
            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("GPStatisticaPresenze");
            }
            else
                zenrelorGrid1.Children.Add(view);
        }
    }
}
