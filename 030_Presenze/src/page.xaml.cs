/*
 * Builds the attendance page: it creates the provider and the shared view model, gives the model
 * the button panel, and takes the current company from InfoGlobali or, failing that, from a
 * search. Without a company the page is closed and nothing is shown; otherwise UCPresenze becomes
 * the first entry of the view model's control stack and is placed in the grid.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using Libreria;
using LibreriaPaghe;
using Presenze.DataAccess;
using Presenze.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Presenze
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private PresenzeVVM model = null;


        public Page1()
        {
            InitializeComponent();
            PresenzeProvider presenzeProvider = new PresenzeProvider();
            model = new PresenzeVVM(presenzeProvider);
            model.Pannello = StackBottoni;
            UCPresenze ucPresenze;

            // A null or zero company id leads to the search instead of a direct lookup.
            if (InfoGlobali.IdAziendaCorrente == null || (int)InfoGlobali.IdAziendaCorrente == 0)
                model.RicercaAziende();
            else
                model.AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            if (model.AziendaCorrente == null)
            {
                InfoGlobali.ChiudiPagina("Presenze");
                return;
            }

            ucPresenze = new UCPresenze(model);
            // 20 is only the stack's initial capacity, not a limit.
            model.ListaUC = new Stack<UserControl>(20);

            model.ListaUC.Push(ucPresenze);
            this.zenrelorGrid1.Children.Add(ucPresenze);
        }


    }
}
