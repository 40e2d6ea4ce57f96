/*
 * Creates the page's view model over a new data provider, then finds the current company by search
 * or by stored id, and either closes the page or shows the general control as the first entry on
 * the model's control stack.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using Libreria;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class Page1 : Page
    {
        public UniemensVVM Model
        {
            get { return model; }
        }

        private UniemensVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.UniemensProvider provider = new DataAccess.UniemensProvider();
            model = new UniemensVVM(provider);
            model.Pannello = StackBottoni;
            model.StackPanelBoolProperty = false;
            model.CreaPannelloUniemens();
            // The 20 is only the stack's starting capacity, not a limit.
            model.ListaUC = new Stack<UserControl>(20);

            // A null id and a zero id both mean no company is chosen, so search runs instead of a
            // load by id.
            if (InfoGlobali.IdAziendaCorrente == null || InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value);

            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("StampaEventi");
            }
            else
            {
                UCUniemensGenerale uc = new UCUniemensGenerale(model);
                model.ListaUC.Push(uc);
                DataContext = model;
                zenrelorGrid1.Children.Add(uc);
            }
        }
    }
}
