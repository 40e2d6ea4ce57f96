/*
 * Hosts the query manager: builds the data provider and the view model, then places the main list
 * control in the page grid.
 */
using Libreria;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace GestioneQuery
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private VVModel.GestioneQueryVVM model = null;
        
        public Page1()
        {
            InitializeComponent();

            DataAccess.GestioneQueryProvider ut = new DataAccess.GestioneQueryProvider();
            model = new VVModel.GestioneQueryVVM(ut);

            UCGestioneQuery gtest = new UCGestioneQuery(model);
            // The stack must exist before any page change, because CambiaPage receives it; the
            // list control is pushed as its first entry.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(gtest);

            zenrelorGrid1.Children.Add(gtest);
        }
    }
}
