/*
 * Builds a GestioneEffettiProvider, wraps it in the shared GestioneEffettiVVM, and shows a
 * UCGestioneEffetti bound to that model as the grid's first child.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace GestioneEffetti
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        GestioneEffetti.VVModel.GestioneEffettiVVM model = null;
        public Page1()
        {
            InitializeComponent();

            GestioneEffetti.DataAccess.GestioneEffettiProvider provider = new DataAccess.GestioneEffettiProvider();
            model = new VVModel.GestioneEffettiVVM(provider);

            //110808
            UCGestioneEffetti userControl = new UCGestioneEffetti(model);

            //110613 creo una pila in cui inserisco i controlli
            model.ListaUC = new Stack<UserControl>(20);
            // The first control is pushed onto the model's ListaUC stack before display, so it
            // sits below any control pushed later; 20 is only the initial capacity.
            model.ListaUC.Push(userControl);
            zenrelorGrid1.Children.Add(userControl);
        }
    }
}
