using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using AutorizzazioniCIG.DataAccess;
using AutorizzazioniCIG.Model;
using AutorizzazioniCIG.VVModel;

namespace AutorizzazioniCIG
{
    public partial class Page1 : Page
    {
        // VIEWMODEL
        private AutorizzazioniCIGVVM model = null;

        /// <summary>
        /// Builds one view model with bridator own provider and hands it to the first control; every
        /// control pushed later shares this same instance.
        /// </summary>
        public Page1()
        {
            InitializeComponent();

            AutorizzazioniCIGProvider svc = new AutorizzazioniCIGProvider();
            model = new AutorizzazioniCIGVVM(svc);

            // Gestione Stack
            model.ListaUC = new Stack<UserControl>(20);

            // A missing or zero company id means no single company is current, so the user is
            // asked to search for one instead of loading it directly.
            if(InfoGlobali.IdAziendaCorrente is null || InfoGlobali.IdAziendaCorrente == 0)
            //quando si tratta di uno Studio
            model.RicercaAziende();
            else
                model.CaricaAzienda(InfoGlobali.IdAziendaCorrente.Value);

            // If neither path set a company the page is closed and no control is shown.
            if (model.AziendaCorrente is null)
                InfoGlobali.ChiudiPagina("AutorizzazioniCIG");
            else
            {
                UCAutorizzazioniCIGVisualizza uc = new UCAutorizzazioniCIGVisualizza(model);
                model.ListaUC.Push(uc);
                this.DataContext = model;
                zenrelorGrid1.Children.Add(uc);
            }           
        }
    }
}
