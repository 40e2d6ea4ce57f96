/*
 * Code-behind for the page that hosts the work-relationship screens. It builds the view model over
 * a data provider and sets the company filter, either from the current global company id or
 * through a company search. If no company results, it closes the page by name. Otherwise it
 * creates the root user control, seeds the model's control stack with it, and adds it to the grid.
 */
using RapportiLavoro.Model;
using System.Collections.Generic;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private RapportiLavoro.VVModel.RapportiLavoroVVM model = null;
        public Page1()
        {
            InitializeComponent();

            var rp = new DataAccess.RapportiLavoroProvider();
            model = new VVModel.RapportiLavoroVVM(rp);
            // A null or zero current company id both count as "no company", so the model runs its
            // search; otherwise the company is loaded directly by id.
            if (Libreria.InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente == 0) 
                model.RicercaAziende();
            else model.AziendaFiltro = GestioneAnagrafica.DataAccess.RicercaAziendaProvider
                    .GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);

            // Neither route is guaranteed to set a company, so the page closes itself and builds
            // no control.
            if (model.AziendaFiltro == null)
            {
                Libreria.InfoGlobali.ChiudiPagina("RapportiLavoro");
                return;
            }
            UCRapportiLavoro uc = new UCRapportiLavoro(model);
            // The stack starts with room for 20 controls, and the root control is pushed first so
            // that it sits at the bottom.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
