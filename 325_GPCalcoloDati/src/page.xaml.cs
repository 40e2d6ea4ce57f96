/*
 * Builds the page: it creates the provider and view model, picks the current company, then shows
 * the calculation control as the first entry of the model's control stack, or closes the page when
 * no company loads.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using GPCalcoloDati.VVModel;
using GPCalcoloDati.DataAccess;

namespace GPCalcoloDati
{
    public partial class Page1 : Page
    {
        private GPCalcoloDatiVVM model = null;

        public Page1()
        {
            InitializeComponent();
            GPCalcoloDatiProvider _DataProvider = new();
            model = new GPCalcoloDatiVVM(_DataProvider);

            
            UCGPCalcoloDati mView1 = new(model);
            // A null or zero company id means none is chosen, so a search runs; otherwise that id
            // is loaded.
            if (Libreria.InfoGlobali.IdAziendaCorrente == null || Libreria.InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.CaricaAzienda((short)Libreria.InfoGlobali.IdAziendaCorrente);
            // Without a company the page closes before the stack and grid are filled.
            if (model.AziendaCorrente == null)
            {
                Libreria.InfoGlobali.ChiudiPagina("GPCalcoloDati");
                return;
            }
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(mView1);
            zenrelorGrid1.Children.Add(mView1);
        }
    }
}
