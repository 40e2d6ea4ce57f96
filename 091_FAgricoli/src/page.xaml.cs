/*
 * Page1 builds the module. It creates the data provider and the FAgricoliVVM, gives the model the
 * StackBottoni panel and resolves the current company. If no company results, it closes the page.
 * Otherwise it pushes UCFAgricoliVisualizza onto the ListaUC stack and shows it in zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using System.Windows;
using FAgricoli.VVModel;
using FAgricoli.DataAccess;

namespace FAgricoli
{
    public partial class Page1 : Page
    {
        private FAgricoliVVM model = null;
        public Page1()
        {
            InitializeComponent();

            FAgricoliProvider dataProvider = new FAgricoliProvider();
            model = new FAgricoliVVM(dataProvider);
            model.Pannello = StackBottoni;

            model.CreaPannelloFAgricoli();

            UCFAgricoliVisualizza u = new UCFAgricoliVisualizza(model);
            model.ListaUC = new Stack<UserControl>(20);
            // A null or zero IdAziendaCorrente sends the model to RicercaAziende instead of
            // loading that id.
            if (Libreria.InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda(Libreria.InfoGlobali.IdAziendaCorrente.Value);

            if (model.AziendaCorrente == null)
            {
                Libreria.InfoGlobali.ChiudiPagina("FAgricoli");
            }
            else
            {
                model.ListaUC.Push(u);
                zenrelorGrid1.Children.Add(u);
            }
            
        }
    }
}
