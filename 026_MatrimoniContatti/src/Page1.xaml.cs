/*
 * Builds the contacts page by creating a data provider, wrapping it in the view model that the
 * page's controls share, and showing the contacts list control inside zenrelorGrid1. That list
 * control is pushed as the first entry of the view model's ListaUC stack.
 */
using Libreria;
using MatrimoniContatti.DataAccess;
using MatrimoniContatti.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniContatti
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        public MatrimoniContattiVVM Model { get => model; }
        private MatrimoniContattiVVM model = null;

        public Page1()
        {
            InitializeComponent();
            MatrimoniContattiProvider dataaccess = new MatrimoniContattiProvider();
            model = new MatrimoniContattiVVM(dataaccess);
            UCMatrimoniContatti azienda = new UCMatrimoniContatti(model);
            // The 20 is only the stack's starting capacity, and a Stack grows past it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push( azienda);
            zenrelorGrid1.Children.Add(azienda);
        }
    }
}
