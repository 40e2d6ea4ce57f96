/*
 * Host page that builds the provider and the shared view model, then the note list control. It
 * creates the ListaUC navigation stack, pushes the list control as its base entry and places it in
 * the grid. ListaUC is assigned here, after the view model is built, and before any command can
 * navigate.
 */
using Annotazioni.DataAccess;
using Annotazioni.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Annotazioni
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private AnnotazioniVVM model = null;

        public Page1() 
        { 
            InitializeComponent(); 
            AnnotazioniProvider provider = new AnnotazioniProvider();
            model = new AnnotazioniVVM(provider);
            UCAnnotazioniVisualizza ucAnnotazioniVisualizza = new UCAnnotazioniVisualizza(model);
            // 20 is only the starting capacity; a Stack grows past it as needed.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucAnnotazioniVisualizza);
            zenrelorGrid1.Children.Add(ucAnnotazioniVisualizza);
        }
    }
}
