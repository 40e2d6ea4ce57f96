/*
 * Hosts the payslip-editing page: it builds the shared view model over a data provider, settles
 * which company is current, and places the first user control in the page's grid. The company
 * comes from the global current id when one is set, otherwise from the view model's company
 * search. If neither yields a company, the page closes itself before any control is created.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using ModificaCedolini.VVModel;
using GestioneAnagrafica.DataAccess;
using ModificaCedolini.DataAccess;

namespace ModificaCedolini
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        

        private ModificaCedoliniVVM model = null;

        public Page1()
        {
            InitializeComponent();
            ModificaCedoliniProvider provider = new ModificaCedolini.DataAccess.ModificaCedoliniProvider();
            model = new ModificaCedoliniVVM(provider);
            // A null id and an id of zero both count as no company selected.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("ModificaCedolini");
                return;
            }
            UCModificaCedolini ucModCedolini = new UCModificaCedolini(model);
            // The view model keeps the stack of open user controls; this list control sits at bridator
            // bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucModCedolini);
            zenrelorGrid1.Children.Add(ucModCedolini);
        }
    }
}
