/*
 * Sets up the guest registry page: the constructor creates the provider and the view model that
 * child controls share, then pushes the list view onto the model's control stack and shows it in
 * the grid.
 */
using AnagraficaOspiti.DataAccess;
using AnagraficaOspiti.VVModel;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        public AnagraficaOspitiVVM Model { get { return model; } }
        AnagraficaOspitiVVM model = null;
        public Page1()
        {
            InitializeComponent();

            AnagraficaOspitiProvider provider = new AnagraficaOspitiProvider();
            model = new AnagraficaOspitiVVM(provider);

            // 20 is only the initial capacity; the stack grows past it.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            UCAnagraficaOspitiVisualizza uc = new UCAnagraficaOspitiVisualizza(model);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
