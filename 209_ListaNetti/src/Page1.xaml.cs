/*
 * Builds the shared view model over a data provider and selects the company to work on, searching
 * when no current company id is set and loading the current one otherwise. If no company results,
 * the page closes. Otherwise the list control starts a navigation stack and is shown in the grid.
 */
using ListaNetti.DataAccess;
using ListaNetti.Model;
using ListaNetti.VVModel;
using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace ListaNetti
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private ListaNettiVVM model = null;
        public Page1()
        {
            InitializeComponent();
            ListaNettiProvider provider = new ListaNettiProvider();
            model = new ListaNettiVVM(provider);
            UCListaNetti ucListaNetti = new UCListaNetti(model);
            // A null id and an id of zero both count as no current company and go to
            // RicercaAziende instead of a load by id.
            if (InfoGlobali.IdAziendaCorrente is null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda((short)InfoGlobali.IdAziendaCorrente);

            // Neither path set a company, so the page closes before any control is added.
            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("ListaNetti");
                return;
            }

            // The list control is the bottom entry of the stack that the accounts control later
            // hands to InfoPage.EsciPage.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucListaNetti);
            zenrelorGrid1.Children.Add(ucListaNetti);
        }
    }
}
