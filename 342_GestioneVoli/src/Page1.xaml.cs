/*
 * Hosts the flight-management screen: it builds the shared view model, wires it to the button
 * panel and the page stack, and shows the airports page first.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using GestioneVoli.Model;
using GestioneVoli.VVModel;


namespace GestioneVoli
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {



        private GestioneVoliVVM model = null;


        /// <summary>
        /// The order matters. Pannello must be assigned before CreaPannello, which clears and fills
        /// it. Airports are read before the first page is created, so its list is populated.
        /// ListaUC must exist before the first page is pushed onto it; 20 is only the initial
        /// capacity.
        /// </summary>
        public Page1()
        {
            InitializeComponent();


            model = new GestioneVoliVVM();




            model.Pannello = StackBottoni;
            model.CreaPannello();

            model.LeggiAeroporti();


            UCGestioneVoliAeroporti pag = new UCGestioneVoliAeroporti(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(pag);
            zenrelorGrid1.Children.Add(pag);
        }
    }
}
